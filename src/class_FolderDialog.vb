''' <summary>
''' Lets the user pick a folder and puts its path into the box; cancelling leaves the box as it was.
''' </summary>
Public Class class_FolderDialog
    Implements IDisposable

    Private dialog As New FolderBrowserDialog

    Public Sub holePfad(ByVal box As TextBox)
        If dialog.ShowDialog() = DialogResult.OK Then box.Text = dialog.SelectedPath
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialog.Dispose()
    End Sub
End Class
