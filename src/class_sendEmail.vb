Imports System.Net.Mail
Imports System
Imports System.Security
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Text

Public Class class_sendEmail
    Implements IDisposable

    Private oMail As MailMessage
    Private oSMTP As SmtpClient

    ''' <summary>
    ''' These four settings are copied from Form1's text boxes once, when the instance is created,
    ''' so later edits to the form, including those written by leseListe, only reach a new instance.
    ''' </summary>
    Private emailserver As String = Form1.emailserver.Text.Trim
    Private emailport As String = Form1.emailport.Text.Trim
    Private emailanmeldename As String = Form1.emailanmeldename.Text.Trim
    Private emailkennwort As String = Form1.emailkennwort.Text.Trim

    Private email_an As String = ""       'email-adresse Empfänger
    Dim email_von As String               'Absender
    Private emailbetreff As String
    Private emailinhalt As String = ""

    Private vorgabe_pfad_protokoll As String
    ''' <summary>
    ''' Keyed by file name and sorted by key. Each value is read late-bound for its _inhalt, _name
    ''' and _mime members. Only the five-argument overload sets it, and email_senden reads it
    ''' whenever test is False.
    ''' </summary>
    Private email_anhang As SortedList

    ''' <summary>
    ''' The parameters are untyped, so Trim turns whatever is passed into a string. The attachment
    ''' list is stored as given, without copying or checking.
    ''' </summary>
    Public Sub schreibe_eMail_wert(ByVal vonI, ByVal anI, ByVal betreffI, ByVal inhaltI, ByVal email_anhangI)
        email_an = Trim(anI)
        email_von = Trim(vonI)
        emailbetreff = Trim(betreffI)
        emailinhalt = Trim(inhaltI)
        email_anhang = email_anhangI

    End Sub
    ''' <summary>
    ''' This overload leaves email_anhang unchanged, so it suits test sends, which ignore
    ''' attachments.
    ''' </summary>
    Public Sub schreibe_eMail_wert(ByVal vonI, ByVal anI, ByVal betreffI, ByVal inhaltI)
        email_an = Trim(anI)
        email_von = Trim(vonI)
        emailbetreff = Trim(betreffI)
        emailinhalt = Trim(inhaltI)
    End Sub
    ''' <summary>
    ''' With test True only the subject and body go out and a confirmation box follows. With test
    ''' False every entry of email_anhang is attached as well.
    ''' </summary>
    Public Sub email_senden(ByVal test As Boolean)

        ' The server, port, login, password, recipient and subject must all be non-empty; only the
        ' body may be empty. Otherwise the numbered message lists all seven values and nothing is
        ' sent.
        If emailserver = "" Or email_an = "" Or
                emailanmeldename = "" Or
                emailkennwort = "" Or
                emailport = "" Or
                emailbetreff = "" Then
            MsgBox("Bitte laden Sie erst die Werte.1 " & emailserver & " 2 " & email_an & " 3 " & emailanmeldename & " 4 " & emailkennwort & " 5 " & emailport & " 6 " & emailbetreff & " 7 " & emailinhalt)
        Else

            ' Only the recipient is checked here; the sender address goes straight into the
            ' MailMessage.
            If ValidateEmail(email_an) = False Then
                MsgBox("Prüfen Sie bitte die eMail-Adresse des Empfängers.")
                Exit Sub
            End If

            ' Using disposes the message after a send or a caught failure.
            Using oMail As New MailMessage(email_von, email_an)
                Try
                    oSMTP = New SmtpClient
                    With oSMTP


                        .Host = emailserver
                        ' CInt turns port text such as "587" into 587. Non-numeric text throws,
                        ' which the Catch below reports.
                        .Port = CInt(emailport)
                        .UseDefaultCredentials = False
                        .DeliveryMethod = SmtpDeliveryMethod.Network
                        .Credentials = New System.Net.NetworkCredential(emailanmeldename, emailkennwort)

                    End With
                    Dim data As Byte()
                    Dim ms As MemoryStream = Nothing

                    Dim dateiName As String
                    If test = False And emailinhalt <> "" Then
                    End If

                    With oMail
                        .Subject = emailbetreff
                        .IsBodyHtml = False
                        .Body = emailinhalt
                        If test = False Then
                            ' Each attachment's text content becomes bytes via
                            ' Form1.StringToByteArray and is wrapped in a MemoryStream. It is then
                            ' attached under its _name with its _mime type, in sorted key order.
                            For Each dateiName In email_anhang.Keys
                                data = Form1.StringToByteArray(email_anhang(dateiName)._inhalt)
                                ms = New MemoryStream(data)
                                .Attachments.Add(New System.Net.Mail.Attachment(ms, email_anhang(dateiName)._name, email_anhang(dateiName)._mime))
                            Next
                        End If
                        .Priority = Net.Mail.MailPriority.Normal


                    End With
                    ' Send blocks until the server answers; any SMTP error ends up in the Catch.
                    oSMTP.Send(oMail)   ' hier wird gesendet
                    If test = True Then
                        MsgBox("Test-Nachricht wurde gesendet.")
                    Else

                    End If

                Catch ex As Exception
                    MsgBox("f1 " & ex.Message & vbCrLf & ex.StackTrace)
                End Try
            End Using
        End If
    End Sub

    Public Function ValidateEmail(ByVal sEmail As String) As Boolean
        Dim sPattern As String = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"

        Dim myRegEx As New Regex(sPattern)
        Dim myMatch As Match = myRegEx.Match(Trim(sEmail))
        If myMatch.Success Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns False when the file at Form1.saveEmailDatei is missing or decrypts to an empty
    ''' string. Otherwise it fills Form1's fields and returns True. After a caught exception it
    ''' shows a message and returns the default False.
    ''' </summary>
    Public Function ladeEmail() As Boolean

        Try
            Dim datei As New FileInfo(Form1.saveEmailDatei)
            If datei.Exists = False Then
                Return False
            End If
            Dim emailDat As String = ""

            ' liest datei and entschlüsselt
            Using dateiL As New class_save_read
                emailDat = dateiL.leseIniK_Crypt(Form1.saveEmailDatei)
            End Using
            If emailDat = "" Then
                Return False
            End If
            leseListe(emailDat)

            Return True
        Catch ex As Exception
            MsgBox(" nicht lesbar " & ex.Message)
        End Try
    End Function

    Private Sub leseListe(ByVal wort As String)
        Dim result() As String
        Try
            result = wort.Split("|")
            Form1.emailserver.Text = result(0)
            Form1.emailport.Text = result(1)
            Form1.emailanmeldename.Text = result(2)
            Form1.emailkennwort.Text = result(3)
            Form1.email_an.Text = result(4)
            Form1.emailbetreff.Text = result(5)
            Form1.emailinhalt.Text = result(6)
        Catch ex As Exception
            MsgBox("F c_email leseListe " & ex.StackTrace)
        End Try
    End Sub

    Public Function getCode()
        ' email-Konfiguration nicht verschlüsselt.
        ' getCode ist nur noch an STRING gekoppelt.
        Dim codeI As String = ""
        Return codeI
    End Function
    ''' <summary>
    ''' getCode returns an empty string, so this currently yields an empty byte array.
    ''' </summary>
    Public Function GetData() As Byte()
        Dim stringData As String
        Dim byteData() As Byte

        ' Read in the code and then convert it to ASCII bytes.
        stringData = getCode()
        byteData = System.Text.Encoding.ASCII.GetBytes(stringData)

        Return byteData
    End Function

    Public Function FromBase64(ByVal sText As String) As String
        ' Invalid Base64 throws FormatException. Valid input is decoded into text with the
        ' system's default code page.
        Dim bytesI As Byte() = System.Convert.FromBase64String(sText)
        Return System.Text.Encoding.Default.GetString(bytesI)
    End Function

    Private ThisPropertyValue As Integer
    ''' <summary>
    ''' Both accessors throw ObjectDisposedException once Dispose has run.
    ''' </summary>
    Public Property ThisProperty() As Integer
        Get
            CheckIfDisposed()
            Return ThisPropertyValue
        End Get
        Set(ByVal value As Integer)
            CheckIfDisposed()
            ThisPropertyValue = Value
        End Set
    End Property

    Private disposed As Boolean = False
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)

        GC.SuppressFinalize(Me)
    End Sub

    Public Sub CheckIfDisposed()
        If Me.disposed Then
            Throw New ObjectDisposedException(Me.GetType().ToString(), "This object has been disposed.")
        End If
    End Sub
    ''' <summary>
    ''' The SmtpClient is released only on the first call and only when disposing is True. The flag
    ''' is set in every case, so later CheckIfDisposed calls throw.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                If oSMTP IsNot Nothing Then oSMTP.Dispose()

            End If
        End If

        ' Allow your Dispose method to be called multiple times,
        ' but throw an exception if the object has been disposed.
        Me.disposed = True

        MyBase.Finalize()
    End Sub
End Class
