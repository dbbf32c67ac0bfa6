''' <summary>
''' Fills an about box with name, version and date text, plus a link label holding a web address.
''' Clicking the close button closes the form. Clicking the link opens the label's current text
''' through the operating system, so whatever the load handler put there is what gets launched.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblAbout.Text = "The Surface Evolver" & vbCrLf & "Version 2.20" & vbCrLf & "August 20, 2003"
        lblURL.Text = "http://www.evolver.example/evolver/evolver.html"
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs when btnClose is clicked.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        Dim strURL As String
        ' Trimming makes a whitespace-only label count as empty, which sends it to the message box
        ' instead of Process.Start.
        strURL = lblURL.Text.Trim
        If (strURL <> "") Then
            System.Diagnostics.Process.Start(strURL)
        Else
            MessageBox.Show("Item clicked: " & strURL)
        End If
    End Sub


End Class
