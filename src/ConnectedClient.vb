Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

' соединение конфигуратора с ретранслятором GPRS: строки туда и обратно
Public Class ConnectedClient
    Public imei As String
    ''' <summary>
    ''' Raised on the reader thread, not the UI thread; imei is the field's value at that moment.
    ''' </summary>
    Public Event dataReceived(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)

    Private client As TcpClient
    Private reader As StreamReader
    Private ReadThread As Thread

    ' start = True: чтение в фоне начинается сразу
    Public Sub New(ByVal client As TcpClient, ByVal parent As Form_main, ByVal start As Boolean)
        Me.client = client
        reader = New StreamReader(client.GetStream(), System.Text.Encoding.UTF8)
        ReadThread = New Thread(AddressOf ReadSocket) With {.IsBackground = True}
        ' With start False the reader is built but not started here.
        If start Then ReadThread.Start()
    End Sub

    ' каждая пришедшая строка - одно событие; конец соединения - событие с remove_client = True
    Private Sub ReadSocket()
        Try
            ' ReadLine strips the line ending and returns Nothing when the peer closes, ending the
            ' loop.
            Dim line As String = reader.ReadLine()
            While line IsNot Nothing
                RaiseEvent dataReceived(Me, line, False, imei)
                line = reader.ReadLine()
            End While
        Catch ex As Exception
        End Try
        ' Reached on end of stream or any read error, so the removal event fires once per run.
        client.Close()
        RaiseEvent dataReceived(Me, "", True, imei)
    End Sub

    Public Sub SendMessage(ByVal message As String)
        ' No line ending is appended here.
        Dim data() As Byte = System.Text.Encoding.UTF8.GetBytes(message)
        ' Locking on client keeps concurrent writes from interleaving their bytes.
        SyncLock client
            client.GetStream().Write(data, 0, data.Length)
        End SyncLock
    End Sub

    Public Sub CloseSocket()
        client.Close()
    End Sub
End Class
