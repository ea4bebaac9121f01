Imports System.IO
Imports System
Imports System.Text

Public Class class_save_read

    Implements IDisposable
    Dim vorgabe_password As String = "hallo"
    Public Sub schreibeIniKomplett(ByVal nameIni As String, ByVal inpuText As String)
        Dim pfadEXE As String = (Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & nameIni)
        pfadEXE = "c:\Users\Public\Documents\" & nameIni        ' In "files directory" speichern

        Dim inhaltCryp As String = ""
        Using crp As New class_crypt
            inhaltCryp = crp.VernamCode(inpuText, vorgabe_password)
        End Using
        Using fs As FileStream = File.Create(pfadEXE)
            AddText(fs, inhaltCryp)
        End Using
    End Sub
    Public Sub schreibeIniK(ByVal nameIni As String, ByVal inpuText As String)     ' nur KLartext
        Using fs As FileStream = File.Create(nameIni)
            AddText(fs, inpuText)
        End Using
    End Sub
    Public Sub schreibeIniK_Crypt(ByVal nameIni As String, ByVal inpuText As String)
        ' verschlüsselt das inputTExt
        Dim inhaltCryp As String = ""
        Using crp As New class_crypt
            inhaltCryp = crp.VernamCode(inpuText, vorgabe_password)
        End Using
        Using fs As FileStream = File.Create(nameIni)
            AddText(fs, inhaltCryp)
        End Using
    End Sub

    Private Shared Sub AddText(ByVal fs As FileStream, ByVal value As String)
        Try
            ' String wird kodiert und als byte array in fs geschrieben, filestream wird geschlossen 
            Dim info As Byte() = New UTF8Encoding(True).GetBytes(value)
            fs.Write(info, 0, info.Length)
            fs.Dispose()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Function leseIniKomplett(ByVal nameIni As String)
        'entschlüsselt den INHALT des files
        Dim pfadEXE As String = (Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\" & nameIni)
        pfadEXE = "c:\Users\Public\Documents\" & nameIni        ' In "files directory" speichern

        Dim datei As New FileInfo(pfadEXE)
        If datei.Exists = False Then Return ""

        Dim inhaltKlartext As String = ""
        Using fs As New FileStream(pfadEXE, FileMode.Open)
            Using sr As New StreamReader(fs)
                Dim inhaltC As String = sr.ReadToEnd
                Using crp As New class_crypt
                    inhaltKlartext = crp.VernamCode(inhaltC, vorgabe_password)
                End Using
            End Using
        End Using
        Return inhaltKlartext
    End Function
    Public Function leseIniK_Crypt(ByVal nameIni As String) As String
        'entschlüsselt den INHALT des files
        Dim datei As New FileInfo(nameIni)      ' nicht verändert
        If datei.Exists = False Then Return ""

        Dim inhaltKlartext As String = ""
        Using fs As New FileStream(nameIni, FileMode.Open)
            Using sr As New StreamReader(fs)
                Dim inhaltC As String = sr.ReadToEnd
                Using crp As New class_crypt
                    inhaltKlartext = crp.VernamCode(inhaltC, vorgabe_password)
                End Using
            End Using
        End Using
        Return inhaltKlartext
    End Function
    Public Function leseIniK(ByVal nameIni As String)
        'liest einen ASCII - Inhalt eines Files
        Dim inhaltKlartext As String = ""
        Using fs As New FileStream(nameIni, FileMode.OpenOrCreate)
            Using sr As New StreamReader(fs)
                inhaltKlartext = sr.ReadToEnd
            End Using
        End Using
        Return inhaltKlartext
    End Function

    Public Function checkPerPASS(ByVal inputPfad, ByVal inputPassKlartext) As Boolean
        'Hier muss ein Klartextpass nach dem Entschlüsseln verglichen werden.
        Dim dateiInhalt As String = leseIniK_Crypt(inputPfad)
        If (dateiInhalt.Trim = inputPassKlartext) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function checkPerAPOP(ByVal zeitStempel, ByVal inputPfad, ByVal inputPassMD5) As Boolean
        ' Klartextpasswort auslesen und Zeitstempel+Klartext als MD5 bilden, stringify, lowercase
        Dim KlarPass As String = leseIniK_Crypt(inputPfad)
        If KlarPass = "" Then Return False 'ist datei leer

        Dim insg As String = zeitStempel & KlarPass
        ' Achtung: zur Übereinstimmung muss der stempel mit im string sein
        If StringToHash(insg).ToLower = inputPassMD5 Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function StringToHash(ByVal sSourcedata) As String
        'These are the hashed bytes

        Dim tmpHash() As Byte
        Dim tmpSource() As Byte

        '**********************************************************
        '* Grab the encoded bytes for the source of our hash
        '**********************************************************
        tmpSource = System.Text.ASCIIEncoding.ASCII.GetBytes(sSourcedata)

        '*************************************************
        '* Create the MD5 object used to hash our data
        '*************************************************
        Using md5 As New System.Security.Cryptography.MD5CryptoServiceProvider

            '********************
            '* Hash the input
            '********************
            tmpHash = md5.ComputeHash(tmpSource)
        End Using

        '*************************************************************
        '* Convert the hashed bytes into a Hex String
        '*************************************************************
        Return ByteArrayToString(tmpHash)
    End Function


    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString()
    End Function


    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


End Class
