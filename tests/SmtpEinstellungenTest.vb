Imports WindowsApplication1

''' <summary>
''' The outgoing SMTP settings, saved, loaded and tried with TEST.
''' </summary>
Public Class SmtpEinstellungenTest

    ''' <summary>
    ''' Each test starts from a fresh program, with the SMTP tab selected and every outgoing field
    ''' filled. Server and port point at the given Postfach, so a sent mail ends up in its Maildir.
    ''' </summary>
    Private Shared Function Einstellungen(ByVal post As Postfach) As Form1
        Dim f = Programm()
        f.TabControl1.SelectedTab = f.TabPage3
        f.emailserver.Text = "127.0.0.1"
        f.emailport.Text = post.Port.ToString
        f.emailanmeldename.Text = "konto"
        f.emailkennwort.Text = "geheim"
        f.email_an.Text = "konto@firma.example"
        f.emailbetreff.Text = "Probe"
        f.emailinhalt.Text = "Hallo Probe"
        Return f
    End Function

    <Fact>
    Public Sub Einstellungen_nachNeustartWieder_TestSendetProbemail()
        AlsProgramm(Sub()
                        Using post As New Postfach
                            Dim f = Einstellungen(post)
                            ' Button4 saves the fields. After Neustart they must come back
                            ' unchanged, compared position by position in the two arrays.
                            f.Button4.PerformClick()
                            f = Neustart(f)
                            f.TabControl1.SelectedTab = f.TabPage3
                            Assert.Equal({"127.0.0.1", post.Port.ToString, "konto", "geheim", "konto@firma.example", "Probe", "Hallo Probe"},
                                         {f.emailserver.Text, f.emailport.Text, f.emailanmeldename.Text, f.emailkennwort.Text, f.email_an.Text, f.emailbetreff.Text, f.emailinhalt.Text})
                            ' TEST must show exactly this one message and deliver exactly one
                            ' mail, with email_an's address as both From and To and emailbetreff
                            ' as the subject.
                            f.Button3.PerformClick()
                            Assert.Equal({"Test-Nachricht wurde gesendet."}, Meldungen)
                            Dim probe = Assert.Single(post.Mails)
                            Assert.Contains("From: konto@firma.example", probe)
                            Assert.Contains("To: konto@firma.example", probe)
                            Assert.Contains("Subject: Probe", probe)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub Test_ohneBetreff_sendetNichts()
        AlsProgramm(Sub()
                        Using post As New Postfach
                            Dim f = Einstellungen(post)
                            ' With the subject emptied, TEST is expected to refuse with a single
                            ' message and send nothing to the Maildir.
                            f.emailbetreff.Text = ""
                            f.Button3.PerformClick()
                            Assert.StartsWith("Bitte laden Sie erst die Werte", Assert.Single(Meldungen))
                            Assert.Empty(post.Mails)
                        End Using
                    End Sub)
    End Sub
End Class
