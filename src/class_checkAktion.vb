''' <summary>
''' Result of class_berechneTime.checkOn: each flag is "1" while that address is active, else "0".
''' </summary>
Public Class class_checkAktion
    Public emailInput As String = "0"
    Public emailOutput1 As String = "0"
    Public emailOutput2 As String = "0"
End Class
