' Holds the form's shared state: connection and transfer flags, a send queue, a client list with a
' server host and port, fixed-size configuration structure arrays and a raw configuration byte
' buffer. The constructor only builds the designer controls.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Collections
Imports System.ComponentModel
Imports System.ComponentModel.Design


Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "Configuration"
    Dim FTP_done As Boolean = False
    Dim COMconnected As Boolean = False
    Dim connected As Boolean = False
    Dim uploadClicked As Boolean = False
    Dim downloadClicked As Boolean = False
    Dim uploadDone As Boolean = False
    Dim downloadDone As Boolean = False
    Dim SWchecked As Boolean = False
    ''' <summary>
    ''' Non-generic Queue, so items come out as Object and need casting.
    ''' </summary>
    Dim DataQueue As New Queue ' очередь отправки

    Dim clients As New List(Of ConnectedClient)
    Dim online_server As String = "configserver.example"
    Dim online_server_port As Integer = 31200
    Dim client_start As Boolean = False

    ' описание основных структур
    Dim vxod_cfg(9) As vxod_str
    ''' <summary>
    ''' Each declared bound is the highest index, so owner_cfg holds 8 entries, radio_cfg 16 and
    ''' expert_cfg 32.
    ''' </summary>
    Dim owner_cfg(7) As owner_str
    Dim radio_cfg(15) As radio_str
    Dim termo_cfg(7) As termo_str
    Dim IButton_cfg(11) As IButton_str
    Dim vyxod_cfg(7) As vyxod_str
    Dim expert_cfg(31) As expert_str
    ''' <summary>
    ''' Two-dimensional: 4 rows of 8, 32 entries in all; ext_board_type below also has 4 entries.
    ''' </summary>
    Dim ext_vyxod_cfg(3, 7) As vyxod_str
    Dim ext_vxod_cfg(3, 7) As vxod_str
    Dim ext_board_type(3) As Integer
    Dim timetable_cfg(7) As timetable_str
    Dim adc_cfg(2) As adc_str
    Dim ext0_vyxod_cfg(7) As vyxod_str
    Dim ext0_vxod_cfg(7) As vxod_str

    ''' <summary>
    ''' Upper bound 8192 gives 8193 bytes.
    ''' </summary>
    Dim Config(8192) As Byte    ' содержимое конфига
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block still runs the base Dispose if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
