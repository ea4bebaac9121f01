''' <summary>
''' The Vernam cipher of the settings files: each character is combined with the repeating key
''' by XOR, so applying it twice gives the text back.
''' </summary>
Public Class class_crypt
    Implements IDisposable

    Public Function VernamCode(ByVal text As String, ByVal key As String) As String
        Dim ergebnis As New System.Text.StringBuilder(text.Length)
        For i As Integer = 0 To text.Length - 1
            ergebnis.Append(ChrW(AscW(text(i)) Xor AscW(key(i Mod key.Length))))
        Next
        Return ergebnis.ToString
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
