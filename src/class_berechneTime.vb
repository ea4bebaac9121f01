Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Works out from the Zeitplaner which addresses are active now, and forwards a stored mail by it.
''' </summary>
Public Class class_berechneTime
    Implements IDisposable

    Public Shared ReadOnly wochentage() As String = {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag"}

    ' Today as an index into wochentage, Monday first.
    Private heute As Integer = (Now.DayOfWeek + 6) Mod 7
    Private wocheInput, wocheOutput1, wocheOutput2 As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reads the mail stored at pfad and, when it comes from the input address while the input is
    ''' active, sends it on to each active output with that output's choices.
    ''' </summary>
    Public Sub New(ByVal pfad As String)
        Dim mail As String = leseMail(pfad)
        If Form1.email_crypt_ja.Checked Then
            Using schreib As New class_save_read
                schreib.schreibeIniK_Crypt(pfad, mail)
            End Using
        End If

        ' The server stores the <CRLF>.<CRLF> terminator with the message.
        If mail.EndsWith(vbCrLf & "." & vbCrLf) Then mail = mail.Substring(0, mail.Length - 3)
        Dim kopf As String = ""
        Dim rumpf As String = teile(mail, kopf)
        Dim von As String = kopfWert(kopf, "From")
        Dim m As Match = Regex.Match(von, "<([^>]*)>")
        If m.Success Then von = m.Groups(1).Value.Trim
        Dim betreff As String = kopfWert(kopf, "Subject")
        Dim inhalt As String = dekodiere(rumpf, kopf)
        Dim anhang As New SortedList

        Dim grenze As String = Regex.Match(kopf, "boundary=""?([^"";\r\n]+)", RegexOptions.IgnoreCase).Groups(1).Value
        If grenze <> "" Then
            inhalt = ""
            For Each teil As String In rumpf.Split(New String() {"--" & grenze}, StringSplitOptions.None)
                Dim teilKopf As String = ""
                Dim teilRumpf As String = teile(teil.TrimStart(ControlChars.Cr, ControlChars.Lf), teilKopf)
                Dim name As String = Regex.Match(teilKopf, "name=""?([^"";\r\n]+)", RegexOptions.IgnoreCase).Groups(1).Value
                Dim art As String = kopfWert(teilKopf, "Content-Type").Split(";"c)(0).Trim
                If name <> "" And kopfWert(teilKopf, "Content-Transfer-Encoding").ToLower = "base64" Then
                    anhang(name) = New class_anhang With {._inhalt = teilRumpf.Trim, ._name = name, ._mime = art}
                ElseIf art.ToLower = "text/plain" And inhalt = "" Then
                    inhalt = dekodiere(teilRumpf, teilKopf)
                End If
            Next
        End If

        If Not String.Equals(von, Form1.emailInput.Text.Trim, StringComparison.OrdinalIgnoreCase) Then Exit Sub
        getAktuelleWoche()
        getAktuelleWoche1()
        getAktuelleWoche2()
        Dim cO As class_checkAktion = checkOn()
        If cO.emailInput <> "1" Then Exit Sub

        If cO.emailOutput1 = "1" Then
            sende(Form1.emailOutput1.Text, If(Form1.RadioButton12.Checked, Form1.emailVonOuput1.Text, von),
                  If(Form1.RadioButton2.Checked, Form1.subjectOuput1.Text, betreff),
                  If(Form1.RadioButton3.Checked, vorlage(Form1.bodyOuput1), inhalt),
                  If(Form1.anhOutput1_ueb.Checked, anhang, New SortedList))
        End If
        If cO.emailOutput2 = "1" Then
            sende(Form1.emailOutput2.Text, If(Form1.RadioButton14.Checked, Form1.emailVonOuput2.Text, von),
                  If(Form1.RadioButton7.Checked, Form1.subjectOuput2.Text, betreff),
                  If(Form1.RadioButton5.Checked, vorlage(Form1.bodyOuput2), inhalt),
                  If(Form1.RadioButton11.Checked, anhang, New SortedList))
        End If
    End Sub

    Private Sub sende(ByVal an As String, ByVal von As String, ByVal betreff As String, ByVal inhalt As String, ByVal anhang As SortedList)
        Using senden As New class_sendEmail
            senden.schreibe_eMail_wert(von, an, betreff, inhalt, anhang)
            senden.email_senden(False)
        End Using
    End Sub

    ''' <summary>
    ''' The watcher reports a mail when the server creates its file. Until the server has written and
    ''' closed it, the file can't be opened (File.Create shares it with nobody), so reading waits for that.
    ''' </summary>
    Private Shared Function leseMail(ByVal pfad As String) As String
        Dim bis As DateTime = Now.AddSeconds(10)
        Do
            Try
                Return File.ReadAllText(pfad)
            Catch ex As IOException When Now < bis AndAlso File.Exists(pfad)
                Threading.Thread.Sleep(50)
            End Try
        Loop
    End Function

    ''' <summary>
    ''' The body field holds the text itself, or the path of a file that "laden" put there.
    ''' </summary>
    Private Shared Function vorlage(ByVal feld As TextBox) As String
        If File.Exists(feld.Text.Trim) Then Return File.ReadAllText(feld.Text.Trim)
        Return feld.Text
    End Function

    ''' <summary>
    ''' Splits a message or a MIME part at its first empty line into the unfolded header and the body.
    ''' </summary>
    Private Shared Function teile(ByVal text As String, ByRef kopf As String) As String
        Dim ende As Integer = text.IndexOf(vbCrLf & vbCrLf)
        If ende < 0 Then ende = text.Length : text &= vbCrLf & vbCrLf
        kopf = Regex.Replace(text.Substring(0, ende), "\r\n[ \t]+", " ")
        Return text.Substring(ende + 4)
    End Function

    Private Shared Function kopfWert(ByVal kopf As String, ByVal name As String) As String
        Return Regex.Match(kopf, "^" & name & ":(.*)$", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value.Trim
    End Function

    Private Shared Function dekodiere(ByVal rumpf As String, ByVal kopf As String) As String
        If kopfWert(kopf, "Content-Transfer-Encoding").ToLower <> "base64" Then Return rumpf
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(rumpf))
    End Function

    Public Function getAktuelleWoche() As Boolean
        wocheInput = imWochenbereich(Form1.wtInput_von, Form1.wtInput_bis)
        Return wocheInput
    End Function

    Public Function getAktuelleWoche1() As Boolean
        wocheOutput1 = imWochenbereich(Form1.wtOutput1_von, Form1.wtOutput1_bis, Form1.cb_mo, Form1.cb_di, Form1.cb_mi, Form1.cb_do, Form1.cb_fr, Form1.cb_sa, Form1.cb_so)
        Return wocheOutput1
    End Function

    Public Function getAktuelleWoche2() As Boolean
        wocheOutput2 = imWochenbereich(Form1.wtOutput2_von, Form1.wtOutput2_bis, Form1.cb_mo2, Form1.cb_di2, Form1.cb_mi2, Form1.cb_do2, Form1.cb_fr2, Form1.cb_sa2, Form1.cb_so2)
        Return wocheOutput2
    End Function

    ''' <summary>
    ''' Combines the weekday ranges found by getAktuelleWoche* with the time ranges. Output 2 with
    ''' RadioButton9 is active exactly when output 1 is not.
    ''' </summary>
    Public Function checkOn() As class_checkAktion
        Dim cO As New class_checkAktion
        Dim output1 As Boolean = wocheOutput1 And imZeitraum(Form1.zeitOutput1_von, Form1.zeitOutput1_bis, Form1.zeitOutput1_von_min, Form1.zeitOutput1_bis_min)
        Dim output2 As Boolean = wocheOutput2 And imZeitraum(Form1.zeitOutput2_von, Form1.zeitOutput2_bis, Form1.zeitOutput2_von_min, Form1.zeitOutput2_bis_min)
        If Form1.RadioButton9.Checked Then output2 = Not output1
        cO.emailInput = If(wocheInput And imZeitraum(Form1.zeitInput_von, Form1.zeitInput_bis, Form1.zeitInput_von_min, Form1.zeitInput_bis_min), "1", "0")
        cO.emailOutput1 = If(output1, "1", "0")
        cO.emailOutput2 = If(output2, "1", "0")
        Return cO
    End Function

    ''' <summary>
    ''' "an" is every day but the checked "außer:" days, "aus" never, else the days from von to bis.
    ''' </summary>
    Private Function imWochenbereich(ByVal von As ComboBox, ByVal bis As ComboBox, ByVal ParamArray ausser() As CheckBox) As Boolean
        If von.Text = "an" Then Return ausser.Length = 0 OrElse Not ausser(heute).Checked
        Return imBereich(heute, Array.IndexOf(wochentage, von.Text), Array.IndexOf(wochentage, bis.Text))
    End Function

    ''' <summary>
    ''' "an" is all day; "aus" or an unreadable time is never; else the time from von to bis.
    ''' </summary>
    Private Function imZeitraum(ByVal von As ComboBox, ByVal bis As ComboBox, ByVal vonMin As ComboBox, ByVal bisMin As ComboBox) As Boolean
        If von.Text = "an" Then Return True
        Dim zeitVon, zeitBis As TimeSpan
        If Not TimeSpan.TryParse(Form1.formZeit(von.Text, vonMin.Text), zeitVon) Or Not TimeSpan.TryParse(Form1.formZeit(bis.Text, bisMin.Text), zeitBis) Then Return False
        Return imBereich(Now.TimeOfDay.TotalSeconds, zeitVon.TotalSeconds, zeitBis.TotalSeconds)
    End Function

    ' A range whose end lies before its start runs over the week's or the day's end.
    Private Shared Function imBereich(ByVal wert As Double, ByVal von As Double, ByVal bis As Double) As Boolean
        If von < 0 Or bis < 0 Then Return False
        If von <= bis Then Return wert >= von And wert <= bis
        Return wert >= von Or wert <= bis
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>
''' One attachment of a stored mail, as class_sendEmail reads it late-bound.
''' </summary>
Public Class class_anhang
    Public _inhalt, _name, _mime As String
End Class
