Imports System.Net.Sockets

' соединение конфигуратора с ретранслятором GPRS
Public Class ConnectedClient
    Public imei As String
    Public Event dataReceived(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)

    Public Sub New(ByVal client As TcpClient, ByVal parent As Form_main, ByVal start As Boolean)
    End Sub
    Public Sub SendMessage(ByVal message As String)
    End Sub
    Public Sub CloseSocket()
    End Sub
End Class
