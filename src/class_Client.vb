' Runs one SMTP session over an accepted socket. ProcessRequest sends the 220 greeting and then
' loops on Receive, with two modes. In command mode each read is decoded and handed to
' smtpCommand, which parses MAIL and RCPT into the shared fields mailfrom, rcptto, loginName and
' loginHost and replies through showMessage. After DATA, empfangeEmail switches the loop to
' gathering message text in emailInhalt, which is saved under a folder named after the recipient
' once the terminator arrives. The commands must come in the order MAIL, then RCPT, then DATA;
' anzFolge reports each step for display.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Public Class class_Client
    Private UserList As New SortedList()
    Private dataSocket As Socket
    ''' <summary>
    ''' currentPath and currentPathStr are changed only by resetDefault, which sets them back to
    ''' rootPath and "/".
    ''' </summary>
    Private rootPath As String = "D:\ftp\"
    Private currentPath As String = rootPath
    Private currentPathStr As String = "/"
    Private mailfrom As String = Nothing
    Private rcptto As String = Nothing
    Private loginName As String = Nothing
    Private loginHost As String = Nothing
    ''' <summary>
    ''' emailInhalt holds the text received since DATA, and empfangeEmail makes ProcessRequest
    ''' collect text instead of parsing commands; DATA sets both, while a save, a failed save or
    ''' HELO clears the mode.
    ''' </summary>
    Private emailInhalt As String = ""
    Private empfangeEmail As Boolean
    Private blnBinary As Boolean
    Private client As TcpClient
    Private clientIP As String = Nothing
    ''' <summary>
    ''' Loopback port that showData connects to, taken from the constructor.
    ''' </summary>
    Private dataPort As Int32
    Private ClientID As Guid = Guid.NewGuid
    Private nummer As Int32
    Private clientSocket As Socket
    Private arrayEmail, arrayEmailGesperrt As SortedList
    Private pfadMail As String

    Private serverName As String
    ''' <summary>
    ''' Starts True and is cleared after the first accepted RCPT, so each instance raises
    ''' anzStatistikSMTP "start" at most once.
    ''' </summary>
    Private checkGesendet As Boolean = True

    Public Event anzFolge(ByVal e As class_MeineArgs_base)
    Public Event anzStatistikSMTP(ByVal e As class_statistikSMTP)

    Private _args As class_uebergabeArgs
    ''' <summary>
    ''' The parameters have no declared types, so argsI is used late-bound and must expose
    ''' serverName, arrayEmail, arrayEmailGesperrt and pfadEmail.
    ''' </summary>
    Public Sub New(ByVal nummerI, ByVal soI, ByVal addressI, ByVal portI, ByVal argsI)
        nummer = nummerI
        clientSocket = soI
        clientIP = addressI
        dataPort = portI
        serverName = argsI.serverName
        arrayEmail = argsI.arrayEmail
        arrayEmailGesperrt = argsI.arrayEmailGesperrt
        pfadMail = argsI.pfadEmail
        _args = argsI
    End Sub

    ''' <summary>
    ''' The loopback listener is told before the client socket closes.
    ''' </summary>
    Public Sub closeConnect()
        showData("Verbindung wird beendet.")
        clientSocket.Close()
    End Sub

    Public Sub showMessage(ByVal Msg As String)
        Try
            ' CRLF is appended so that each call sends one reply line; the event is raised only
            ' after Send succeeds.
            Dim Data As Byte() = System.Text.Encoding.Default.GetBytes(Msg & vbCrLf)
            clientSocket.Send(Data, 0, Data.Length, SocketFlags.None)
            RaiseEvent anzFolge(New class_MeineArgs_base("C:" & Msg))
        Catch ex As Exception
            MsgBox("shoeMess " & ex.StackTrace)
        End Try
    End Sub

    Public Sub ProcessRequest()
        Dim empfAnz As Integer
        Dim cmdstr As String
        ' The buffer holds 256 bytes, so longer input arrives over several reads; in command mode
        ' each read is parsed as a whole command.
        Dim empfangeBytes(255) As Byte
        cmdstr = Nothing

        showMessage("220 localhost ESMTP server ready.")

        cmdstr = ""
        ' cmdstr changes only in command mode, so a line starting with "quit" inside message text
        ' does not end the loop.
        Do Until (cmdstr.ToLower.StartsWith("quit"))
            Try
                empfAnz = clientSocket.Receive(empfangeBytes, SocketFlags.None)
                ' No bytes means the client has closed the connection.
                If empfAnz = 0 Then Exit Do
                If (empfangeEmail) Then
                    'nur email empfangen 
                    Dim finZeile As String = ByteToText(empfangeBytes, empfAnz)
                    Try
                        emailInhalt &= finZeile
                        ' Needing at least four characters keeps the Substring indexes below from
                        ' going negative.
                        If (emailInhalt.Length >= 4) Then
                            ' The message ends when what has been received so far ends in LF, ".",
                            ' CR, LF, the <CRLF>.<CRLF> terminator, however the reads split it. The
                            ' terminator stays in emailInhalt and is saved with the message.
                            If ((emailInhalt.Substring(emailInhalt.Length - 4, 1) = vbLf) And _
                               (emailInhalt.Substring(emailInhalt.Length - 3, 1) = ".") And _
                               (emailInhalt.Substring(emailInhalt.Length - 2, 1) = vbCr) And _
                               (emailInhalt.Substring(emailInhalt.Length - 1, 1) = vbLf)) Then
                                ' loginName was last set by the accepted RCPT that DATA needs,
                                ' so the folder is named after the recipient's local part.
                                ' GetFullPath resolves "..", so a name that leads outside pfadMail
                                ' fails the prefix test, gets 550, and nothing is saved.
                                Dim basisPfad As String = Path.GetFullPath(pfadMail + "\")
                                Dim benutzerPfad As String = Path.GetFullPath(pfadMail + "\" + loginName.Trim & "\")
                                If Not benutzerPfad.StartsWith(basisPfad, StringComparison.OrdinalIgnoreCase) Then
                                    showMessage("550 No such user.")
                                    empfangeEmail = False
                                Else
                                    ' The 250 reply goes out after the folders and file are
                                    ' written; an error while saving is answered with 451 below.
                                    Dim pfadEmail As String = pfadMail + "\"
                                    Dim dirPfadEmail As New DirectoryInfo(pfadEmail)
                                    If (dirPfadEmail.Exists = False) Then
                                        dirPfadEmail.Create()
                                    End If
                                    pfadEmail &= loginName.Trim & "\"


                                    dirPfadEmail = New DirectoryInfo(pfadEmail)
                                    If (dirPfadEmail.Exists = False) Then
                                        dirPfadEmail.Create()
                                    End If

                                    ' Now is read separately for each part, giving the year, then
                                    ' two digits each for month, day, hour, minute and second,
                                    ' then three for milliseconds, before ".mail".
                                    Dim dateiEmail As String = String.Concat(pfadEmail, Now().Year, Now.Month.ToString("00"), Now.Day.ToString("00"), _
                                                               Now.Hour.ToString("00"), Now.Minute.ToString("00"), Now.Second.ToString("00"), _
                                                               Now.Millisecond.ToString("000"))
                                    dateiEmail &= ".mail"

                                    RaiseEvent anzFolge(New class_MeineArgs_base("vomClient--:" & dateiEmail))

                                    ' Using disposes the writer even if writing throws, in which
                                    ' case the Catch below replies 451.
                                    Using schreibEmail As New class_save_read
                                        schreibEmail.schreibeIniK(dateiEmail, emailInhalt)
                                    End Using
                                    showMessage("250 OK.")
                                    empfangeEmail = False
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' Any error in the save path ends data mode; emailInhalt is left as it is
                        ' until the next DATA resets it.
                        showMessage("451 Requested action aborted: error in processing.")
                        empfangeEmail = False
                        MsgBox("fehler0 " & ex.StackTrace)

                    End Try
                Else
                    'normale Userbefehle aus Socket einlesen
                    cmdstr = System.Text.Encoding.ASCII.GetString(empfangeBytes, 0, empfAnz)
                    RaiseEvent anzFolge(New class_MeineArgs_base("ftpCmd " & cmdstr))
                    'verarbeite den Befehl aus cmdstr
                    smtpCommand(cmdstr)
                End If


            Catch ex As Exception
                ' Errors from Receive or parsing show message boxes, and the loop carries on with
                ' the next read.
                MsgBox("fehler1 " & ex.StackTrace)
                MsgBox("mail " & emailInhalt)
            End Try
        Loop


        ' QUIT has already closed the socket, so it is closed here only when the loop ended for
        ' another reason.
        Try
            If (clientSocket.Connected) Then
                clientSocket.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Converts at most Anzahl bytes and stops at the first zero byte; Chr maps bytes above 127
    ''' through the current code page.
    ''' </summary>
    Public Function ByteToText(ByVal Bytes() As Byte, ByVal Anzahl As Integer) As String
        Dim i As Integer
        Dim sText As New System.Text.StringBuilder
        For i = 0 To Anzahl - 1
            If Bytes(i) = 0 Then Exit For

            sText.Append(Chr(Bytes(i)))
        Next
        Return sText.ToString
    End Function

    ''' <summary>
    ''' Reads 1025-byte chunks from client's stream and appends each one to ResultData until no more
    ''' data is waiting; reads of 1025 and 300 bytes give a 1325-byte array.
    ''' </summary>
    Private Function ReceiveData() As Byte()
        Dim ns As NetworkStream = client.GetStream()

        Dim tmpBuff(1024) As Byte
        Dim nAnz As Integer = 0
        ' This declares an empty array, so the first ReDim sizes it to exactly the first read's
        ' count, and the copy target ResultData.Length - nAnz is then 0.
        Dim ResultData(-1) As Byte

        Do
            nAnz = ns.Read(tmpBuff, 0, tmpBuff.Length)
            ReDim Preserve ResultData(ResultData.Length + nAnz - 1)
            Array.Copy(tmpBuff, 0, ResultData, ResultData.Length - nAnz, nAnz)
        Loop While (ns.DataAvailable)

        Return ResultData
    End Function


    ''' <summary>
    ''' The verb is the first space-separated word, lowercased. EHLO, HELO, MAIL, RCPT and QUIT are
    ''' handled in any state, while the other verbs need loginName to be set.
    ''' </summary>
    Private Sub smtpCommand(ByVal cmd As String)
        Dim aktion As String = Nothing
        If (cmd = Nothing) Then
            cmd = ""
        End If
        RaiseEvent anzFolge(New class_MeineArgs_base("vomClient:" & cmd))
        Dim tmpcmd() As String = cmd.ToLower.Trim.Split(" ")
        aktion = (tmpcmd(0)).ToLower.Trim
        If (aktion.Equals("ehlo")) Then
            ' "EHLO host" is answered with "250 EHLO host.".
            Dim ausgabe As String = "250 EHLO" & If(tmpcmd.Length > 1, " " & tmpcmd(1), "") & "."
            showMessage(ausgabe)
        ElseIf (aktion.Equals("helo")) Then
            Try
                If tmpcmd.Length = 1 Then
                    showMessage("250 Welcome, by ixriRo.de.")
                Else
                    showMessage("250 Welcome '" + tmpcmd(1).ToLower.Trim + "', by ixriRo.de.")
                End If
                ' HELO clears the message buffer and data mode, but mailfrom and rcptto stay as
                ' they were.
                emailInhalt = ""
                empfangeEmail = False
            Catch ex As Exception
                showMessage("501 11Syntax error in parameters or arguments.")
            End Try
        ElseIf (aktion.ToLower.Equals("mail")) Then
            ' MAIL starts a new mail, which has no recipient yet.
            rcptto = Nothing
            Try
                ' After trimming, the local part runs from just past the colon (and "<") up to the
                ' first "@". The host runs from after the "@" up to the last character, with ">"
                ' removed, so "MAIL FROM:<name@host>" gives "name" and "host". With no "@",
                ' Substring throws and the reply is 501.
                cmd = cmd.Trim
                Dim start, ende As Integer
                start = 0
                ende = 0
                If (cmd.IndexOf(": <") > -1) Then
                    start = cmd.IndexOf(":") + 3
                    ende = 2
                ElseIf (cmd.IndexOf(":<") > -1) Or (cmd.IndexOf(": ") > -1) Then
                    start = cmd.IndexOf(":") + 2
                    ende = 2
                ElseIf (cmd.IndexOf(":") > -1) Then
                    start = cmd.IndexOf(":") + 1
                    ende = 1
                ElseIf (cmd.IndexOf("<") > -1) Then
                    start = cmd.IndexOf("<") + 1
                    ende = 1
                End If
                loginName = cmd.Substring(start, cmd.IndexOf("@") - start)
                start = cmd.IndexOf("@") + 1
                ende = 1
                loginHost = cmd.Substring(start, cmd.Length - start - ende).Replace(">", "")
                ' The "mail from:" prefix is checked only after parsing, so loginName is set even
                ' when this branch rejects the command.
                If cmd.ToLower.Trim.IndexOf("mail from:") <> 0 Then
                    showMessage("501 22Syntax error in parameters or arguments.")
                    mailfrom = Nothing
                ElseIf arrayEmailGesperrt.Contains(loginName.Trim & "@" & loginHost.Trim) Then
                    showMessage("550 No such user.")
                    mailfrom = Nothing
                Else
                    If arrayEmail.Contains(loginName.Trim & "@" & loginHost.Trim) = False Then
                        showMessage("550 absender@beispiel.de... No such user.")
                        mailfrom = Nothing
                    Else
                        mailfrom = loginName.Trim & "@" & loginHost.Trim
                        showMessage("250 Sender OK - send RCPT.")
                    End If

                End If
            Catch ex As Exception
                showMessage("501 Syntax error in parameters or arguments1.")
            End Try

        ElseIf (aktion.ToLower.Equals("rcpt")) Then
            ' Here cmd is not trimmed, so "RCPT TO:<name@host>" plus CRLF gives a host of "host>"
            ' plus CR; ">" is removed and Trim drops the CR when the key is built. Recipients are
            ' checked only against the blocked list.
            Try
                Dim start, ende As Integer
                start = 0
                ende = 0

                If (cmd.IndexOf(": <") > -1) Then
                    start = cmd.IndexOf(":") + 3
                    ende = 2
                ElseIf (cmd.IndexOf(":<") > -1) Or (cmd.IndexOf(": ") > -1) Then
                    start = cmd.IndexOf(":") + 2
                    ende = 1
                ElseIf (cmd.IndexOf(":") > -1) Then
                    start = cmd.IndexOf(":") + 1
                    ende = 0
                End If

                loginName = cmd.Substring(start, cmd.IndexOf("@") - start)
                start = cmd.IndexOf("@") + 1
                ende = 1
                loginHost = cmd.Substring(start, cmd.Length - start - ende).Replace(">", "")
                ' Every failed RCPT clears rcptto, so DATA depends only on the outcome of the
                ' latest RCPT.
                If (mailfrom = Nothing) Then
                    showMessage("501 please first 'MAIL FROM:<name@host.de>'.")
                    RaiseEvent anzFolge(New class_MeineArgs_base("werte " + mailfrom + "--" + cmd.ToLower.Trim.IndexOf("rcpt to:").ToString))
                    rcptto = Nothing
                ElseIf (cmd.ToLower.Trim.IndexOf("rcpt to:") <> 0) Then
                    showMessage("501 33Syntax error in parameters or arguments." + cmd)
                    rcptto = Nothing
                ElseIf arrayEmailGesperrt.Contains(loginName.Trim & "@" & loginHost.Trim) Then
                    showMessage("550 No such user.")
                    rcptto = Nothing
                Else
                    rcptto = loginName.Trim & "@" & loginHost.Trim
                    showMessage("250 Recipient OK - send RCPT or DATA.")
                    If (checkGesendet) Then
                        RaiseEvent anzStatistikSMTP(New class_statistikSMTP("start", mailfrom, rcptto))
                        checkGesendet = False
                    End If
                End If
            Catch ex As Exception
                showMessage("501 Syntax error in parameters or arguments1. name " + loginName & "---" & loginHost)
            End Try

        ElseIf (aktion.Equals("quit")) Then
            loginName = Nothing
            showMessage("221 Goodbye.")
            clientSocket.Close()
        ElseIf (loginName = Nothing) Then
            showMessage("501 Syntax error in parameters or arguments3." + cmd)
        ElseIf (aktion.Equals("rset")) Then
            showMessage("250 Command processed OK.")
        ElseIf (aktion.Equals("data") And rcptto = Nothing) Then
            showMessage("503 please first 'RCPT TO:<name@host.de>'.")
        ElseIf (aktion.Equals("data")) Then
            ' The next reads go to the text-gathering branch of ProcessRequest.
            empfangeEmail = True
            emailInhalt = ""
            RaiseEvent anzFolge(New class_MeineArgs_base("--" + cmd))
            showMessage("354 Start mail input; end with <CRLF>.<CRLF>.")
        ElseIf (aktion.Equals(".")) Then
            ' The number is the length of the raw command; "." followed by CRLF gives "queued as
            ' 3.".
            showMessage("250 Ok, queued as " + cmd.Length.ToString + ".")
        ElseIf (aktion.Equals("noop")) Then
            showMessage("250 OK.")

        Else
            showMessage("501 Syntax error in parameters or arguments2.|" + cmd + "|")
        End If
    End Sub

    ''' <summary>
    ''' Each call opens a new TCP connection to the loopback address at dataPort, sends Msg without
    ''' CRLF, raises anzFolge and closes the connection. If it fails, a message box and the stack
    ''' trace are reported and the socket is closed.
    ''' </summary>
    Public Sub showData(ByVal Msg As String)
        Dim th As Thread
        Dim ip As IPEndPoint

        ip = New IPEndPoint(IPAddress.Loopback, dataPort)
        Try
            th = Thread.CurrentThread
            Dim Data As Byte() = System.Text.Encoding.Default.GetBytes(Msg)
            dataSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            dataSocket.Connect(ip)

            SyncLock th
                dataSocket.Send(Data, 0, Data.Length, SocketFlags.None)
                RaiseEvent anzFolge(New class_MeineArgs_base(Msg))

                dataSocket.Close()
            End SyncLock

        Catch ex As Exception
            MsgBox("fehler " & ex.Message)
            RaiseEvent anzFolge(New class_MeineArgs_base(ex.StackTrace))
            dataSocket.Close()
        End Try
    End Sub
    Public Sub resetDefault()
        currentPath = rootPath
        currentPathStr = "/"
        RaiseEvent anzFolge(New class_MeineArgs_base("currentPath: " & currentPath))
    End Sub

    ''' <summary>
    ''' The GUID is created once per instance when it is constructed.
    ''' </summary>
    Public ReadOnly Property ID() As String
        Get
            Return ClientID.ToString
        End Get
    End Property
    Public ReadOnly Property getIP() As String
        Get
            Return clientIP
        End Get
    End Property

End Class
