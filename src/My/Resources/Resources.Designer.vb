Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TransSim.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property strChangeDescription() As String
            Get
                Return ResourceManager.GetString("strChangeDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChangePollutant() As String
            Get
                Return ResourceManager.GetString("strChangePollutant", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChangeScenario() As String
            Get
                Return ResourceManager.GetString("strChangeScenario", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChangeSoil() As String
            Get
                Return ResourceManager.GetString("strChangeSoil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChartAxisDepth() As String
            Get
                Return ResourceManager.GetString("strChartAxisDepth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChartAxisFlux() As String
            Get
                Return ResourceManager.GetString("strChartAxisFlux", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strChartAxisTime() As String
            Get
                Return ResourceManager.GetString("strChartAxisTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strContinued() As String
            Get
                Return ResourceManager.GetString("strContinued", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCSVHeader() As String
            Get
                Return ResourceManager.GetString("strCSVHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCSVHeaderProfile() As String
            Get
                Return ResourceManager.GetString("strCSVHeaderProfile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDecimalSeparator() As String
            Get
                Return ResourceManager.GetString("strDecimalSeparator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDeleteModel() As String
            Get
                Return ResourceManager.GetString("strDeleteModel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEndTransim() As String
            Get
                Return ResourceManager.GetString("strEndTransim", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEndTransSim() As String
            Get
                Return ResourceManager.GetString("strEndTransSim", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrorInfiltration() As String
            Get
                Return ResourceManager.GetString("strErrorInfiltration", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrorSolubility() As String
            Get
                Return ResourceManager.GetString("strErrorSolubility", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrorSolubilityRainfall() As String
            Get
                Return ResourceManager.GetString("strErrorSolubilityRainfall", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrPollutantNotInDB() As String
            Get
                Return ResourceManager.GetString("strErrPollutantNotInDB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrSolubilityCa() As String
            Get
                Return ResourceManager.GetString("strErrSolubilityCa", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strErrSolubilityCw() As String
            Get
                Return ResourceManager.GetString("strErrSolubilityCw", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEstimatedTime() As String
            Get
                Return ResourceManager.GetString("strEstimatedTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strExampleNoDelete() As String
            Get
                Return ResourceManager.GetString("strExampleNoDelete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileFilter() As String
            Get
                Return ResourceManager.GetString("strFileFilter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileFilterCSV() As String
            Get
                Return ResourceManager.GetString("strFileFilterCSV", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileFilterXLS() As String
            Get
                Return ResourceManager.GetString("strFileFilterXLS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderConcGround() As String
            Get
                Return ResourceManager.GetString("strFileHeaderConcGround", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderConcGround_Obs() As String
            Get
                Return ResourceManager.GetString("strFileHeaderConcGround_Obs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderConcPerc() As String
            Get
                Return ResourceManager.GetString("strFileHeaderConcPerc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderDepth() As String
            Get
                Return ResourceManager.GetString("strFileHeaderDepth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderFlux() As String
            Get
                Return ResourceManager.GetString("strFileHeaderFlux", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderTime() As String
            Get
                Return ResourceManager.GetString("strFileHeaderTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileHeaderTime_Obs() As String
            Get
                Return ResourceManager.GetString("strFileHeaderTime_Obs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strHintPurePhase() As String
            Get
                Return ResourceManager.GetString("strHintPurePhase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strKDegradation() As String
            Get
                Return ResourceManager.GetString("strKDegradation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLegendFlux() As String
            Get
                Return ResourceManager.GetString("strLegendFlux", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLegendGW0() As String
            Get
                Return ResourceManager.GetString("strLegendGW0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLegendSource() As String
            Get
                Return ResourceManager.GetString("strLegendSource", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLegendTransfer() As String
            Get
                Return ResourceManager.GetString("strLegendTransfer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLegendYears() As String
            Get
                Return ResourceManager.GetString("strLegendYears", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLoading() As String
            Get
                Return ResourceManager.GetString("strLoading", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMissingData() As String
            Get
                Return ResourceManager.GetString("strMissingData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMissingName() As String
            Get
                Return ResourceManager.GetString("strMissingName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMissingValue() As String
            Get
                Return ResourceManager.GetString("strMissingValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strModelDescription() As String
            Get
                Return ResourceManager.GetString("strModelDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNewModel() As String
            Get
                Return ResourceManager.GetString("strNewModel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodeExamples() As String
            Get
                Return ResourceManager.GetString("strNodeExamples", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodeModels() As String
            Get
                Return ResourceManager.GetString("strNodeModels", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodeOwnModels() As String
            Get
                Return ResourceManager.GetString("strNodeOwnModels", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodePollutant() As String
            Get
                Return ResourceManager.GetString("strNodePollutant", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodeScenario() As String
            Get
                Return ResourceManager.GetString("strNodeScenario", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNodeSoil() As String
            Get
                Return ResourceManager.GetString("strNodeSoil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOverwriteExampleModels() As String
            Get
                Return ResourceManager.GetString("strOverwriteExampleModels", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPollutantInUse() As String
            Get
                Return ResourceManager.GetString("strPollutantInUse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPollutantNoDelete() As String
            Get
                Return ResourceManager.GetString("strPollutantNoDelete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFConcentration() As String
            Get
                Return ResourceManager.GetString("strRTFConcentration", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFDepth() As String
            Get
                Return ResourceManager.GetString("strRTFDepth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFFrom() As String
            Get
                Return ResourceManager.GetString("strRTFFrom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFMixingZone() As String
            Get
                Return ResourceManager.GetString("strRTFMixingZone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFTo() As String
            Get
                Return ResourceManager.GetString("strRTFTo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFUnit() As String
            Get
                Return ResourceManager.GetString("strRTFUnit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRTFVelocity() As String
            Get
                Return ResourceManager.GetString("strRTFVelocity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSaveChangesToDB() As String
            Get
                Return ResourceManager.GetString("strSaveChangesToDB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSelectModel() As String
            Get
                Return ResourceManager.GetString("strSelectModel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSelectValue() As String
            Get
                Return ResourceManager.GetString("strSelectValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strStatusStripGraph() As String
            Get
                Return ResourceManager.GetString("strStatusStripGraph", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strStringTooLong() As String
            Get
                Return ResourceManager.GetString("strStringTooLong", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strTooltipDGVSoil() As String
            Get
                Return ResourceManager.GetString("strTooltipDGVSoil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUpdating() As String
            Get
                Return ResourceManager.GetString("strUpdating", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strValueBetween0And1() As String
            Get
                Return ResourceManager.GetString("strValueBetween0And1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strValueGreater0() As String
            Get
                Return ResourceManager.GetString("strValueGreater0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strValueGreaterEqual0() As String
            Get
                Return ResourceManager.GetString("strValueGreaterEqual0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strValueTooBig() As String
            Get
                Return ResourceManager.GetString("strValueTooBig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strValueTooSmall() As String
            Get
                Return ResourceManager.GetString("strValueTooSmall", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strXLSSheetProfile() As String
            Get
                Return ResourceManager.GetString("strXLSSheetProfile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strXLSSheetSoil() As String
            Get
                Return ResourceManager.GetString("strXLSSheetSoil", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
