<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutput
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
    Friend WithEvents pnlDisplay As System.Windows.Forms.Panel
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents txtUserInput As System.Windows.Forms.TextBox
    Friend WithEvents ttCommandTB As System.Windows.Forms.ToolTip
    Friend WithEvents lstCommandHistory As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutput))
        Me.pnlDisplay = New System.Windows.Forms.Panel
        Me.txtOutput = New System.Windows.Forms.TextBox
        Me.txtUserInput = New System.Windows.Forms.TextBox
        Me.lstCommandHistory = New System.Windows.Forms.ListBox
        Me.ttCommandTB = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDisplay
        '
        Me.pnlDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDisplay.Controls.Add(Me.txtOutput)
        Me.pnlDisplay.Controls.Add(Me.txtUserInput)
        Me.pnlDisplay.Controls.Add(Me.lstCommandHistory)
        resources.ApplyResources(Me.pnlDisplay, "pnlDisplay")
        Me.pnlDisplay.Name = "pnlDisplay"
        '
        'txtOutput
        '
        Me.txtOutput.AcceptsReturn = True
        Me.txtOutput.AcceptsTab = True
        Me.txtOutput.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtOutput, "txtOutput")
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.TabStop = False
        '
        'txtUserInput
        '
        Me.txtUserInput.AcceptsReturn = True
        resources.ApplyResources(Me.txtUserInput, "txtUserInput")
        Me.txtUserInput.Name = "txtUserInput"
        Me.ttCommandTB.SetToolTip(Me.txtUserInput, resources.GetString("txtUserInput.ToolTip"))
        '
        'lstCommandHistory
        '
        resources.ApplyResources(Me.lstCommandHistory, "lstCommandHistory")
        Me.lstCommandHistory.Name = "lstCommandHistory"
        Me.lstCommandHistory.TabStop = False
        '
        'frmOutput
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.pnlDisplay)
        Me.KeyPreview = True
        Me.Name = "frmOutput"
        Me.ShowInTaskbar = False
        Me.pnlDisplay.ResumeLayout(False)
        Me.pnlDisplay.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
