<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCircle
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCircle))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTransSim = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRechtliches = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnBerechnung = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnParameter = New System.Windows.Forms.Button()
        Me.btnStepByStep = New System.Windows.Forms.Button()
        Me.btnBeispiele = New System.Windows.Forms.Button()
        Me.btnWasIstTransSim = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnFrench = New System.Windows.Forms.Button()
        Me.btnGerman = New System.Windows.Forms.Button()
        Me.pbSELVOVAN = New System.Windows.Forms.PictureBox()
        Me.pbALVONEX = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbSELVOVAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbALVONEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel4.Controls.Add(Me.lblVersion)
        Me.Panel4.Controls.Add(Me.lblDescription)
        Me.Panel4.Controls.Add(Me.lblTransSim)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Name = "lblVersion"
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'lblTransSim
        '
        resources.ApplyResources(Me.lblTransSim, "lblTransSim")
        Me.lblTransSim.Name = "lblTransSim"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.btnStart)
        Me.Panel3.Name = "Panel3"
        '
        'btnStart
        '
        resources.ApplyResources(Me.btnStart, "btnStart")
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.Name = "btnStart"
        Me.ToolTip1.SetToolTip(Me.btnStart, resources.GetString("btnStart.ToolTip"))
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel2.Controls.Add(Me.btnRechtliches)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'btnRechtliches
        '
        Me.btnRechtliches.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnRechtliches, "btnRechtliches")
        Me.btnRechtliches.FlatAppearance.BorderSize = 0
        Me.btnRechtliches.ForeColor = System.Drawing.Color.DarkRed
        Me.btnRechtliches.Name = "btnRechtliches"
        Me.btnRechtliches.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnBerechnung)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btnBerechnung
        '
        Me.btnBerechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBerechnung, "btnBerechnung")
        Me.btnBerechnung.FlatAppearance.BorderSize = 0
        Me.btnBerechnung.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnBerechnung.Name = "btnBerechnung"
        Me.btnBerechnung.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnParameter)
        Me.GroupBox1.Controls.Add(Me.btnStepByStep)
        Me.GroupBox1.Controls.Add(Me.btnBeispiele)
        Me.GroupBox1.Controls.Add(Me.btnWasIstTransSim)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnParameter
        '
        Me.btnParameter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnParameter, "btnParameter")
        Me.btnParameter.FlatAppearance.BorderSize = 0
        Me.btnParameter.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnParameter.Name = "btnParameter"
        Me.btnParameter.UseVisualStyleBackColor = True
        '
        'btnStepByStep
        '
        Me.btnStepByStep.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnStepByStep, "btnStepByStep")
        Me.btnStepByStep.FlatAppearance.BorderSize = 0
        Me.btnStepByStep.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnStepByStep.Name = "btnStepByStep"
        Me.btnStepByStep.UseVisualStyleBackColor = True
        '
        'btnBeispiele
        '
        Me.btnBeispiele.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBeispiele, "btnBeispiele")
        Me.btnBeispiele.FlatAppearance.BorderSize = 0
        Me.btnBeispiele.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnBeispiele.Name = "btnBeispiele"
        Me.btnBeispiele.UseVisualStyleBackColor = True
        '
        'btnWasIstTransSim
        '
        Me.btnWasIstTransSim.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnWasIstTransSim, "btnWasIstTransSim")
        Me.btnWasIstTransSim.FlatAppearance.BorderSize = 0
        Me.btnWasIstTransSim.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnWasIstTransSim.Name = "btnWasIstTransSim"
        Me.btnWasIstTransSim.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnFrench)
        Me.Panel1.Controls.Add(Me.btnGerman)
        Me.Panel1.Controls.Add(Me.pbSELVOVAN)
        Me.Panel1.Controls.Add(Me.pbALVONEX)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnFrench
        '
        resources.ApplyResources(Me.btnFrench, "btnFrench")
        Me.btnFrench.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFrench.FlatAppearance.BorderSize = 0
        Me.btnFrench.Name = "btnFrench"
        Me.btnFrench.UseVisualStyleBackColor = True
        '
        'btnGerman
        '
        resources.ApplyResources(Me.btnGerman, "btnGerman")
        Me.btnGerman.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnGerman.FlatAppearance.BorderSize = 0
        Me.btnGerman.Name = "btnGerman"
        Me.btnGerman.UseVisualStyleBackColor = True
        '
        'pbSELVOVAN
        '
        resources.ApplyResources(Me.pbSELVOVAN, "pbSELVOVAN")
        Me.pbSELVOVAN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbSELVOVAN.Name = "pbSELVOVAN"
        Me.pbSELVOVAN.TabStop = False
        '
        'pbALVONEX
        '
        resources.ApplyResources(Me.pbALVONEX, "pbALVONEX")
        Me.pbALVONEX.BackColor = System.Drawing.Color.White
        Me.pbALVONEX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbALVONEX.Name = "pbALVONEX"
        Me.pbALVONEX.TabStop = False
        '
        'frmCircle
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Name = "frmCircle"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbSELVOVAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbALVONEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbALVONEX As System.Windows.Forms.PictureBox
    Friend WithEvents pbSELVOVAN As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBerechnung As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnParameter As System.Windows.Forms.Button
    Friend WithEvents btnStepByStep As System.Windows.Forms.Button
    Friend WithEvents btnBeispiele As System.Windows.Forms.Button
    Friend WithEvents btnWasIstTransSim As System.Windows.Forms.Button
    Friend WithEvents lblTransSim As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRechtliches As System.Windows.Forms.Button
    Friend WithEvents btnFrench As System.Windows.Forms.Button
    Friend WithEvents btnGerman As System.Windows.Forms.Button

End Class
