''' <summary>
''' Messages to the user: achtung warns, info asks Yes/No and returns the answer.
''' </summary>
Public Class class_message_dialog
    Implements IDisposable

    Public Sub achtung(ByVal text As String)
        MsgBox(text, MsgBoxStyle.Exclamation)
    End Sub

    Public Function info(ByVal text As String) As MsgBoxResult
        Return MsgBox(text, MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
