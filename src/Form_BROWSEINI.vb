''' <summary>
''' Asks for an INI file path, typed or picked through a file dialog filtered to .ini files. OK
''' returns the path in strIniFilePath with DialogResult OK. Cancel sets only the result and leaves
''' the field as it was.
''' </summary>
Public Class Form_BROWSEINI
    ' The path chosen with OK.
    Public strIniFilePath As String

    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        Dim dialog As New OpenFileDialog
        dialog.Filter = "INI ファイル (*.ini)|*.ini|すべてのファイル (*.*)|*.*"
        If (dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            TextBoxIniFilePath.Text = dialog.FileName
        End If
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' The text is taken unchecked, so an empty box gives an empty path.
        strIniFilePath = TextBoxIniFilePath.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
