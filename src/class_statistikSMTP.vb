''' <summary>
''' Carries one SMTP statistics record as event data. The constructor sets the action name and the
''' sender and recipient addresses, while ip has no constructor parameter and stays Nothing until it
''' is assigned. All four values are read-write properties over private fields.
''' </summary>
Public Class class_statistikSMTP
    Inherits EventArgs

    Private _aktion, _ip, _emailVon, _emailAn As String

    Public Sub New(ByVal aktionI As String, ByVal emailVonI As String, ByVal emailAnI As String)
        _aktion = aktionI
        _emailVon = emailVonI
        _emailAn = emailAnI
    End Sub

    Public Property ip() As String
        Get
            Return _ip
        End Get
        Set(ByVal value As String)
            _ip = value
        End Set
    End Property

    Public Property aktion() As String
        Get
            Return _aktion
        End Get
        Set(ByVal value As String)
            _aktion = value
        End Set
    End Property

    Public Property emailVon() As String
        Get
            Return _emailVon
        End Get
        Set(ByVal value As String)
            _emailVon = value
        End Set
    End Property

    Public Property emailAn() As String
        Get
            Return _emailAn
        End Get
        Set(ByVal value As String)
            _emailAn = value
        End Set
    End Property

End Class
