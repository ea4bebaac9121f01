Imports WindowsApplication1

''' <summary>
''' Stored mails go on to the active outputs through the outgoing SMTP server's stand-in.
''' </summary>
Public Class WeiterleitungTest

    ''' <summary>
    ''' Fills the form for a running setup: TextBox10 and emailserver both get the loopback address,
    ''' mail is stored under ablage, the outgoing port is the one Postfach listens on, and the input
    ''' and output 1 are on for all days and times ("an"). ladeEmailInputInArray is called after
    ''' emailInput is set, so it loads the address just written.
    ''' </summary>
    Private Shared Function Eingerichtet(ByVal post As Postfach, ByVal ablage As String) As Form1
        Dim f = Programm()
        f.TextBox10.Text = "127.0.0.1"
        f.TextBox4.Text = ablage
        f.emailserver.Text = "127.0.0.1"
        f.emailport.Text = post.Port.ToString
        f.emailanmeldename.Text = "konto"
        f.emailkennwort.Text = "geheim"
        f.emailInput.Text = "ein@firma.example"
        f.ladeEmailInputInArray()
        f.wtInput_von.Text = "an"
        f.zeitInput_von.Text = "an"
        f.emailOutput1.Text = "aus1@firma.example"
        f.wtOutput1_von.Text = "an"
        f.zeitOutput1_von.Text = "an"
        Return f
    End Function

    ''' <summary>
    ''' Builds a two-part message from the given sender: a plain text part and a base64 attachment
    ''' named a.bin. The closing "." line ends the SMTP DATA section when Smtp sends it.
    ''' </summary>
    Private Shared Function Mail(ByVal von As String) As String
        Return "From: " & von & vbCrLf & "Subject: Hallo" & vbCrLf & "MIME-Version: 1.0" & vbCrLf &
               "Content-Type: multipart/mixed; boundary=""XYZ""" & vbCrLf & vbCrLf &
               "--XYZ" & vbCrLf & "Content-Type: text/plain" & vbCrLf & vbCrLf & "Der Text" & vbCrLf &
               "--XYZ" & vbCrLf & "Content-Type: application/octet-stream; name=""a.bin""" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf &
               "Content-Disposition: attachment; filename=""a.bin""" & vbCrLf & vbCrLf & "QW5oYW5nLUluaGFsdA==" & vbCrLf & "--XYZ--" & vbCrLf & "."
    End Function

    <Fact>
    Public Sub Mail_gehtMitDenWahlenJedesAusgangsWeiter_undWirdVerschluesseltAbgelegt()
        AlsProgramm(Sub()
                        Using post As New Postfach
                            Dim ablage = TempOrdner()
                            ' Mono's watcher (inotify) misses a file made at once in a new subfolder, so the recipient's is there.
                            Directory.CreateDirectory(Path.Combine(ablage, "postmaster"))
                            Dim vorlage = Path.Combine(TempOrdner(), "text.txt")
                            File.WriteAllText(vorlage, "Text aus Datei")
                            ' The assertions below check the setup made here. Output 1 passes the
                            ' mail on as it came, attachment included. Output 2 gets a new sender
                            ' and subject, takes its body from the text of the vorlage file and
                            ' drops the attachment. The stored copy is encrypted.
                            Dim f = Eingerichtet(post, ablage)
                            f.anhOutput1_ueb.Checked = True
                            f.emailOutput2.Text = "aus2@firma.example"
                            f.wtOutput2_von.Text = "an"
                            f.zeitOutput2_von.Text = "an"
                            f.emailVonOuput2.Text = "neu@firma.example"
                            f.RadioButton14.Checked = True
                            f.subjectOuput2.Text = "Neuer Betreff"
                            f.RadioButton7.Checked = True
                            f.bodyOuput2.Text = vorlage
                            f.RadioButton5.Checked = True
                            f.email_crypt_ja.Checked = True
                            f.Button1.PerformClick()

                            ' The recipient's local part, postmaster, names the folder the stored
                            ' copy lands in, which is why that folder is created beforehand.
                            Smtp("EHLO test", "MAIL FROM:<ein@firma.example>", "RCPT TO:<postmaster@irgendwo.example>", "DATA", Mail("Ein <ein@firma.example>"), "QUIT")
                            ' Warte's result is asserted, so the test fails if two mails don't
                            ' reach Postfach. They are then told apart by their To header, and
                            ' Single also fails if two mails match.
                            Assert.True(Warte(Function() post.Mails.Length = 2))
                            Dim aus1 = post.Mails.Single(Function(m) m.Contains("To: aus1@firma.example"))
                            Dim aus2 = post.Mails.Single(Function(m) m.Contains("To: aus2@firma.example"))
                            Assert.Contains("From: ein@firma.example", aus1)
                            Assert.Contains("Subject: Hallo", aus1)
                            ' The blank line before the body is matched as two LFs, so the
                            ' forwarded text must follow the headers directly.
                            Assert.Contains(vbLf & vbLf & "Der Text", aus1)
                            ' In the forwarded header the filename no longer has the quotes it had
                            ' in Mail.
                            Assert.Contains("filename=a.bin", aus1)
                            Assert.Contains("QW5oYW5nLUluaGFsdA==", aus1)
                            Assert.Contains("From: neu@firma.example", aus2)
                            Assert.Contains("Subject: Neuer Betreff", aus2)
                            Assert.Contains(vbLf & vbLf & "Text aus Datei", aus2)
                            Assert.DoesNotContain("a.bin", aus2)

                            ' Exactly one file must be stored. Its raw text must not show the
                            ' subject, while leseIniK_Crypt must give it back.
                            Dim abgelegt = Directory.GetFiles(Path.Combine(ablage, "postmaster")).Single
                            Assert.DoesNotContain("Hallo", File.ReadAllText(abgelegt))
                            Using lesen As New class_save_read
                                Assert.Contains("Subject: Hallo", lesen.leseIniK_Crypt(abgelegt))
                            End Using
                            ServerBeenden(f)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub AndererAbsenderOderInaktiverEingang_wirdNichtWeitergeleitet()
        AlsProgramm(Sub()
                        Using post As New Postfach
                            Dim ablage = TempOrdner()
                            Dim f = Eingerichtet(post, ablage)
                            ' 1.mail is from another sender while the input is active. 2.mail is
                            ' from the right sender after the input is switched to "aus". Neither
                            ' may be forwarded.
                            File.WriteAllText(Path.Combine(ablage, "1.mail"), Mail("anderer@firma.example"))
                            f.wtInput_von.Text = "aus"
                            File.WriteAllText(Path.Combine(ablage, "2.mail"), Mail("ein@firma.example"))
                            ' The condition is never true, so this call only gives the program
                            ' time to act on both files before checking that nothing was sent.
                            Warte(Function() False, 3)
                            Assert.Empty(post.Mails)

                            f.wtInput_von.Text = "an"
                            ' Written as the server writes it: from another thread, which holds the new file for a while.
                            Threading.Tasks.Task.Run(Sub()
                                                         Using datei = File.Create(Path.Combine(ablage, "3.mail"))
                                                             ' The file stays open and empty for 500 ms before
                                                             ' its data is written, so the mail must be read only
                                                             ' once the writer has finished with it.
                                                             Threading.Thread.Sleep(500)
                                                             Dim daten = Text.Encoding.ASCII.GetBytes(Mail("ein@firma.example"))
                                                             datei.Write(daten, 0, daten.Length)
                                                         End Using
                                                     End Sub)
                            ' Exactly one forwarded mail is expected, and only 3.mail may produce
                            ' it.
                            Assert.True(Warte(Function() post.Mails.Length = 1))
                        End Using
                    End Sub)
    End Sub
End Class
