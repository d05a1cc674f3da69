Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

#Region "Globalvariables"

    Private intIndexEigeneModelle As Integer = 43

    Private selectedModel As Integer = 1

    Private simulating As Boolean = False

    Private deleting As Boolean = False

    Private myFileLoadedAtStart As Boolean = False

    Private myModelData As New TransSimModel

    Private mySimulationData As New SimulationData

    Private myPrecipTable As New TransSim.TransSimDataSet.tblPrecipitationDataTable
#End Region

    Public Sub New()
        InitializeComponent()
        ' Mono's combo box matches no soil type ID to the text that ScePFLayerName holds, e.g. "3".
        AddHandler ScePFLayerNameComboBox.DataBindings("SelectedValue").Format, Sub(sender As Object, e As ConvertEventArgs) If IsNumeric(e.Value) Then e.Value = CLng(e.Value)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not from the finalizer,
            ' where they may already have been collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the form's own handles are still released when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
