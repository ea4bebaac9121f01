Imports WindowsApplication1

''' <summary>
''' The Zeitplaner, and the rules by which class_berechneTime decides what is active now.
''' </summary>
Public Class ZeitplanTest

    ''' <summary>
    ''' Turns DayOfWeek (Sunday 0) into a Monday-first index: Sunday gives (0+6) Mod 7 = 6 and
    ''' Monday gives 0. This matches the cb_mo to cb_so order used below.
    ''' </summary>
    Private Shared ReadOnly heute As Integer = (Now.DayOfWeek + 6) Mod 7

    ''' <summary>
    ''' Gives an hour relative to now, wrapped into 0 to 23. At 23 o'clock Stunde(2) gives (23+2+24)
    ''' Mod 24 = 1, and at 0 o'clock Stunde(-1) gives 23. The +24 keeps the sum from going negative.
    ''' </summary>
    Private Shared Function Stunde(ByVal abstand As Integer) As String
        Return ((Now.Hour + abstand + 24) Mod 24).ToString
    End Function

    ' Speichern, then the colours of input, output 1 and output 2: G green, R red.
    Private Shared Function Farben(ByVal f As Form1) As String
        f.Button8.PerformClick()
        ' Any back colour other than SpringGreen counts as R.
        Return String.Concat({f.GroupBox1, f.GroupBox2, f.GroupBox3}.Select(Function(g) If(g.BackColor = Drawing.Color.SpringGreen, "G", "R")))
    End Function

    ''' <summary>
    ''' Sets up the baseline schedule. The input is always on. Output 1 runs today only, from one
    ''' hour before now to one hour after. Output 2 runs on every day but two to three hours ahead.
    ''' A fresh Zeitplan therefore shows "GGR".
    ''' </summary>
    Private Shared Function Zeitplan() As Form1
        Dim f = Programm()
        f.TabControl1.SelectedTab = f.TabPage2
        f.emailInput.Text = "ein@firma.example"
        f.wtInput_von.Text = "an"
        f.zeitInput_von.Text = "an"
        f.emailOutput1.Text = "aus1@firma.example"
        f.wtOutput1_von.Text = class_berechneTime.wochentage(heute)
        f.wtOutput1_bis.Text = class_berechneTime.wochentage(heute)
        f.zeitOutput1_von.Text = Stunde(-1)
        f.zeitOutput1_bis.Text = Stunde(1)
        f.emailOutput2.Text = "aus2@firma.example"
        f.wtOutput2_von.Text = "an"
        f.zeitOutput2_von.Text = Stunde(2)
        f.zeitOutput2_bis.Text = Stunde(3)
        Return f
    End Function

    <Fact>
    Public Sub Zeitplan_faerbtWasJetztAktivIst_undIstNachNeustartWieder()
        AlsProgramm(Sub()
                        Dim f = Zeitplan()
                        f.subjectOuput1.Text = "Betreff 1"
                        f.RadioButton2.Checked = True
                        f.anhOutput1_ueb.Checked = True
                        f.zeitOutput2_bis_min.Text = "45"
                        Assert.Equal("GGR", Farben(f))

                        ' After the restart the saved values must come back in the fields, along
                        ' with the checked options. RadioButton16 and RadioButton13 are expected
                        ' checked even though this test never sets them.
                        f = Neustart(f)
                        f.TabControl1.SelectedTab = f.TabPage2
                        Assert.Equal({"ein@firma.example", "an", "an", class_berechneTime.wochentage(heute), Stunde(1), "Betreff 1", Stunde(2), "45"},
                                     {f.emailInput.Text, f.wtInput_von.Text, f.zeitInput_von.Text, f.wtOutput1_bis.Text, f.zeitOutput1_bis.Text,
                                      f.subjectOuput1.Text, f.zeitOutput2_von.Text, f.zeitOutput2_bis_min.Text})
                        Assert.True(f.RadioButton2.Checked And f.anhOutput1_ueb.Checked And f.RadioButton16.Checked And f.RadioButton13.Checked)
                        Assert.Equal("GGR", Farben(f))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Zeitplan_ohneEingangsadresse_warntUndSchreibtNichts()
        AlsProgramm(Sub()
                        Dim f = Zeitplan()
                        f.emailInput.Text = ""
                        ' The save is refused: the first message asks for the input address and no
                        ' schedule file is written.
                        f.Button8.PerformClick()
                        Assert.Equal("Tragen Sie bitte die Eingangsemail ein.", Meldungen(0))
                        Assert.False(File.Exists(f.saveZeitplanDatei))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Wochentage_anOhneAusserTage_BereichUeberDasWochenende_aus()
        AlsProgramm(Sub()
                        Dim f = Zeitplan()
                        ' Index 0 of wtOutput1_von is the all-days setting. It shows Panel1 with
                        ' the exception boxes and puts "an" in wtOutput1_bis.
                        f.wtOutput1_von.SelectedIndex = 0
                        Assert.True(f.Panel1.Visible And f.wtOutput1_bis.Text = "an")
                        Dim ausser = {f.cb_mo, f.cb_di, f.cb_mi, f.cb_do, f.cb_fr, f.cb_sa, f.cb_so}
                        ' Excluding tomorrow leaves output 1 green; excluding today turns it red.
                        ausser((heute + 1) Mod 7).Checked = True
                        Assert.Equal("GGR", Farben(f))
                        ausser(heute).Checked = True
                        Assert.Equal("GRR", Farben(f))

                        ' Picking a single day hides the exception panel. A range from tomorrow to
                        ' today wraps through the rest of the week and so contains today. A range
                        ' from tomorrow to tomorrow leaves today out.
                        f.wtOutput1_von.SelectedIndex = 2 + (heute + 1) Mod 7
                        Assert.False(f.Panel1.Visible)
                        f.wtOutput1_bis.Text = class_berechneTime.wochentage(heute)
                        Assert.Equal("GGR", Farben(f))
                        f.wtOutput1_bis.Text = class_berechneTime.wochentage((heute + 1) Mod 7)
                        Assert.Equal("GRR", Farben(f))
                        ' With the input off all three turn red, so the outputs follow the input's
                        ' state.
                        f.wtInput_von.Text = "aus"
                        Assert.Equal("RRR", Farben(f))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Zeitraum_ueberMitternacht_aus_undAusgang2WennAusgang1NichtAktiv()
        AlsProgramm(Sub()
                        Dim f = Zeitplan()
                        ' Output 2 from one hour ahead to one hour back runs over midnight but
                        ' leaves out the current hour, so it stays red. From one hour back to two
                        ' hours back it covers now and turns green.
                        f.zeitOutput2_von.Text = Stunde(1)
                        f.zeitOutput2_bis.Text = Stunde(-1)
                        Assert.Equal("GGR", Farben(f))
                        f.zeitOutput2_von.Text = Stunde(-1)
                        f.zeitOutput2_bis.Text = Stunde(-2)
                        Assert.Equal("GGG", Farben(f))
                        f.zeitOutput2_von.Text = "aus"
                        Assert.Equal("GGR", Farben(f))

                        ' With RadioButton9 checked nothing changes while output 1 is active. Once
                        ' output 1's times are "aus", output 1 turns red and output 2 turns green,
                        ' even though output 2's own times are still "aus".
                        f.RadioButton9.Checked = True
                        Assert.Equal("GGR", Farben(f))
                        f.zeitOutput1_von.Text = "aus"
                        Assert.Equal("GRG", Farben(f))
                    End Sub)
    End Sub
End Class
