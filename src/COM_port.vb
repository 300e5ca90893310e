Imports System.IO.Ports
Imports System.Threading

Public Class COM_port

    Private WithEvents Port As SerialPort
    Dim ReadThread As Thread

    ' this delegate handles data from serial port (acts as an input)
    Public Delegate Sub DataReceivedEventHandler(ByVal RXBuffer() As Byte, ByVal len As Integer) ' this delegate handles data from serial port (acts as an input)
    Public Event DataReceived As DataReceivedEventHandler

    Sub New(ByRef COMMPORT As String)
        ' config COM port
        Port = New SerialPort
        With Port
            .PortName = COMMPORT
            .BaudRate = 115200
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            ' RtsEnable is set before the handshake: with RequestToSend selected, setting it throws.
            .RtsEnable = True
            .Handshake = Handshake.RequestToSend
            .DtrEnable = True
            .NewLine = vbCrLf
            ' This also sizes the array used by ReadPort.
            .ReadBufferSize = 1024 * 10
        End With
    End Sub

    Public Sub SendCommand(ByVal Command As String) ' this method trasmits commands over the current port
        If (IsOpen) Then
            ' Write does not append NewLine, so callers must include vbCrLf themselves.
            Port.Write(Command)
        End If
    End Sub

    ' thread that reads the port (it isn't explicitely called) and when 
    ' data is available it generates a new event for received data
    Private Sub ReadPort()
        ' VB array bounds are inclusive, so this holds ReadBufferSize + 1 bytes, for example 10241
        ' when the buffer is 10240.
        Dim Data(Port.ReadBufferSize) As Byte
        Dim bytes_read As Integer

        Try
            While (Port.IsOpen)
                bytes_read = Port.BytesToRead

                If bytes_read <> 0 Then '   if the vector is not empty
                    Port.Read(Data, 0, bytes_read) 'read bytes in a vector 

                    ' The event is raised on the read thread, not the UI thread, and only the first
                    ' len bytes of RXBuffer are valid.
                    RaiseEvent DataReceived(Data, bytes_read) 'generate the event passing the vector information
                    ' A fresh array is used for each batch so a handler that keeps the previous one
                    ' does not see it overwritten.
                    Data = New Byte(Port.ReadBufferSize) {} 'Clean the buffer for next events
                End If
            End While
        Catch ex As IO.IOException
            ' the port was closed between the check and the read: the thread ends
        Catch ex As InvalidOperationException
            ' the port was closed before BytesToRead or Read: the thread ends
        Catch ex As TimeoutException
            ' the port was closed while Read waited for data: the thread ends
        End Try
    End Sub

    ' this method verifies if port is open
    Public ReadOnly Property IsOpen() As Boolean
        Get
            If Port.IsOpen Then
                Return True
            End If
            Return False
        End Get
    End Property

    ' this method open port and start read thread
    Public Sub Open()
        If (IsOpen = False) Then
            Port.Open()
            ' a thread starts only once, so each Open gets a new one
            ReadThread = New Thread(AddressOf ReadPort)
            ReadThread.Start()  ' init thread
        End If
    End Sub

    ' this method closes port (the read thread is closed automatically)
    Public Sub Close()
        If (IsOpen) Then
            Port.Close()
        End If
    End Sub

    ' this method sends data over the port
    Public Sub SendData(ByVal Data() As Byte)
        If (IsOpen) Then
            Port.Write(Data, 0, Data.Length)
        End If
    End Sub
 
End Class
