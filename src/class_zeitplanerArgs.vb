''' <summary>
''' Keeps the schedule settings shown on Form1 in one file and puts them back into its controls.
''' saveWerte checks the input first with checkEingabe. It then joins every relevant control value
''' into one '|'-separated string in a fixed field order and hands it to class_save_read for the
''' file named by Form1.saveZeitplanDatei. loadWerte reads that string back, splits it and assigns
''' each element to its control by position. Because of this, the two methods must keep exactly the
''' same field order.
''' </summary>
Public Class class_zeitplanerArgs

    ''' <summary>
    ''' Returns False and shows a warning when the incoming address is empty, or when both outgoing
    ''' addresses are empty. Otherwise it returns True.
    ''' </summary>
    Private Function checkEingabe() As Boolean

        ' In VB And binds tighter than Or, so this reads as emailInput empty Or (both outputs
        ' empty). One filled output address is enough to pass.
        If Form1.emailInput.Text = "" Or Form1.emailOutput1.Text = "" And Form1.emailOutput2.Text = "" Then
            Using obj_meld As New class_message_dialog

                If (Form1.emailInput.Text = "") Then
                    obj_meld.achtung("Tragen Sie bitte die Eingangsemail ein.")
                    Return False
                ElseIf (Form1.emailOutput1.Text = "" And Form1.emailOutput2.Text = "") Then
                    obj_meld.achtung("Tragen Sie bitte eine Ausgangsemail ein.")
                    Return False
                End If

            End Using
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes nothing when validation fails. Field positions here are the indices loadWerte reads,
    ''' so a field inserted here shifts every later index there.
    ''' </summary>
    Public Sub saveWerte()
        If checkEingabe() = False Then Exit Sub

        Dim writePara As String = ""

        ' Values are joined without escaping, so the positions only hold while no text contains
        ' '|'.
        writePara = Form1.emailInput.Text + "|"

        writePara = writePara + Form1.wtInput_von.Text + "|"
        writePara = writePara + Form1.wtInput_bis.Text + "|"
        writePara = writePara + Form1.zeitInput_von.Text + "|"
        writePara = writePara + Form1.zeitInput_bis.Text + "|"
        writePara = writePara + Form1.emailOutput1.Text + "|"
        writePara = writePara + Form1.wtOutput1_von.Text + "|"
        writePara = writePara + Form1.wtOutput1_bis.Text + "|"
        writePara = writePara + Form1.zeitOutput1_von.Text + "|"
        writePara = writePara + Form1.zeitOutput1_bis.Text + "|"
        writePara = writePara + Form1.emailVonOuput1.Text + "|"
        writePara = writePara + Form1.subjectOuput1.Text + "|"
        writePara = writePara + Form1.bodyOuput1.Text + "|"

        ' Each ja/nein pair adds one token only when one of its buttons is checked. Index 13 in
        ' loadWerte expects exactly one token here.
        If Form1.anhOutput1_ueb.Checked Then
            writePara = writePara + "ja" + "|"
        End If
        If Form1.anhOutput1_ueb_no.Checked Then
            writePara = writePara + "nein" + "|"
        End If

        writePara = writePara + Form1.emailOutput2.Text + "|"
        writePara = writePara + Form1.wtOutput2_von.Text + "|"
        writePara = writePara + Form1.wtOutput2_bis.Text + "|"
        writePara = writePara + Form1.zeitOutput2_von.Text + "|"
        writePara = writePara + Form1.zeitOutput2_bis.Text + "|"
        writePara = writePara + Form1.emailVonOuput2.Text + "|"
        writePara = writePara + Form1.subjectOuput2.Text + "|"
        writePara = writePara + Form1.bodyOuput2.Text + "|"

        If Form1.RadioButton11.Checked Then
            writePara = writePara + "ja" + "|"
        End If
        If Form1.RadioButton10.Checked Then
            writePara = writePara + "nein" + "|"
        End If

        ' Concatenating a Boolean with & writes "True" or "False", which loadWerte converts back
        ' when it assigns to Checked.
        writePara = writePara & Form1.cb_mo.Checked & "|"
        writePara = writePara & Form1.cb_di.Checked & "|"
        writePara = writePara & Form1.cb_mi.Checked & "|"
        writePara = writePara & Form1.cb_do.Checked & "|"
        writePara = writePara & Form1.cb_fr.Checked & "|"
        writePara = writePara & Form1.cb_sa.Checked & "|"
        writePara = writePara & Form1.cb_so.Checked & "|"

        If Form1.RadioButton9.Checked Then
            writePara = writePara + "ja" + "|"
        End If
        If Form1.RadioButton16.Checked Then
            writePara = writePara + "nein" + "|"
        End If

        writePara = writePara & Form1.cb_mo2.Checked & "|"
        writePara = writePara & Form1.cb_di2.Checked & "|"
        writePara = writePara & Form1.cb_mi2.Checked & "|"
        writePara = writePara & Form1.cb_do2.Checked & "|"
        writePara = writePara & Form1.cb_fr2.Checked & "|"
        writePara = writePara & Form1.cb_sa2.Checked & "|"
        writePara = writePara & Form1.cb_so2.Checked & "|"

        ' Minute fields come last, as indices 38 to 43, so loadWerte can tell whether they are
        ' present by the array length.
        writePara = writePara + Form1.zeitInput_von_min.Text + "|"
        writePara = writePara + Form1.zeitInput_bis_min.Text + "|"
        writePara = writePara + Form1.zeitOutput1_von_min.Text + "|"
        writePara = writePara + Form1.zeitOutput1_bis_min.Text + "|"
        writePara = writePara + Form1.zeitOutput2_von_min.Text + "|"
        writePara = writePara + Form1.zeitOutput2_bis_min.Text + "|"


        ' The string ends with '|', so splitting it later yields one extra empty element after the
        ' last field.
        Using wr As New class_save_read
            wr.schreibeIniK_Crypt(Form1.saveZeitplanDatei, writePara)

        End Using


    End Sub

    ''' <summary>
    ''' Any exception, such as too few elements or a day field that is not a Boolean text, is caught
    ''' and reported with its stack trace. Controls assigned before the failure keep their new
    ''' values.
    ''' </summary>
    Public Sub loadWerte()

        Try

            Dim s As String = ""

            Using r As New class_save_read
                s = r.leseIniK_Crypt(Form1.saveZeitplanDatei)
            End Using
            ' An empty result leaves the form as it is.
            If s = "" Then Exit Sub

            ' A full save has 44 fields plus the trailing empty element, which gives 45 elements.
            Dim split() As String = s.Split("|"c)

            Form1.emailInput.Text = split(0)
            Form1.wtInput_von.Text = split(1)
            Form1.wtInput_bis.Text = split(2)
            Form1.zeitInput_von.Text = split(3)
            Form1.zeitInput_bis.Text = split(4)
            Form1.emailOutput1.Text = split(5)
            Form1.wtOutput1_von.Text = split(6)
            Form1.wtOutput1_bis.Text = split(7)
            Form1.zeitOutput1_von.Text = split(8)
            Form1.zeitOutput1_bis.Text = split(9)
            Form1.emailVonOuput1.Text = split(10)

            ' A non-empty sender, subject or body also checks the radio button paired with that
            ' field.
            If split(10) <> "" Then Form1.RadioButton12.Checked = True

            Form1.subjectOuput1.Text = split(11)

            If split(11) <> "" Then Form1.RadioButton2.Checked = True

            Form1.bodyOuput1.Text = split(12)

            If split(12) <> "" Then Form1.RadioButton3.Checked = True

            ' Any value other than "ja" checks the "nein" button, including an empty token.
            If split(13) = "ja" Then
                Form1.anhOutput1_ueb.Checked = True
            Else
                Form1.anhOutput1_ueb_no.Checked = True
            End If

            Form1.emailOutput2.Text = split(14)
            Form1.wtOutput2_von.Text = split(15)
            Form1.wtOutput2_bis.Text = split(16)

            Form1.zeitOutput2_von.Text = split(17)
            Form1.zeitOutput2_bis.Text = split(18)

            Form1.emailVonOuput2.Text = split(19)


            If split(19) <> "" Then Form1.RadioButton14.Checked = True

            Form1.subjectOuput2.Text = split(20)
            If split(20) <> "" Then Form1.RadioButton7.Checked = True

            Form1.bodyOuput2.Text = split(21)
            If split(21) <> "" Then Form1.RadioButton5.Checked = True

            If split(22) = "ja" Then
                Form1.RadioButton11.Checked = True
            Else
                Form1.RadioButton10.Checked = True
            End If

            ' Panel visibility follows the loaded text of the first weekday field rather than a
            ' stored flag.
            If Form1.wtOutput1_von.Text = "an" Then
                Form1.Panel1.Visible = True
            Else
                Form1.Panel1.Visible = False
            End If


            ' A string element is assigned to a Boolean property, so "True" or "False" is
            ' converted implicitly.
            Form1.cb_mo.Checked = split(23)
            Form1.cb_di.Checked = split(24)
            Form1.cb_mi.Checked = split(25)
            Form1.cb_do.Checked = split(26)
            Form1.cb_fr.Checked = split(27)
            Form1.cb_sa.Checked = split(28)
            Form1.cb_so.Checked = split(29)

            If split(30) = "ja" Then
                Form1.RadioButton9.Checked = True
            Else
                Form1.RadioButton16.Checked = True
            End If

            If Form1.wtOutput2_von.Text = "an" Then
                Form1.Panel2.Visible = True
            Else
                Form1.Panel2.Visible = False
            End If

            Form1.cb_mo2.Checked = split(31)
            Form1.cb_di2.Checked = split(32)
            Form1.cb_mi2.Checked = split(33)
            Form1.cb_do2.Checked = split(34)
            Form1.cb_fr2.Checked = split(35)
            Form1.cb_sa2.Checked = split(36)
            Form1.cb_so2.Checked = split(37)


            ' A string that ends after the second weekday block has 38 fields plus the trailing
            ' empty element, so 39 elements. In that case the minute boxes keep their current
            ' text.
            If split.Length = 39 Then
                Exit Sub
            Else
                Form1.zeitInput_von_min.Text = split(38)
                Form1.zeitInput_bis_min.Text = split(39)
                Form1.zeitOutput1_von_min.Text = split(40)
                Form1.zeitOutput1_bis_min.Text = split(41)
                Form1.zeitOutput2_von_min.Text = split(42)
                Form1.zeitOutput2_bis_min.Text = split(43)
            End If


        Catch ex As Exception
            ' The message shows only the stack trace, not ex.Message.
            MsgBox("fehler1 " + ex.StackTrace)
        End Try


    End Sub

End Class
