Imports WindowsApplication1

''' <summary>
''' The SMTP server on 127.0.0.1:25.
''' </summary>
Public Class ServerTest

    <Fact>
    Public Sub Server_speichertMailsDerEingangsadresse_weistAndereAb_protokolliert_undEndet()
        ' Each test runs on the thread that AlsProgramm starts, so Form1, the server form and the
        ' message boxes all belong to this thread, and the Meldungen entries counted below are
        ' only this test's.
        AlsProgramm(Sub()
                        Dim f = Programm()
                        Dim ablage = TempOrdner(), protokoll = TempOrdner()
                        ' This first Button1 click comes before any server setting is filled. It
                        ' is expected to be refused with exactly one message, leave no live
                        ' smtp_server form behind, and keep Form1 shown.
                        f.Button1.PerformClick()
                        Assert.Single(Meldungen)
                        Assert.False(Application.OpenForms.OfType(Of smtp_server).Any(Function(s) Not s.IsDisposed))
                        Assert.True(f.Visible)
                        f.TextBox10.Text = "127.0.0.1"
                        f.TextBox4.Text = ablage
                        f.TextBox5.Text = protokoll
                        f.emailInput.Text = "ein@firma.example"
                        ' The input address must be loaded after emailInput is set. The second
                        ' session below expects a different sender to get 550 for its MAIL FROM.
                        f.ladeEmailInputInArray()
                        f.Button1.PerformClick()
                        f.CheckBox1.Checked = True

                        ' Smtp adds CRLF to the message piece because it does not end in a line
                        ' break. That completes the lone dot line and waits for its 250. With the
                        ' greeting, this makes seven replies: 220, 250 for EHLO, MAIL and RCPT,
                        ' 354 for DATA, 250 for the message, and 221 for QUIT.
                        Dim antworten = Smtp("EHLO test", "MAIL FROM:<ein@firma.example>", "RCPT TO:<postmaster@irgendwo.example>", "DATA",
                                             "Subject: Hallo" & vbCrLf & vbCrLf & "Text" & vbCrLf & ".", "QUIT")
                        Assert.Equal({"220", "250", "250", "250", "354", "250", "221"}, antworten.Select(Function(a) a.Substring(0, 3)))
                        ' The mail is stored as exactly one file in a folder named after the part
                        ' of the recipient address before the at sign, here postmaster.
                        Dim mail = Assert.Single(Directory.GetFiles(Path.Combine(ablage, "postmaster")))
                        Assert.Matches("^\d{17}\.mail$", Path.GetFileName(mail))
                        Assert.Contains("Subject: Hallo", File.ReadAllText(mail))
                        ' EndsWith looks only at the newest log line. That line must end with
                        ' start, the sender and the recipient, separated by semicolons and
                        ' followed by CRLF.
                        Assert.EndsWith(";start;ein@firma.example;postmaster@irgendwo.example" & vbCrLf, File.ReadAllText(Path.Combine(protokoll, "protokoll.txt")))

                        ' The replies are indexed as greeting 0, HELO 1, MAIL 2, RCPT 3 and QUIT
                        ' 4. The unknown sender is refused with 550, and the RCPT after it gets
                        ' 501.
                        antworten = Smtp("HELO test", "MAIL FROM:<anderer@firma.example>", "RCPT TO:<postmaster@irgendwo.example>", "QUIT")
                        Assert.StartsWith("550", antworten(2))
                        Assert.StartsWith("501", antworten(3))
                        Assert.StartsWith("221", antworten(4))
                        ' The search covers all subfolders and still finds only the first mail, so
                        ' the refused session stored nothing anywhere under ablage.
                        Assert.Single(Directory.GetFiles(ablage, "*", SearchOption.AllDirectories))

                        Dim server = Application.OpenForms.OfType(Of smtp_server).Single(Function(s) Not s.IsDisposed)
                        ' ListBox1 keeps the exchanged lines, and a reply sent to the client
                        ' appears there with the prefix C: in front of it.
                        Assert.Contains("C:250 Sender OK - send RCPT.", server.ListBox1.Items.Cast(Of String))
                        ServerBeenden(f)
                        ' Warte gives false when the condition never held within the ten seconds,
                        ' so this asserts that port 25 is closed after Beenden.
                        Assert.False(Warte(Function() Erreichbar(25), 10))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Sitzung_EhloOhneHost_DataOhneEmpfaenger_geteiltesEnde_Ablagefehler_abgebrocheneVerbindungen()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        Dim ablage = TempOrdner()
                        f.TextBox10.Text = "127.0.0.1"
                        f.TextBox4.Text = ablage
                        f.emailInput.Text = "ein@firma.example"
                        f.ladeEmailInputInArray()
                        f.Button1.PerformClick()
                        ' Single with this predicate fails unless exactly one undisposed server
                        ' form is open.
                        Dim server = Application.OpenForms.OfType(Of smtp_server).Single(Function(s) Not s.IsDisposed)

                        Dim antworten = Smtp("EHLO", "MAIL FROM:<ein@firma.example>", "DATA", "RCPT TO:<a@irgendwo.example>",
                                             "MAIL FROM:<ein@firma.example>", "DATA", "QUIT")
                        ' An EHLO with no host still gets 250, and DATA before any RCPT gets 503.
                        ' After a second MAIL FROM, DATA gets 503 again, so the test expects a new
                        ' MAIL to drop the recipient given before it.
                        Assert.Equal({"220", "250", "250", "503", "250", "250", "503", "221"}, antworten.Select(Function(a) a.Substring(0, 3)))
                        ' No DATA was accepted, so not even a recipient folder may appear.
                        Assert.Empty(Directory.GetFileSystemEntries(ablage))

                        ' The end of the message comes in a read of its own.
                        antworten = Smtp("HELO test", "MAIL FROM:<ein@firma.example>", "RCPT TO:<a@irgendwo.example>", "DATA",
                                         "Subject: geteilt" & vbCrLf & vbCrLf & "Text" & vbCrLf, ".", "QUIT")
                        ' A piece that ends in a line break gets no reply, so index 5 is the reply
                        ' to the lone dot, after the greeting, HELO, MAIL, RCPT and DATA.
                        Assert.Equal("250 OK.", antworten(5))
                        Assert.Contains("Subject: geteilt", File.ReadAllText(Directory.GetFiles(Path.Combine(ablage, "a")).Single))

                        ' The recipient's folder can't be made where a file has its name.
                        File.WriteAllText(Path.Combine(ablage, "b"), "")
                        antworten = Smtp("HELO test", "MAIL FROM:<ein@firma.example>", "RCPT TO:<b@irgendwo.example>", "DATA", "Text" & vbCrLf & ".", "QUIT")
                        ' Skipping five replies (greeting, HELO, MAIL, RCPT, DATA) leaves the
                        ' reply to the message end, 451 because it cannot be stored, and QUIT.
                        Assert.Equal({"451", "221"}, antworten.Skip(5).Select(Function(a) a.Substring(0, 3)))

                        ' One client leaves without QUIT; another resets its connection while the server, held by
                        ' its log that this thread serves, hasn't taken it yet.
                        Dim erster As New Net.Sockets.TcpClient("127.0.0.1", 25)
                        ' Lingering on with a zero timeout makes Close reset the connection
                        ' instead of ending it normally.
                        Dim zweiter As New Net.Sockets.TcpClient("127.0.0.1", 25) With {.LingerState = New Net.Sockets.LingerOption(True, 0)}
                        zweiter.Close()
                        Threading.Thread.Sleep(500)
                        erster.Close()
                        ' Index 1 is the reply after the greeting. The QUIT of a fresh session is
                        ' still answered 221 after both broken connections.
                        Assert.Equal("221", Smtp("QUIT")(1).Substring(0, 3))
                        ' DoesNotContain on a collection compares whole items, so this fails only
                        ' if a list line equals "ftpCmd " exactly.
                        Assert.DoesNotContain("ftpCmd ", server.ListBox1.Items.Cast(Of String))
                        ServerBeenden(f)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AutomatischerStart_startetGespeichertenServerEinmalUndVersteckt()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        f.TextBox10.Text = "127.0.0.1"
                        f.TextBox4.Text = TempOrdner()
                        f.CheckBox1.Checked = True
                        ' saveGrund stores the settings with CheckBox1 checked, and Neustart loads
                        ' them in the new Form1.
                        f.saveGrund()
                        f = Neustart(f)
                        Assert.True(f.Visible)
                        Assert.True(Warte(Function() Erreichbar(25), 10))
                        ' Visible is checked again after port 25 answers, so starting the saved
                        ' server must not hide the form.
                        Assert.True(f.Visible)
                        ServerBeenden(f)
                        Assert.False(Warte(Function() Erreichbar(25), 10))

                        f.CheckBox2.Checked = True
                        f.Button7.PerformClick()
                        ' With CheckBox2 checked, Button7 saves the settings and hides Form1 at
                        ' once.
                        Assert.False(f.Visible)
                        f = Neustart(f)
                        ' Both conditions are polled together, so they must hold at the same
                        ' moment: the saved server is up and the restarted form stays hidden.
                        Assert.True(Warte(Function() Erreichbar(25) And Not f.Visible, 10))
                        ' PerformClick raises Click only on a control that can be selected, and a
                        ' button on a hidden form cannot be. The form is therefore shown again
                        ' before ServerBeenden clicks Button2.
                        f.remindanzeigenToolStripMenuItem.PerformClick()
                        ServerBeenden(f)
                    End Sub)
    End Sub
End Class
