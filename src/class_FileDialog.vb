''' <summary>
''' Lets the user pick a file and puts its path into the box; cancelling leaves the box as it was.
''' </summary>
Public Class class_FileDialog
    Implements IDisposable

    Private dialog As New OpenFileDialog

    Public Sub holePfad(ByVal box As TextBox)
        If dialog.ShowDialog() = DialogResult.OK Then box.Text = dialog.FileName
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialog.Dispose()
    End Sub
End Class
