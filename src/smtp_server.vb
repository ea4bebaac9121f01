' Starts a TCP listener on port 25 at the address typed in Form1, builds the shared session
' arguments and runs FTPSession_smtp.ProcessThread on its own thread. Session messages and
' statistics arrive on worker threads; messages are passed to the UI thread by SetText and shown
' in ListBox1, and statistics are raised again as anzCounterForm. Closing the form aborts the
' session thread, detaches both handlers and stops the listener.
Imports System.Net.Sockets
Imports System.Threading

Partial Public Class smtp_server
    Private FTPSession As FTPSession_smtp
    'Currently executing thread object
    Dim serverThread As Thread

    ' ft das Menu
    Public Event anzCounterForm(ByVal e As class_statistikSMTP)
    Public Delegate Sub SetTextCallback_base2(ByVal [text_base] As String)

    ' Server-Related Objects and Members
    Public tcpListener As TcpListener
    Public serverName As String = ""

    ''' <summary>
    ''' Holds the last seen form height; zero means it has not been recorded yet, so the first
    ''' SizeChanged only stores it.
    ''' </summary>
    Private form_h = 0 'form takt
    Private form_w = 0 'form takt

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf smtp_server_Load
    End Sub

    ''' <summary>
    ''' Listens on the LAN IP from the main window, port 25, and runs the session on serverThread;
    ''' reports a listener that can't be made or started and closes.
    ''' </summary>
    Private Sub smtp_server_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            tcpListener = New TcpListener(Net.IPAddress.Parse(Form1.TextBox10.Text.Trim), 25)
            tcpListener.Start()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
            Exit Sub
        End Try
        Label4.Text = Form1.TextBox10.Text.Trim
        Label6.Text = "25"
        ' Each session gets a new, empty blocked-address list, while the mailbox list and storage
        ' path come from Form1.
        Dim args As New class_uebergabeArgs With {.tcpListener = tcpListener, .serverName = serverName, .arrayEmail = Form1.arrayEmail,
                                                 .arrayEmailGesperrt = New SortedList, .pfadEmail = Form1.TextBox4.Text.Trim}
        FTPSession = New FTPSession_smtp(args)
        AddHandler FTPSession.anzFolge2, AddressOf addText
        AddHandler FTPSession.anzCounter, AddressOf AddCounter
        ' ProcessThread blocks in AcceptSocket, so it has to run off the UI thread or the form
        ' would stop responding.
        serverThread = New Thread(AddressOf FTPSession.ProcessThread)
        serverThread.Start()
    End Sub

    ''' <summary>
    ''' End terminates the whole application process, not just this form.
    ''' </summary>
    Public Sub beendeServer()
        End
    End Sub

    Private Sub smtp_server_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ListBox1.Items.Add("SMTP Server is OFF")
        Try


            ' Any failure in these steps is swallowed by the empty Catch so the form still closes;
            ' stopping the listener last releases port 25.
            serverThread.Abort()
            RemoveHandler FTPSession.anzFolge2, AddressOf addText
            RemoveHandler FTPSession.anzCounter, AddressOf AddCounter


            tcpListener.Stop()
        Catch ex As Exception

        End Try

    End Sub
    Public Sub AddCounter(ByVal e As class_statistikSMTP)
        RaiseEvent anzCounterForm(e)
    End Sub
    Public Sub addText(ByVal e As class_MeineArgs_base2)
        SetText(e.meldung)
    End Sub

    Private Sub SetText(ByVal [text_base] As String)
        ' Session events are raised on listener and client threads, so the method calls itself
        ' again through Invoke on the UI thread, which blocks the caller until the item is added.
        If Me.ListBox1.InvokeRequired Then
            Dim d As New SetTextCallback_base2(AddressOf SetText)
            Me.Invoke(d, New Object() {[text_base]})
        Else
            Try

                'test ob mehrfach meldung einzeln aufgelistet werden kann.
                'Jede meldung als eigenes item in der listbox

                If text_base.IndexOf(":") = -1 Then
                    Me.ListBox1.Items.Add(text_base)
                    Exit Sub
                End If

                ' A message without a colon was already added unchanged. For "Client: a" & vbCrLf
                ' & "b", xbasis is "Client"; the first piece keeps its prefix, and the second
                ' trims to "b" and becomes "Client:b".
                If text_base.IndexOf(vbCrLf) > -1 Then
                    Dim xbasis = text_base.Substring(0, text_base.IndexOf(":"))

                    ' Splitting on vbCr leaves the vbLf at the start of each following piece,
                    ' which Trim removes.
                    Dim gesamt() As String : gesamt = text_base.Split(vbCr)

                    For Each element As String In gesamt
                        Dim tmp = element

                        ' Pieces that contain the prefix anywhere keep their text; the others get
                        ' the prefix and a colon with no space.
                        If tmp.Trim.IndexOf(xbasis) = -1 Then
                            tmp = xbasis & ":" & tmp.Trim
                        End If

                        Me.ListBox1.Items.Add(tmp.Trim)

                    Next


                Else
                    Me.ListBox1.Items.Add([text_base])
                End If

            Catch ex As Exception

                MsgBox("f3 " & ex.StackTrace & vbCrLf & [text_base] & " " & [text_base].Length.ToString)
            End Try
        End If
    End Sub

    Private Sub ListBox1_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ListControlConvertEventArgs) Handles ListBox1.Format

    End Sub

    Private Sub smtp_server_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If form_h = 0 Then
            form_h = Me.Height
        Else
            ' The list box follows the form's height change, so growing the form from 400 to 450
            ' pixels adds 50 to ListBox1.
            ListBox1.Height = ListBox1.Height + (Me.Height - form_h)
            form_h = Me.Height
        End If
        If form_w = 0 Then
            form_w = Me.Width
        End If
    End Sub
End Class
