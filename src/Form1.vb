' The form edits and stores the settings of a mail relay: an IP address, several folders, one
' input and two output email addresses with their sender, subject and body choices, and a schedule
' built from "an"/"aus", weekday and hour combo boxes. Form1_Load fills the combo boxes, puts each
' radio-button pair in a panel of its own, then loads the saved settings, so the loaded values
' replace the defaults it set. The Leave handlers keep each radio pair in step with whether its
' text box is empty, and clicking an "empty" button clears the box. Two timers drive the rest:
' checkIP starts the smtp_server window once TextBox10 holds one of this machine's addresses, and
' timer_checkAktiv recolours the group boxes from a fresh class_berechneTime check. Records raised
' by the running server are appended to protokoll.txt.
Imports System.Reflection

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Input/Output Paare"
    ''' <summary>
    ''' Keyed by the trimmed input address, valued with the time it was first added; created in
    ''' Form1_Load before ladeEmailInputInArray first uses it.
    ''' </summary>
    Public arrayEmail As SortedList
    ''' <summary>
    ''' Created in Form1_Load; loadWerte runs at start and saveWerte runs on Button8, so schedule
    ''' edits are stored only from there.
    ''' </summary>
    Dim classZeitplanArgs As class_zeitplanerArgs
    ''' <summary>
    ''' Built in Form1_Load over RadioButton13 then RadioButton12, matching the indexes 0 and 1 that
    ''' their Click handlers pass to setChecked.
    ''' </summary>
    Dim radioBox_out1_emailvon As class_RadioBox
#End Region

    Private Sub TextBox10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.Leave
        If StrCount(TextBox10.Text, ".") <> 3 Then
            Using _message As New class_message_dialog()
                _message.achtung("Bitte das Format 192.168.X.X nutzen")
            End Using
        Else
            ' saveGrund writes every basic setting, not just this address.
            saveGrund()
        End If
    End Sub

    ''' <summary>
    ''' Counts case-insensitively through StringCount.
    ''' </summary>
    Public Function StrCount(ByVal Text As String, ByVal Find As String) As Integer

        Return StringCount(Text, Find, StringComparison.InvariantCultureIgnoreCase)

    End Function

    ''' <summary>
    ''' Each search starts one past the previous hit, so overlapping matches count: in "aaa", "aa"
    ''' is found at 0 and 1, giving 2. A Nothing or empty Find returns -1; Text must not be Nothing.
    ''' </summary>
    Public Function StringCount(ByVal Text As String, ByVal Find As String, ByVal CompareType As StringComparison) As Integer

        Dim CountCharacter As Integer
        Dim IndexOf As Integer

        If IsNothing(Find) OrElse Find.Length = 0 Then Return -1
        CountCharacter = 0
        IndexOf = -1

        Do
            IndexOf = Text.IndexOf(Find, IndexOf + 1, CompareType)
            If IndexOf >= 0 Then CountCharacter += 1
        Loop While IndexOf >= 0

        Return CountCharacter

    End Function

    Private Sub hinweisEmail()

        Using _message As New class_message_dialog
            _message.achtung(
                "Bitte tragen Sie eine gültige Email ein.")
        End Using
    End Sub

    ''' <summary>
    ''' GetFields without binding flags returns only public fields of the runtime type; the boxes
    ''' show their count, then each name, then all names joined with "|" with a trailing bar.
    ''' </summary>
    Public Sub GetFields(ByVal aObj As Object)
        ' Get the FieldInfo objects.
        Dim infoArray As FieldInfo() = aObj.GetType().GetFields
        Dim msg As String = ""
        MsgBox(infoArray.Length.ToString)
        For Each info As FieldInfo In infoArray
            MsgBox(info.Name)
            msg &= info.Name & "|"
        Next info
        MsgBox(msg)
    End Sub

    ''' <summary>
    ''' One checkOn result is passed to both evaluations, so both see the same state; clearing
    ''' ListBox1 drops the tick times that timer_checkAktiv logs.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        classZeitplanArgs.saveWerte()
        ListBox1.Items.Clear()
        Dim cO As Object = checkOn()
        auswertungCheck(cO)
        auswertungFarbe(cO)
    End Sub

    Private Sub buttonLadenOutput1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonLadenOutput1.Click

        Using _dialog As New class_FileDialog
            ' holePfad fills bodyOuput1; when a path arrives, RadioButton3 is selected, the same
            ' choice bodyOuput1_Leave makes for a filled box.
            _dialog.holePfad(bodyOuput1)
        End Using
        If bodyOuput1.Text <> "" Then
            RadioButton3.Checked = True
        End If
    End Sub

    Private Sub buttonLadenOutput2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonLadenOutput2.Click
        Using _dialog As New class_FileDialog
            ' Same as output 1: a chosen path selects RadioButton5.
            _dialog.holePfad(bodyOuput2)
        End Using
        If bodyOuput2.Text <> "" Then
            RadioButton5.Checked = True
        End If
    End Sub

    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        radioBox_out1_emailvon.setChecked(0)
    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        radioBox_out1_emailvon.setChecked(1)
    End Sub

    Private Sub emailVonOuput1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailVonOuput1.Leave
        ' A filled box selects RadioButton12, an empty one RadioButton13, the pair's first button.
        If emailVonOuput1.Text <> "" Then RadioButton12.Checked = True Else RadioButton13.Checked = True
    End Sub

    Private Sub subjectOuput1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles subjectOuput1.Leave
        If subjectOuput1.Text <> "" Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If
    End Sub

    Private Sub bodyOuput1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bodyOuput1.Leave
        If bodyOuput1.Text <> "" Then
            RadioButton3.Checked = True
        Else
            RadioButton4.Checked = True
        End If
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        ' Clearing the box keeps it in line with the "no body" choice; a later Leave on the empty
        ' box leaves RadioButton4 selected.
        bodyOuput1.Text = ""
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        bodyOuput2.Text = ""
    End Sub

    Private Sub subjectOuput2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles subjectOuput2.Leave
        If subjectOuput2.Text <> "" Then
            RadioButton7.Checked = True
        Else
            RadioButton8.Checked = True
        End If
    End Sub

    Private Sub emailVonOuput2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailVonOuput2.Leave
        If emailVonOuput2.Text <> "" Then
            RadioButton14.Checked = True
        Else
            RadioButton15.Checked = True
        End If
    End Sub

    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        emailVonOuput2.Text = ""
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        subjectOuput1.Text = ""
    End Sub

    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        subjectOuput2.Text = ""
    End Sub

    ''' <summary>
    ''' With late binding, ("14", "05") gives "14:05:00"; only "an" is returned unchanged.
    ''' </summary>
    Public Function formZeit(ByVal zeitI As Object, ByVal min As Object) As Object
        If zeitI <> "an" Then
            zeitI = zeitI & (":" & min & ":00")
        End If
        Return zeitI
    End Function

    ''' <summary>
    ''' A new calculator per call, with its three getAktuelleWoche steps in this order before
    ''' checkOn; the result is used by callers after the calculator is disposed.
    ''' </summary>
    Private Function checkOn() As Object
        Using berechnung As New class_berechneTime
            berechnung.getAktuelleWoche()
            berechnung.getAktuelleWoche1()
            berechnung.getAktuelleWoche2()
            Return berechnung.checkOn()
        End Using
    End Function

    Private Sub auswertungCheck(ByVal cOI As class_checkAktion)
    End Sub

    ''' <summary>
    ''' The flags are compared as the string "1". An inactive input turns all three boxes red and
    ''' returns; an output box turns green only when its flag is "1" and its address passes
    ''' ValidateEmail.
    ''' </summary>
    Private Sub auswertungFarbe(ByVal cO As Object)
        Using myEmail = New class_sendEmail
            If cO.emailInput <> "1" Then
                GroupBox1.BackColor = Color.Tomato
                GroupBox2.BackColor = Color.Tomato
                GroupBox3.BackColor = Color.Tomato
                Exit Sub
            End If

            GroupBox1.BackColor = Color.SpringGreen

            ' And evaluates every operand, so ValidateEmail runs even when the flag is not "1".
            If cO.emailInput = "1" And cO.emailOutput1 = "1" And myEmail.ValidateEmail(emailOutput1.Text) Then
                GroupBox2.BackColor = Color.SpringGreen
            Else
                GroupBox2.BackColor = Color.Tomato
            End If

            If cO.emailInput = "1" And cO.emailOutput2 = "1" And myEmail.ValidateEmail(emailOutput2.Text) Then
                GroupBox3.BackColor = Color.SpringGreen
            Else
                GroupBox3.BackColor = Color.Tomato
            End If
        End Using
    End Sub

    Private Sub emailInput_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailInput.Leave
        ' The duplicate test applies only when all three boxes are filled: with input "a@x",
        ' output 1 "a@x" and output 2 "b@x" the input box is cleared and refocused.
        If (emailInput.Text = emailOutput1.Text Or emailInput.Text = emailOutput2.Text Or emailOutput1.Text = emailOutput2.Text) And emailInput.Text <> "" And emailOutput1.Text <> "" And emailOutput2.Text <> "" Then
            Using _message_dialog = New class_message_dialog()
                _message_dialog.achtung("Es darf keine gleiche Email eingesetzt werden.")
            End Using

            emailInput.Text = ""
            emailInput.Focus()
        End If

        ' Validation still runs after a clear, on the emptied text; only text that passes reaches
        ' arrayEmail.
        Using _sendEmail As New class_sendEmail
            If Not (_sendEmail.ValidateEmail(emailInput.Text)) Then
                Using _message_dialog = New class_message_dialog()
                    _message_dialog.achtung("Prüfen Sie bitte die Eingangs-Email.")
                End Using
                Exit Sub
            End If
        End Using
        ladeEmailInputInArray()
    End Sub

    Public Sub ladeEmailInputInArray()
        ' Contains checks keys, so the first time stored for an address is kept; there is no
        ' emptiness check, so an empty box stores "" as a key.
        If arrayEmail.Contains(emailInput.Text.Trim) = False Then
            arrayEmail.Add(emailInput.Text.Trim, Now)
        End If
    End Sub

    Private Sub emailOutput1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailOutput1.Leave
        ' Same duplicate rule as emailInput_Leave, clearing this box instead.
        If (emailInput.Text = emailOutput1.Text Or emailInput.Text = emailOutput2.Text Or emailOutput1.Text = emailOutput2.Text) And emailInput.Text <> "" And emailOutput1.Text <> "" And emailOutput2.Text <> "" Then
            Using _message_dialog = New class_message_dialog()
                _message_dialog.achtung("Es darf keine gleiche Email eingesetzt werden.")
            End Using
            emailOutput1.Text = ""
            emailOutput1.Focus()
        End If

        ' A failed check only warns; nothing is stored for the output addresses here.
        Using _sendEmail As New class_sendEmail
            If Not (_sendEmail.ValidateEmail(emailOutput1.Text)) Then
                Using _message_dialog = New class_message_dialog()
                    _message_dialog.achtung("Prüfen Sie bitte die Ausgangs-Email 1.")
                End Using
                Exit Sub
            End If
        End Using
    End Sub

    Private Sub emailOutput2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailOutput2.Leave
        ' Same duplicate rule, clearing output 2.
        If (emailInput.Text = emailOutput1.Text Or emailInput.Text = emailOutput2.Text Or emailOutput1.Text = emailOutput2.Text) And emailInput.Text <> "" And emailOutput1.Text <> "" And emailOutput2.Text <> "" Then
            Using _message_dialog = New class_message_dialog()
                _message_dialog.achtung("Es darf keine gleiche Email eingesetzt werden.")
            End Using
            emailOutput2.Text = ""
            emailOutput2.Focus()
        End If

        Using _sendEmail As New class_sendEmail
            If Not (_sendEmail.ValidateEmail(emailOutput2.Text)) Then
                Using _message_dialog = New class_message_dialog()
                    _message_dialog.achtung("Prüfen Sie bitte die Ausgangs-Email 2.")
                End Using
                Exit Sub
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Fires for new *.mail files in TextBox4's folder and its subfolders, as TextBox4_TextChanged
    ''' sets up; the calculator is built with the full path and disposed at once, so all its work
    ''' lies in construction and disposal.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        Using berechnung As New class_berechneTime(e.FullPath)
        End Using
    End Sub

    'Speichern und Verstecken
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Hiding follows even when saveGrund returned early because the paths did not match.
        saveGrund()
        If CheckBox2.Checked = False Then Exit Sub
        NotifyIcon1.Visible = True
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Decodes Base64; text that is not valid Base64 throws a FormatException, and str is not
    ''' changed despite ByRef.
    ''' </summary>
    Public Function StringToByteArray(ByRef str As String) As Byte()
        Return Convert.FromBase64String(str)
    End Function

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Runs the same calculation the watcher triggers, for one fixed file name under the
        ' postmaster folder of TextBox4.
        Using berechnung As New class_berechneTime(TextBox4.Text.Trim & "\postmaster\20130122190813747.mail")
        End Using
    End Sub

    ''' <summary>
    ''' Only "an" and "aus" are mirrored; a weekday or hour stays on its own box. Setting the
    ''' partner raises the partner's handler, which mirrors the value back; it is already selected
    ''' there, so the chain ends.
    ''' </summary>
    Private Sub setzeANAUS(ByVal boxI As ComboBox, ByVal partnerI As ComboBox)
        If boxI.SelectedItem = "aus" Then
            partnerI.SelectedItem = "aus"
        End If
        If boxI.SelectedItem = "an" Then
            partnerI.SelectedItem = "an"
        End If
    End Sub

#Region "Zeitaplaner"
    ''' <summary>
    ''' Each von/bis pair is wired both ways, so choosing "an" or "aus" in either box sets both.
    ''' </summary>
    Private Sub wtInput_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtInput_von.TextChanged, wtInput_von.SelectedIndexChanged
        setzeANAUS(wtInput_von, wtInput_bis)
    End Sub

    Private Sub wtInput_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtInput_bis.TextChanged, wtInput_bis.SelectedIndexChanged
        setzeANAUS(wtInput_bis, wtInput_von)
    End Sub

    Private Sub zeitInput_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitInput_von.TextChanged, zeitInput_von.SelectedIndexChanged
        setzeANAUS(zeitInput_von, zeitInput_bis)
    End Sub

    Private Sub zeitInput_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitInput_bis.TextChanged, zeitInput_bis.SelectedIndexChanged
        setzeANAUS(zeitInput_bis, zeitInput_von)
    End Sub

    Private Sub wtOutput1_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtOutput1_von.TextChanged, wtOutput1_von.SelectedIndexChanged
        setzeANAUS(wtOutput1_von, wtOutput1_bis)
        ' Each choice of "an" shows the weekday panel and clears every tick in it; any other value
        ' hides the panel and keeps the ticks.
        If wtOutput1_von.SelectedItem = "an" Then
            Panel1.Visible = True
            cb_mo.Checked = False
            cb_di.Checked = False
            cb_mi.Checked = False
            cb_do.Checked = False
            cb_fr.Checked = False
            cb_sa.Checked = False
            cb_so.Checked = False
        Else
            Panel1.Visible = False
        End If
    End Sub

    Private Sub wtOutput1_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtOutput1_bis.TextChanged, wtOutput1_bis.SelectedIndexChanged
        setzeANAUS(wtOutput1_bis, wtOutput1_von)
    End Sub

    Private Sub zeitOutput1_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitOutput1_von.TextChanged, zeitOutput1_von.SelectedIndexChanged
        setzeANAUS(zeitOutput1_von, zeitOutput1_bis)
    End Sub

    Private Sub zeitOutput1_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitOutput1_bis.TextChanged, zeitOutput1_bis.SelectedIndexChanged
        setzeANAUS(zeitOutput1_bis, zeitOutput1_von)
    End Sub

    Private Sub wtOutput2_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtOutput2_von.TextChanged, wtOutput2_von.SelectedIndexChanged
        setzeANAUS(wtOutput2_von, wtOutput2_bis)
        ' Output 2 counterpart with Panel2 and the second set of weekday boxes.
        If wtOutput2_von.SelectedItem = "an" Then
            Panel2.Visible = True
            cb_mo2.Checked = False
            cb_di2.Checked = False
            cb_mi2.Checked = False
            cb_do2.Checked = False
            cb_fr2.Checked = False
            cb_sa2.Checked = False
            cb_so2.Checked = False
        Else
            Panel2.Visible = False
        End If
    End Sub

    Private Sub wtOutput2_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wtOutput2_bis.TextChanged, wtOutput2_bis.SelectedIndexChanged
        setzeANAUS(wtOutput2_bis, wtOutput2_von)
    End Sub

    Private Sub zeitOutput2_von_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitOutput2_von.TextChanged, zeitOutput2_von.SelectedIndexChanged
        setzeANAUS(zeitOutput2_von, zeitOutput2_bis)
    End Sub

    Private Sub zeitOutput2_bis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeitOutput2_bis.TextChanged, zeitOutput2_bis.SelectedIndexChanged
        setzeANAUS(zeitOutput2_bis, zeitOutput2_von)
    End Sub


#End Region


    ''' <summary>
    ''' Each tick recolours from a new check and logs its time, which Button8 clears.
    ''' </summary>
    Private Sub timer_checkAktiv_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_checkAktiv.Tick
        auswertungFarbe(checkOn())
        ListBox1.Items.Add(Now.ToString)
    End Sub

    ''' <summary>
    ''' Enthält den Pfad ET
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Using _Dialog = New class_FileDialog()
            _Dialog.holePfad(TextBox1)
        End Using
    End Sub

    ''' <summary>
    ''' Enthält den Pfad Root
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Using _Dialog = New class_FolderDialog()
            _Dialog.holePfad(TextBox2)
        End Using
    End Sub

    ''' <summary>
    ''' Either path empty gives False without a message. ET must contain Root anywhere, not only at
    ''' its start: ET "C:\srv\bin\send.exe" with Root "C:\srv" passes, Root "D:\srv" shows the
    ''' warning and fails.
    ''' </summary>
    Private Function checkRootPfad() As Boolean
        Dim ET As String
        Dim Root As String
        ET = TextBox1.Text.Trim
        Root = TextBox2.Text.Trim
        If ET = "" Or Root = "" Then Return False
        If ET.IndexOf(Root) = -1 Then
            Using _dialog As New class_message_dialog()
                _dialog.achtung("Bitte prüfen Sie folgende Pfadeingaben," & vbNewLine & "Pfad des Email_sendDatei und Pfad Root.")
            End Using
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        ' Only ticking the box shows the notice; the hiding itself happens later in Button7_Click
        ' and checkIP_Tick.
        If CheckBox2.Checked = False Then Exit Sub
        Dim result As Integer
        Using _dialog As New class_message_dialog
            result = _dialog.info("Sie können jederzeit, das Programm " & vbNewLine & _
                             "mit der rechten Mousetaste in der rechten Taskleiste wieder öffnen." & vbNewLine & vbNewLine & _
                             vbTab & "Wollen Sie das Programm jetzt verstecken?" & vbNewLine & vbNewLine & _
                            vbTab & "Die Funktion wird nach dem 'speichern'" & vbNewLine & _
                             vbTab & " oder nach den 'autom. Neustart aktiv.'")
        End Using
    End Sub

    ''' <summary>
    ''' The settings files lie in the user's application data folder.
    ''' </summary>
    Public Shared ReadOnly datenOrdner As String = IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "email2email")).FullName
    ''' <summary>
    ''' grund.ini is read by ladeGrund and written by saveGrund, email.ini is written by
    ''' Button4_Click; the folder was created when the type initialised.
    ''' </summary>
    Public saveGrundDatei As String = IO.Path.Combine(datenOrdner, "grund.ini")
    Public saveEmailDatei As String = IO.Path.Combine(datenOrdner, "email.ini")
    Public saveZeitplanDatei As String = IO.Path.Combine(datenOrdner, "zeitplan.ini")
    ''' <summary>
    ''' Nothing until the first start; a closed form counts as stopped through IsDisposed, and
    ''' WithEvents lets anzCounterForm reach the protocol handler.
    ''' </summary>
    Private WithEvents smtpServer As smtp_server

    ''' <summary>
    ''' Order matters: objects and combo items exist before the loaders run, so loaded values can be
    ''' selected and loaded texts fire their handlers, for example TextBox4_TextChanged retargets
    ''' the watcher.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        arrayEmail = New SortedList
        classZeitplanArgs = New class_zeitplanerArgs
        radioBox_out1_emailvon = New class_RadioBox(RadioButton13, RadioButton12)
        ' Weekday boxes offer "an", "aus", then the weekdays of class_berechneTime; hour boxes
        ' offer "an", "aus" and 0 to 23.
        For Each box As ComboBox In {wtInput_von, wtInput_bis, wtOutput1_von, wtOutput1_bis, wtOutput2_von, wtOutput2_bis}
            box.Items.AddRange({"an", "aus"})
            box.Items.AddRange(class_berechneTime.wochentage)
        Next
        For Each box As ComboBox In {zeitInput_von, zeitInput_bis, zeitOutput1_von, zeitOutput1_bis, zeitOutput2_von, zeitOutput2_bis}
            box.Items.AddRange({"an", "aus"})
            For i As Integer = 0 To 23
                box.Items.Add(i.ToString)
            Next
        Next
        For Each box As ComboBox In {zeitInput_von_min, zeitInput_bis_min, zeitOutput1_von_min, zeitOutput1_bis_min, zeitOutput2_von_min, zeitOutput2_bis_min}
            For i As Integer = 0 To 59
                box.Items.Add(i.ToString("00"))
            Next
            ' Index 0 is "00", so every minute box starts on the full hour.
            box.SelectedIndex = 0
        Next

        ' In the pairs that Leave handlers drive, the first button is the "empty" choice, which
        ' eigeneGruppe checks until loading replaces it.
        For Each paar As RadioButton() In {({RadioButton13, RadioButton12}), ({RadioButton1, RadioButton2}), ({RadioButton4, RadioButton3}), ({anhOutput1_ueb_no, anhOutput1_ueb}),
                                           ({RadioButton15, RadioButton14}), ({RadioButton8, RadioButton7}), ({RadioButton6, RadioButton5}), ({RadioButton10, RadioButton11}), ({RadioButton16, RadioButton9})}
            eigeneGruppe(paar)
        Next

        ladeGrund()
        classZeitplanArgs.loadWerte()
        ' Registers whatever emailInput holds after loading, which may be empty.
        ladeEmailInputInArray()
        Using email As New class_sendEmail
            email.ladeEmail()
        End Using
        ' The tray icon only shows once the form hides; its menu reopens or ends the program.
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.ContextMenuStrip = ContextMenuStrip1
    End Sub

    ''' <summary>
    ''' The radio buttons of a schedule group all lie in its group box, where checking one clears
    ''' all the others: each pair gets a panel of its own, with its first button checked, as
    ''' loadWerte chooses for an empty field.
    ''' </summary>
    Private Sub eigeneGruppe(ByVal paar() As RadioButton)
        ' The panel covers both buttons and goes into the first button's parent; each button is
        ' shifted by the panel's origin to stay in place: with the panel at (20,40), a button at
        ' (25,45) moves to (5,5).
        Dim feld As New Panel With {.Bounds = Rectangle.Union(paar(0).Bounds, paar(1).Bounds)}
        paar(0).Parent.Controls.Add(feld)
        For Each knopf As RadioButton In paar
            knopf.Location -= New Size(feld.Location)
            feld.Controls.Add(knopf)
        Next
        paar(0).Checked = True
    End Sub

    Public Sub saveGrund()
        ' And binds tighter than AndAlso, so checkRootPfad runs only when both paths are filled; a
        ' mismatch skips saving, while an empty path saves anyway.
        If TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" AndAlso Not checkRootPfad() Then Exit Sub
        Using wr As New class_save_read
            ' Eight fields in the order ladeGrund reads them; the check boxes are written as
            ' "True"/"False". A "|" inside any text splits it and shifts every later field.
            wr.schreibeIniK_Crypt(saveGrundDatei, String.Join("|", {TextBox10.Text, TextBox4.Text, TextBox5.Text, If(email_crypt_ja.Checked, "ja", "nein"),
                                                                   TextBox1.Text, TextBox2.Text, CheckBox1.Checked, CheckBox2.Checked}))
        End Using
    End Sub

    Private Sub ladeGrund()
        Dim werte() As String
        Using r As New class_save_read
            ' Fewer than eight parts leaves every control as it was.
            werte = r.leseIniK_Crypt(saveGrundDatei).Split("|"c)
        End Using
        If werte.Length < 8 Then Exit Sub
        TextBox10.Text = werte(0)
        TextBox4.Text = werte(1)
        TextBox5.Text = werte(2)
        ' Any value but "ja" selects the "nein" button.
        email_crypt_ja.Checked = werte(3) = "ja"
        email_crypt_nein.Checked = werte(3) <> "ja"
        TextBox1.Text = werte(4)
        TextBox2.Text = werte(5)
        ' The stored "True"/"False" strings convert implicitly to Boolean; any other text throws
        ' an InvalidCastException.
        CheckBox1.Checked = werte(6)
        CheckBox2.Checked = werte(7)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Using _Dialog = New class_FolderDialog()
            _Dialog.holePfad(TextBox4)
        End Using
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Using _Dialog = New class_FolderDialog()
            _Dialog.holePfad(TextBox5)
        End Using
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' The watcher is retargeted only to an existing folder, so a partly typed path keeps the
        ' previous one.
        If Not IO.Directory.Exists(TextBox4.Text.Trim) Then Exit Sub
        FileSystemWatcher1.Path = TextBox4.Text.Trim
        FileSystemWatcher1.Filter = "*.mail"
        FileSystemWatcher1.IncludeSubdirectories = True
    End Sub

    Private Sub remindanzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remindanzeigenToolStripMenuItem.Click
        Me.Visible = True
    End Sub

    Private Sub ProgrammBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem.Click
        ' Hiding the icon first keeps it from lingering in the tray after exit.
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub

    Private Function serverLaeuft() As Boolean
        ' A server counts as running only while its form exists and is not disposed.
        Return smtpServer IsNot Nothing AndAlso Not smtpServer.IsDisposed
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If serverLaeuft() Then Exit Sub
        ' Stopping checkIP ends the automatic start; a later Button2 stop does not restart it.
        checkIP.Stop()
        smtpServer = New smtp_server
        smtpServer.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing a shown form disposes it, so serverLaeuft turns False and Button1 builds a new
        ' server.
        If serverLaeuft() Then smtpServer.Close()
    End Sub

    ''' <summary>
    ''' With "autom. Start", starts the server when TextBox10's address is one of this machine's, and with
    ''' "Programm verstecken" hides the window to the tray after that. Any start of the server, by hand or
    ''' from here, ends this wait for the rest of the program start (Button1_Click stops the timer).
    ''' </summary>
    Private Sub checkIP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkIP.Tick
        ' Nothing happens without "autom. Start" or while a server runs.
        If Not CheckBox1.Checked OrElse serverLaeuft() Then Exit Sub
        If Not NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.SelectMany(Function(n) n.GetIPProperties.UnicastAddresses).Any(Function(a) a.Address.ToString = TextBox10.Text.Trim) Then Exit Sub
        Button1_Click(Button1, EventArgs.Empty)
        If CheckBox2.Checked = False Then Exit Sub
        NotifyIcon1.Visible = True
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Appends each record that the server raises as one line to the protocol file.
    ''' </summary>
    Private Sub smtpServer_anzCounterForm(ByVal e As class_statistikSMTP) Handles smtpServer.anzCounterForm
        ' With no protocol folder nothing is logged; SyncLock serialises appends from several
        ' raises.
        If TextBox5.Text.Trim = "" Then Exit Sub
        SyncLock Me
            ' One line per record: time;aktion;emailVon;emailAn, with the time in the current
            ' culture's format.
            IO.File.AppendAllText(IO.Path.Combine(TextBox5.Text.Trim, "protokoll.txt"), String.Join(";", {Now, e.aktion, e.emailVon, e.emailAn}) & vbCrLf)
        End SyncLock
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Using wr As New class_save_read
            ' Seven pipe-joined fields in a fixed order; as in saveGrund, a "|" inside a field
            ' shifts the rest.
            wr.schreibeIniK_Crypt(saveEmailDatei, String.Join("|", {emailserver.Text, emailport.Text, emailanmeldename.Text, emailkennwort.Text, email_an.Text, emailbetreff.Text, emailinhalt.Text}))
        End Using
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Using email As New class_sendEmail
            ' email_an.Text goes to both of the first two parameters, then the message is sent
            ' with True.
            email.schreibe_eMail_wert(email_an.Text, email_an.Text, emailbetreff.Text, emailinhalt.Text)
            email.email_senden(True)
        End Using
    End Sub

#Region "Designer Generated Code: Form1"
#End Region

End Class
