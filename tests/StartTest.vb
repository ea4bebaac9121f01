Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' The start, and the base settings of the start tab with the tray.
''' </summary>
Public Class StartTest

    <Fact>
    Public Sub Start_zeigtVierTabsMitGefuelltenListen()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        ' The tab captions are compared in order and exactly as they are spelled.
                        Assert.Equal({"Start/Willkommen", "Zeitplaner/Einstelungen", "SMTP-Einstellungen", "Hilfe/Info"},
                                     f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
                        ' Programm shows the form, so Load has filled these lists and set the
                        ' minute box to 00 before the counts and text are read.
                        Assert.Equal(9, f.wtOutput1_von.Items.Count)
                        Assert.Equal(26, f.zeitInput_bis.Items.Count)
                        Assert.Equal("00", f.zeitOutput2_von_min.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Grundeinstellungen_werdenVerschluesseltGespeichertUndNachNeustartGeladen_TrayZeigtUndBeendet()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        Dim ablage = TempOrdner(), protokoll = TempOrdner()
                        f.TextBox10.Text = "127.0.0.1"
                        f.TextBox4.Text = ablage
                        f.TextBox5.Text = protokoll
                        ' The encryption choice is part of the base settings and is expected to be
                        ' checked again after the restart.
                        f.email_crypt_ja.Checked = True
                        f.TextBox1.Text = "/srv/www/send/email_send.php"
                        f.TextBox2.Text = "/srv/www"
                        f.CheckBox2.Checked = True
                        f.Button7.PerformClick()
                        Assert.False(f.Visible)
                        ' The settings are saved encrypted, so the IP must not appear as plain
                        ' text in the saved file.
                        Assert.DoesNotContain("127.0.0.1", File.ReadAllText(f.saveGrundDatei))

                        ' This tray menu item shows the hidden form again.
                        f.remindanzeigenToolStripMenuItem.PerformClick()
                        Assert.True(f.Visible)

                        f = Neustart(f)
                        Assert.Equal({"127.0.0.1", ablage, protokoll, "/srv/www/send/email_send.php", "/srv/www"},
                                     {f.TextBox10.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox1.Text, f.TextBox2.Text})
                        Assert.True(f.email_crypt_ja.Checked)
                        ' CheckBox1 was never checked in this test, so after loading it must still
                        ' be off.
                        Assert.False(f.CheckBox1.Checked)
                        Assert.True(f.CheckBox2.Checked)

                        f.ProgrammBeendenToolStripMenuItem.PerformClick()
                        ' Closing can finish only while messages are pumped, so Warte polls until
                        ' no form is open any more.
                        Assert.True(Warte(Function() Application.OpenForms.Count = 0, 5))
                    End Sub)
    End Sub

    <Fact>
    Public Sub IP_nurMitDreiPunktenGespeichert_RootPfadMussImSendDateiPfadStehen()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        ' OnLeave is protected, so it is called by reflection to raise Leave on
                        ' TextBox10 as if focus had left the box. The test expects that to check
                        ' the IP and, when it passes, to save.
                        Dim verlassen As MethodInfo = GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance)
                        f.TextBox10.Text = "1.2.3"
                        verlassen.Invoke(f.TextBox10, {EventArgs.Empty})
                        ' 1.2.3 has only two dots, so it is refused with one message and no
                        ' settings file is written.
                        Assert.Equal({"Bitte das Format 192.168.X.X nutzen"}, Meldungen)
                        Assert.False(File.Exists(f.saveGrundDatei))

                        f.TextBox10.Text = "127.0.0.1"
                        f.TextBox1.Text = "/srv/www/send/email_send.php"
                        f.TextBox2.Text = "/srv/andere"
                        f.Button7.PerformClick()
                        ' The send-file path does not lie under the root path /srv/andere, so
                        ' Button7 refuses with a second message and still writes no file.
                        Assert.StartsWith("Bitte prüfen Sie folgende Pfadeingaben", Meldungen(1))
                        Assert.False(File.Exists(f.saveGrundDatei))

                        f.TextBox1.Text = ""
                        verlassen.Invoke(f.TextBox10, {EventArgs.Empty})
                        ' With TextBox1 empty, the path check gives no message: the count stays at
                        ' two and leaving the IP box now writes the settings file.
                        Assert.Equal(2, Meldungen.Count)
                        Assert.True(File.Exists(f.saveGrundDatei))
                    End Sub)
    End Sub

    <Fact>
    Public Sub OrdnerWahl_abgebrochen_laesstPfadStehen()
        AlsProgramm(Sub()
                        Dim f = Programm()
                        f.TextBox4.Text = "/srv/ablage"
                        ' The folder dialog shows as a modal form, so the timer closes it like a
                        ' message box and records one entry. Closing it counts as cancelling,
                        ' which must leave TextBox4 as it was.
                        f.Button5.PerformClick()
                        Assert.Single(Meldungen)
                        Assert.Equal("/srv/ablage", f.TextBox4.Text)
                    End Sub)
    End Sub
End Class
