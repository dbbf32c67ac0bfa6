''' <summary>
''' Lets the user pick a folder, lists its .fe and .dmp files, and loads the chosen one into the
''' engine. Shown and Browse both write the shared DataBaseRootPath into the text box, and
''' TextChanged then stores it back and rebuilds the list. Open switches to command mode if needed
''' and sends a quoted load command.
''' </summary>
Public Class frmCallDataBase

    Private Sub frmCallDataBase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting the box raises TextChanged when the text differs, which fills the file list.
        tbRootPath.Text = DataBaseRootPath
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        fbdDataBase.SelectedPath = DataBaseRootPath
        If Not (fbdDataBase.ShowDialog() = DialogResult.Cancel) Then
            tbRootPath.Text = fbdDataBase.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The folder typed or browsed becomes DataBaseRootPath, and its .fe and .dmp files are listed.
    ''' </summary>
    Private Sub tbRootPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRootPath.TextChanged
        DataBaseRootPath = tbRootPath.Text
        lstFiles.Items.Clear()
        If IO.Directory.Exists(DataBaseRootPath) Then
            For Each FN As String In IO.Directory.GetFiles(DataBaseRootPath)
                ' EndsWith is case-sensitive, so ".FE" files are not listed. Only the bare name is
                ' kept.
                If FN.EndsWith(".fe") Or FN.EndsWith(".dmp") Then lstFiles.Items.Add(IO.Path.GetFileName(FN))
            Next
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If lstFiles.SelectedItem Is Nothing Then
            ShowMessage("Please select a data file!")
            Exit Sub
        End If
        If Not gCommandMode Then ChangeMode()
        ' The full path is rebuilt from the folder, so "C:\data" and "a.fe" give "C:/data/a.fe".
        Dim DataFile As String = IO.Path.Combine(DataBaseRootPath, lstFiles.SelectedItem.ToString).Replace("\", "/")
        ProcessCommand("load " & Chr(34) & DataFile & Chr(34))
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
