<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCommands
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommands))
        Me.btnBond = New System.Windows.Forms.Button
        Me.btnJiggling = New System.Windows.Forms.Button
        Me.btnResolution = New System.Windows.Forms.Button
        Me.btnWallRefine = New System.Windows.Forms.Button
        Me.btnBondSweep = New System.Windows.Forms.Button
        Me.btnAspectRatio = New System.Windows.Forms.Button
        Me.btngeomprint = New System.Windows.Forms.Button
        Me.btnFillRatio = New System.Windows.Forms.Button
        Me.btnGravityDir = New System.Windows.Forms.Button
        Me.btnSetError = New System.Windows.Forms.Button
        Me.cmdFirstRun = New System.Windows.Forms.Button
        Me.ttCommandButtons = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowInfo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnBond
        '
        Me.btnBond.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnBond, "btnBond")
        Me.btnBond.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnBond.Name = "btnBond"
        Me.ttCommandButtons.SetToolTip(Me.btnBond, resources.GetString("btnBond.ToolTip"))
        Me.btnBond.UseVisualStyleBackColor = False
        '
        'btnJiggling
        '
        Me.btnJiggling.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnJiggling, "btnJiggling")
        Me.btnJiggling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJiggling.Name = "btnJiggling"
        Me.ttCommandButtons.SetToolTip(Me.btnJiggling, resources.GetString("btnJiggling.ToolTip"))
        Me.btnJiggling.UseVisualStyleBackColor = False
        '
        'btnResolution
        '
        Me.btnResolution.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnResolution, "btnResolution")
        Me.btnResolution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResolution.Name = "btnResolution"
        Me.ttCommandButtons.SetToolTip(Me.btnResolution, resources.GetString("btnResolution.ToolTip"))
        Me.btnResolution.UseVisualStyleBackColor = False
        '
        'btnWallRefine
        '
        Me.btnWallRefine.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnWallRefine, "btnWallRefine")
        Me.btnWallRefine.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnWallRefine.Name = "btnWallRefine"
        Me.ttCommandButtons.SetToolTip(Me.btnWallRefine, resources.GetString("btnWallRefine.ToolTip"))
        Me.btnWallRefine.UseVisualStyleBackColor = False
        '
        'btnBondSweep
        '
        Me.btnBondSweep.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnBondSweep, "btnBondSweep")
        Me.btnBondSweep.ForeColor = System.Drawing.Color.Green
        Me.btnBondSweep.Name = "btnBondSweep"
        Me.ttCommandButtons.SetToolTip(Me.btnBondSweep, resources.GetString("btnBondSweep.ToolTip"))
        Me.btnBondSweep.UseVisualStyleBackColor = False
        '
        'btnAspectRatio
        '
        Me.btnAspectRatio.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnAspectRatio, "btnAspectRatio")
        Me.btnAspectRatio.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnAspectRatio.Name = "btnAspectRatio"
        Me.ttCommandButtons.SetToolTip(Me.btnAspectRatio, resources.GetString("btnAspectRatio.ToolTip"))
        Me.btnAspectRatio.UseVisualStyleBackColor = False
        '
        'btngeomprint
        '
        Me.btngeomprint.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btngeomprint, "btngeomprint")
        Me.btngeomprint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btngeomprint.Name = "btngeomprint"
        Me.ttCommandButtons.SetToolTip(Me.btngeomprint, resources.GetString("btngeomprint.ToolTip"))
        Me.btngeomprint.UseVisualStyleBackColor = False
        '
        'btnFillRatio
        '
        Me.btnFillRatio.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnFillRatio, "btnFillRatio")
        Me.btnFillRatio.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnFillRatio.Name = "btnFillRatio"
        Me.ttCommandButtons.SetToolTip(Me.btnFillRatio, resources.GetString("btnFillRatio.ToolTip"))
        Me.btnFillRatio.UseVisualStyleBackColor = False
        '
        'btnGravityDir
        '
        Me.btnGravityDir.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnGravityDir, "btnGravityDir")
        Me.btnGravityDir.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnGravityDir.Name = "btnGravityDir"
        Me.ttCommandButtons.SetToolTip(Me.btnGravityDir, resources.GetString("btnGravityDir.ToolTip"))
        Me.btnGravityDir.UseVisualStyleBackColor = False
        '
        'btnSetError
        '
        Me.btnSetError.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnSetError, "btnSetError")
        Me.btnSetError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSetError.Name = "btnSetError"
        Me.ttCommandButtons.SetToolTip(Me.btnSetError, resources.GetString("btnSetError.ToolTip"))
        Me.btnSetError.UseVisualStyleBackColor = False
        '
        'cmdFirstRun
        '
        Me.cmdFirstRun.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmdFirstRun, "cmdFirstRun")
        Me.cmdFirstRun.ForeColor = System.Drawing.Color.Green
        Me.cmdFirstRun.Name = "cmdFirstRun"
        Me.ttCommandButtons.SetToolTip(Me.cmdFirstRun, resources.GetString("cmdFirstRun.ToolTip"))
        Me.cmdFirstRun.UseVisualStyleBackColor = False
        '
        'btnShowInfo
        '
        Me.btnShowInfo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnShowInfo, "btnShowInfo")
        Me.btnShowInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowInfo.Name = "btnShowInfo"
        Me.ttCommandButtons.SetToolTip(Me.btnShowInfo, resources.GetString("btnShowInfo.ToolTip"))
        Me.btnShowInfo.UseVisualStyleBackColor = False
        '
        'frmCommands
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.btnShowInfo)
        Me.Controls.Add(Me.btnBond)
        Me.Controls.Add(Me.btnJiggling)
        Me.Controls.Add(Me.btnGravityDir)
        Me.Controls.Add(Me.btnWallRefine)
        Me.Controls.Add(Me.btnAspectRatio)
        Me.Controls.Add(Me.btnBondSweep)
        Me.Controls.Add(Me.btnFillRatio)
        Me.Controls.Add(Me.btngeomprint)
        Me.Controls.Add(Me.btnResolution)
        Me.Controls.Add(Me.btnSetError)
        Me.Controls.Add(Me.cmdFirstRun)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommands"
        Me.ShowInTaskbar = False
        Me.ttCommandButtons.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btngeomprint As System.Windows.Forms.Button
    Friend WithEvents btnFillRatio As System.Windows.Forms.Button
    Friend WithEvents cmdFirstRun As System.Windows.Forms.Button
    Friend WithEvents btnAspectRatio As System.Windows.Forms.Button
    Friend WithEvents ttCommandButtons As System.Windows.Forms.ToolTip
    Friend WithEvents btnGravityDir As System.Windows.Forms.Button
    Friend WithEvents btnBond As System.Windows.Forms.Button
    Friend WithEvents btnBondSweep As System.Windows.Forms.Button
    Friend WithEvents btnSetError As System.Windows.Forms.Button
    Friend WithEvents btnResolution As System.Windows.Forms.Button
    Friend WithEvents btnJiggling As System.Windows.Forms.Button
    Friend WithEvents btnShowInfo As System.Windows.Forms.Button
    Friend WithEvents btnWallRefine As System.Windows.Forms.Button

End Class
