''' <summary>
''' Holds a choice between radio buttons; setChecked(i) checks the one at index i.
''' </summary>
Public Class class_RadioBox
    Private buttons() As RadioButton

    Public Sub New(ByVal ParamArray buttonsI() As RadioButton)
        buttons = buttonsI
    End Sub

    Public Sub setChecked(ByVal i As Integer)
        buttons(i).Checked = True
    End Sub
End Class
