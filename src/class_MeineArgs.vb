''' <summary>
''' Two identical event-argument types, each holding one read-only message string set at
''' construction; the session turns each client's base message into a base2 message before raising
''' it again.
''' </summary>
Public Class class_MeineArgs_base
    Inherits EventArgs

    Private _meldung As String


    Public Sub New(ByVal meldungI As String)
        _meldung = meldungI
    End Sub

    Public ReadOnly Property meldung() As String
        Get
            Return _meldung
        End Get
    End Property
End Class

Public Class class_MeineArgs_base2
    Inherits EventArgs

    Private _meldung As String

    Public Sub New(ByVal meldungI As String)
        _meldung = meldungI
    End Sub

    Public ReadOnly Property meldung() As String
        Get
            Return _meldung
        End Get
    End Property
End Class
