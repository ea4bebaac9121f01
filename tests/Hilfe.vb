Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test as the program runs: on one thread that owns Form1's default instance and pumps
''' its messages, with message boxes answered by a timer and their texts kept.
''' </summary>
Module Hilfe
    Public Meldungen As New List(Of String)

    ' My.Forms' default instances are per thread, so every test gets its own Form1.
    Sub AlsProgramm(ByVal test As Action)
        Dim fehler As Exception = Nothing
        Dim t As New Thread(Sub()
                                Meldungen.Clear()
                                Dim zu As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                AddHandler zu.Tick, AddressOf schliesseDialoge
                                Try
                                    test()
                                Catch ex As Exception
                                    fehler = ex
                                End Try
                                ' A server still running reports its abort in a box on its own thread: answer it too.
                                Dim server As Boolean = Application.OpenForms.OfType(Of smtp_server).Any(Function(s) Not s.IsDisposed)
                                Dim vorher As Integer = Meldungen.Count
                                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not x.Modal).ToList
                                    f.Close()
                                    f.Dispose()
                                Next
                                If server Then Warte(Function() Meldungen.Count > vorher, 5)
                                zu.Dispose()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If fehler IsNot Nothing Then Throw New Exception(fehler.ToString, fehler)
    End Sub

    Private Sub schliesseDialoge(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal Then Continue For
            Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Meldungen.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Form1's default instance, shown, so that its Load has run. The settings of earlier tests are gone.
    ''' </summary>
    Function Programm(Optional ByVal frisch As Boolean = True) As Form1
        If frisch Then
            For Each datei As String In Directory.GetFiles(Form1.datenOrdner)
                File.Delete(datei)
            Next
        End If
        Dim f As Form1 = Global.WindowsApplication1.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Ends the running program and starts it again on the same thread, as a user would.
    ''' </summary>
    Function Neustart(ByVal alt As Form1) As Form1
        alt.Close()
        alt.Dispose()
        Return Programm(False)
    End Function

    ''' <summary>
    ''' Beenden; the server's thread reports its abort in a message box, which is waited for.
    ''' </summary>
    Sub ServerBeenden(ByVal f As Form1)
        Dim vorher As Integer = Meldungen.Count
        f.Button2.PerformClick()
        Assert.True(Warte(Function() Meldungen.Count > vorher, 5))
    End Sub

    Function Warte(ByVal bedingung As Func(Of Boolean), Optional ByVal sekunden As Integer = 15) As Boolean
        Dim bis As DateTime = Now.AddSeconds(sekunden)
        While Not bedingung() And Now < bis
            ' Boxes of other threads; the timer answers those that block this thread.
            schliesseDialoge(Nothing, Nothing)
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return bedingung()
    End Function

    ''' <summary>
    ''' Speaks SMTP with the program's server on 127.0.0.1:25, one command at a time, while this
    ''' thread keeps pumping messages; returns the greeting and each reply. The last command is QUIT.
    ''' A command that ends in a line break is a piece of a message: sent as it is, with no reply.
    ''' </summary>
    Function Smtp(ByVal ParamArray befehle() As String) As List(Of String)
        Dim antworten As New List(Of String)
        Dim gespraech = Tasks.Task.Run(Sub()
                                           Using client As New TcpClient("127.0.0.1", 25) With {.ReceiveTimeout = 20000}
                                               Dim strom = client.GetStream
                                               Dim leser As New StreamReader(strom)
                                               antworten.Add(leser.ReadLine)
                                               For Each befehl As String In befehle
                                                   Dim stueck As Boolean = befehl.EndsWith(vbLf)
                                                   Dim daten = Text.Encoding.ASCII.GetBytes(If(stueck, befehl, befehl & vbCrLf))
                                                   strom.Write(daten, 0, daten.Length)
                                                   If stueck Then Thread.Sleep(300) Else antworten.Add(leser.ReadLine)
                                               Next
                                               ' The server closes the connection only after its answer to QUIT has been
                                               ' sent and shown in its list box: a Beenden can't break into that.
                                               leser.ReadToEnd()
                                           End Using
                                       End Sub)
        Assert.True(Warte(Function() gespraech.IsCompleted), "SMTP-Gespräch hängt")
        gespraech.Wait()
        Return antworten
    End Function

    ''' <summary>
    ''' Whether something listens on 127.0.0.1 at this port.
    ''' </summary>
    Function Erreichbar(ByVal port As Integer) As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Function TempOrdner() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Path.GetRandomFileName)).FullName
    End Function
End Module

''' <summary>
''' The outgoing SMTP server's stand-in: Debian's aiosmtpd, which keeps every mail it gets in a Maildir.
''' </summary>
Public Class Postfach
    Implements IDisposable

    ' aiosmtpd makes the Maildir's folders only where the folder does not exist yet.
    Public ReadOnly Ordner As String = Path.Combine(TempOrdner(), "maildir")
    Public ReadOnly Port As Integer
    Private server As Process

    Public Sub New()
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", $"-m aiosmtpd -n -l 127.0.0.1:{Port} -c aiosmtpd.handlers.Mailbox {Ordner}") With {.UseShellExecute = False})
        Assert.True(Warte(Function() Erreichbar(Port)), "aiosmtpd startet nicht")
    End Sub

    Public Function Mails() As String()
        Return Directory.GetFiles(Path.Combine(Ordner, "new")).Select(Function(d) File.ReadAllText(d)).ToArray
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
    End Sub
End Class
