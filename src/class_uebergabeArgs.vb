Imports System.Net.Sockets

''' <summary>
''' What smtp_server hands to FTPSession_smtp and, late-bound, to each class_Client.
''' </summary>
Public Class class_uebergabeArgs
    Public tcpListener As TcpListener
    Public serverName As String
    Public arrayEmail As SortedList
    Public arrayEmailGesperrt As SortedList
    Public pfadEmail As String
End Class
