' Code-behind for the device configurator's main window and its serial link: it opens the chosen
' port, drives a query chain of hardware, IMEI and software version, and then runs one of several
' exchanges. These are configuration download, configuration upload, input-state polling and live
' monitoring with logging. A shared Mode value decides how ReadData treats each incoming chunk, so
' Mode must be set before each command is sent. Replies in some modes trigger the next command
' from inside ReadData. Monitoring text is cut into "{...}" packets and handed to doGUI, and
' helper functions turn hex fields into weight, temperature and binary strings.
Imports System.IO.Ports
Imports System.IO

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with the device's reported software version in ReadData: characters 2 to 5 of both
    ''' strings must match, which for this value is ".3.8".
    ''' </summary>
    Const Version As String = "1.3.8"

    ''' <summary>
    ''' Prepares the window once at startup; the whole body sits in one Try, so a failure shows a
    ''' message and skips every later step.
    ''' </summary>
    Private Sub Form_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Конфигуратор для MIDALIO-PRO/U2/7S/PRO-X/BL/EX, версия 1.3.8 от 18.10.2018"
            ' Clones the current culture with "." as decimal separator, so that number-to-string
            ' conversions on this thread use a dot whatever the regional settings are.
            Dim newCI As New System.Globalization.CultureInfo(Threading.Thread.CurrentThread.CurrentCulture.Name)
            If Not newCI.NumberFormat.NumberDecimalSeparator.Equals(".") Then
                newCI.NumberFormat.NumberDecimalSeparator = "."
                Threading.Thread.CurrentThread.CurrentCulture = newCI
            End If

            ' With the control box hidden, the window has no title-bar close button, and
            ' Button_exit becomes the way to leave.
            Me.ControlBox = False
            Label_path.Text = Application.StartupPath

            Try
                ' The "creation" value marks that settings were saved before; without it the
                ' subkey is created and only the device type is reset to its first entry.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "creation", False) Then
                    ComboBox_device_type.SelectedIndex = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "device_type", 0)
                    TextBox_imei.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "imei", "введите IMEI прибора")
                    TextBox_code_.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "code", "1234")
                    TextBox_tcp_server.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "tcp_server", online_server)
                    ' Copies the stored server back into online_server, so the field and the
                    ' variable start out equal.
                    online_server = TextBox_tcp_server.Text
                Else
                    My.Computer.Registry.CurrentUser.CreateSubKey(MY_REGISTRY_SUBKEY)
                    ComboBox_device_type.SelectedIndex = 0
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                Try
                    My.Computer.Registry.CurrentUser.CreateSubKey(MY_REGISTRY_SUBKEY)
                Catch exx As Exception
                    MsgBox(exx.Message)
                End Try
                ComboBox_device_type.SelectedIndex = 0
            End Try

            ' The external-board grid gets exactly eight empty rows, one per channel row the rest
            ' of the form expects.
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()

            ' Sorting is disabled on all eight columns, so each row keeps its fixed position.
            DataGridView_ext_board.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable

            ' The sockets grid likewise gets eight fixed rows, and its four columns are made
            ' unsortable.
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()

            DataGridView_sockets.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

            ' The order matters: set_default runs after the grids have rows, and Find_Ports fills
            ' the port list last.
            set_tips()
            set_default()
            Find_Ports()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected port and starts the identification chain, whose later steps run inside
    ''' ReadData.
    ''' </summary>
    Private Sub Button_open_port_Click(sender As Object, e As EventArgs) Handles Button_open_port.Click
        Try
            ' An empty port name means Find_Ports found no ports, so nothing is opened.
            If ComboBox_port.Text = "" Then
                MsgBox("Необходимо подключить прибор и перезапустить приложение")
                Return
            End If

            port = New COM_port(ComboBox_port.Text)
            ' ReadData is attached before Open, so no reply is lost.
            AddHandler port.DataReceived, AddressOf ReadData
            port.Open()
            If port.IsOpen Then
                Button_open_port.Text = "Порт открыт"
                ComboBox_port.Enabled = False
                Button_open_port.Enabled = False
                Label1.Enabled = False
                Button_start.Enabled = True
                Button_stop.Enabled = True
                Button_stop_state.Enabled = True
                Button_start_state.Enabled = True
                COMconnected = True
                Button_download.Enabled = True
                Button_upload.Enabled = True

                ' Mode is always set before the matching command, because the reply may arrive on
                ' another thread at once and is read according to Mode.
                Mode = UsbIdleMode 'переходим в командный режим
                port.SendCommand(UsbIdle_Command) ' посылаем команду выхода из режима мониторинга
                Mode = HandshakeMode 'чтение версий железа
                ' The handshake reply moves Mode to IMEIMode and sends the IMEI command; that
                ' reply then sends the software-version command.
                port.SendCommand(Handshake_Command) ' посылаем команду чтения версии железа
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Handles every received chunk. Each block first checks InvokeRequired and, when called off
    ''' the UI thread, re-runs itself on the UI thread through Invoke with the same buffer and
    ''' length.
    ''' </summary>
    Private Sub ReadData(ByVal RXBuffer As Byte(), ByVal len As Integer)
        Try
            If Mode = DownloadConfigMode Then
                If Button_download.InvokeRequired Then
                    Dim dc As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(dc, New Object() {RXBuffer, len})
                Else
                    ' The device answers a download with a two-character status; any other text is
                    ' shown unchanged.
                    Dim s As String = System.Text.UTF8Encoding.UTF8.GetString(RXBuffer, 0, len)
                    If s = "Ok" Then
                        s = "Настройки записаны успешно"
                        ' Only on success is the sent Config appended to File_Name_load, so that
                        ' file keeps a copy of what the device accepted.
                        Using fstream As New FileStream(File_Name_load, FileMode.Append)
                            fstream.Write(Config, 0, Config.Length)
                        End Using
                    ElseIf s = "No" Then
                        s = "ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!"
                    ElseIf s = "Er" Then
                        s = "ОШИБКА ЗАПИСИ В ПАМЯТЬ ПРИБОРА!!!"
                    End If
                    MsgBox(s)
                    ' Whatever the status, the device is put back into command mode and the
                    ' download button is enabled again.
                    Mode = UsbIdleMode 'переходим в командный режим
                    port.SendCommand(UsbIdle_Command) ' посылаем команду выхода из режима мониторинга
                    Button_download.Enabled = True
                End If
            End If

            If Mode = UploadConfigMode Then
                If Button_upload.InvokeRequired Then
                    Dim dc As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(dc, New Object() {RXBuffer, len})
                Else
                    ' Each upload chunk is appended to File_Name_load, and progress is the file's
                    ' whole length against Config_len, e.g. 512 of 2048 bytes shows "25%". Bytes
                    ' already in the file count toward Config_len too.
                    Using fstream As New FileStream(File_Name_load, FileMode.Append)
                        fstream.Write(RXBuffer, 0, len)
                        Button_upload.Text = CStr(Math.Round(100 * fstream.Length / Config_len, 0)) & "%"
                    End Using
                    Using fstream As FileStream = File.OpenRead(File_Name_load)
                        ' Reopens the file to test the total length; once Config_len is reached,
                        ' the upload ends and the first Config.Length bytes are loaded into
                        ' Config.
                        If fstream.Length >= Config_len Then
                            Mode = UsbIdleMode 'переходим в командный режим
                            port.SendCommand(UsbIdle_Command) ' посылаем команду выхода из режима мониторинга
                            fstream.Read(Config, 0, Config.Length)
                            ' show_config runs only when Check_config accepts the loaded bytes.
                            If Not Check_config() Then
                                MsgBox("ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!")
                            Else
                                MsgBox("Настройки считаны успешно")
                                show_config()
                            End If
                            Button_upload.Enabled = True
                            Button_upload.Text = "Считать настройки"
                        End If
                    End Using
                End If
            End If


            If Mode = StateMode Then
                If Label_ohrana_state.InvokeRequired Then
                    Dim dc As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(dc, New Object() {RXBuffer, len})
                Else
                    ' The state reply is shown as raw ASCII text after the label prefix.
                    Label_ohrana_state.Text = "Состояние входов: " &
                        System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                End If
            End If

            If Mode = SWConfigMode Or Mode = HandshakeMode Or Mode = IMEIMode Then
                If Label_version.InvokeRequired Then
                    Dim dc As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(dc, New Object() {RXBuffer, len})
                Else
                    Dim s As String = ""
                    If Mode = HandshakeMode Then
                        ' A reply of "HW:" followed by a name keeps only the name; a shorter or
                        ' unprefixed reply becomes "_".
                        HW = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                        If Mid(HW, 1, 3) = "HW:" And HW.Length > 3 Then
                            HW = Mid(HW, 4, HW.Length - 3)
                        Else
                            HW = "_"
                        End If
                        ' Known hardware names select combo indices 5 down to 0; an unknown name
                        ' leaves the selection as it was.
                        If HW = "MIDALIO-EX" Then ComboBox_device_type.SelectedIndex = 5
                        If HW = "MIDALIO-BL" Then ComboBox_device_type.SelectedIndex = 4
                        If HW = "MIDALIO-PRO-X" Then ComboBox_device_type.SelectedIndex = 3
                        If HW = "MIDALIO-7S" Then ComboBox_device_type.SelectedIndex = 2
                        If HW = "MIDALIO-U2" Then ComboBox_device_type.SelectedIndex = 1
                        If HW = "MIDALIO-PRO" Then ComboBox_device_type.SelectedIndex = 0
                        Label_version.Text = "HW: " & HW
                        Mode = IMEIMode
                        port.SendCommand(IMEI_Command) ' чтение IMEI
                    ElseIf Mode = IMEIMode Then
                        IMEI = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                        ' Same prefix rule as for HW but with the five-character "IMEI:"; only a
                        ' valid IMEI overwrites the text box.
                        If Mid(IMEI, 1, 5) = "IMEI:" And IMEI.Length > 5 Then
                            IMEI = Mid(IMEI, 6, IMEI.Length - 5)
                            TextBox_imei.Text = IMEI
                        Else
                            IMEI = "_"
                        End If
                        Label_version.Text = Label_version.Text & ", IMEI: " & IMEI
                        Mode = SWConfigMode
                        port.SendCommand(SW_Command) ' чтение версии ПО
                    Else
                        SW = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                        ' For "SW:" replies, the version after the prefix is kept.
                        If Mid(SW, 1, 3) = "SW:" And SW.Length > 3 Then
                            SW = Mid(SW, 4, SW.Length - 3)
                        Else
                            SW = "_"
                        End If
                        Label_version.Text = Label_version.Text & ", SW: " & SW
                        ' A warning appears only when a version was read and its characters 2 to 5
                        ' differ from the Version constant; e.g. "1.3.8" against "2.3.8" passes,
                        ' because the first character is not compared.
                        If Not Mid(SW, 2, 4) = Mid(Version, 2, 4) And Not SW = "_" Then
                            MsgBox("Версия ПО прибора не совпадает с версией Конфигуратора!!! Обновите ПО прибора.")
                        End If
                    End If
                End If
            End If

            If Mode = DebugMode Then
                If RichTextBox1.InvokeRequired Then
                    Dim dc As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(dc, New Object() {RXBuffer, len})
                Else
                    ' Raw bytes go to the log file before any text processing, so the file holds
                    ' the full stream even after the on-screen text is trimmed.
                    Using fstream As New FileStream(File_Name_log, FileMode.Append)
                        fstream.Write(RXBuffer, 0, len)
                    End Using
                    Monitoring_midalio(System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len))

                    RichTextBox1.Text = RichTextBox1.Text &
                        System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                    ' Past 4000 characters the text is cut to start at character 3800, e.g. 4100
                    ' characters leave 301.
                    If RichTextBox1.Text.Length <= 4000 Then

                    Else
                        RichTextBox1.Text = Mid(RichTextBox1.Text, 3800)
                        ' A timestamp line is added only on a trim pass and only when this chunk
                        ' ends in CR LF, so the stamp never splits a device line.
                        If len >= 2 AndAlso RXBuffer(len - 2) = 13 AndAlso RXBuffer(len - 1) = 10 Then
                            Dim rx_time As DateTime = DateTime.Now
                            Dim s As String = vbCrLf & "Configurator_date: " & rx_time & END_OF_LINE
                            RichTextBox1.Text = RichTextBox1.Text & s
                            Using writer As New StreamWriter(File_Name_log, True, System.Text.Encoding.UTF8)
                                writer.Write(s)
                            End Using
                        End If
                    End If
                    ' Moves the caret to the end and scrolls, so the newest output stays in view.
                    RichTextBox1.SelectionStart = RichTextBox1.Text.Length
                    RichTextBox1.Select()
                    RichTextBox1.ScrollToCaret()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Holds text after an unmatched "{" between calls, so a packet split across chunks is rebuilt.
    ''' </summary>
    Private monitor_rest As String = "" ' начало пакета, пришедшее в прошлом куске

    ' каждый целый пакет "{...}" потока мониторинга идет в RefreshGUI, как пакеты GPRS
    Private Sub Monitoring_midalio(ByVal text As String)
        ' Example: "x{12}{3" sends "12" to doGUI and keeps "{3"; the next chunk "4}" makes "{34}"
        ' and sends "34". Text before a "{" is dropped.
        monitor_rest &= text
        Dim start As Integer = monitor_rest.IndexOf("{")
        Dim finish As Integer = If(start < 0, -1, monitor_rest.IndexOf("}", start))
        While finish > 0
            Dim mp As New mesage_properties_str
            mp.message = monitor_rest.Substring(start + 1, finish - start - 1)
            mp.options = REFRESH_GUI
            doGUI(mp)
            monitor_rest = monitor_rest.Substring(finish + 1)
            start = monitor_rest.IndexOf("{")
            finish = If(start < 0, -1, monitor_rest.IndexOf("}", start))
        End While
        ' Keeps only the partial packet from its "{"; with no "{" left, the buffer is cleared.
        monitor_rest = If(start < 0, "", monitor_rest.Substring(start))
    End Sub

    ''' <summary>
    ''' Decodes an eight-hex-digit weight: the first byte holds flags and the next six hex digits
    ''' hold the magnitude. "FFFFFFFF" and any parse failure return Nothing.
    ''' </summary>
    Private Function Calc_weight(ByVal data As String) As String
        Try
            If Not data.Equals("FFFFFFFF") Then
                Dim str As String = ""
                ' 100 is used when no case below matches.
                Dim devision As Integer = 100
                Dim dat_val As Integer = CInt("&H" + Mid(data, 1, 2))
                Dim metr As String = "кг"
                Dim weight As Double

                ' Builds the flag byte's binary form, most significant bit first, and pads it to
                ' eight characters, so characters 1 to 8 map to bits 7 down to 0.
                While dat_val > 0
                    str = (dat_val Mod 2).ToString & str
                    dat_val \= 2
                End While

                If str.Length = 7 Then str = "0" & str
                If str.Length = 6 Then str = "00" & str
                If str.Length = 5 Then str = "000" & str
                If str.Length = 4 Then str = "0000" & str
                If str.Length = 3 Then str = "00000" & str
                If str.Length = 2 Then str = "000000" & str
                If str.Length = 1 Then str = "0000000" & str
                ' Characters 6 and 7 (bits 2 and 1) choose the divisor: 00 and 11 give 100, 01
                ' gives 10, 10 gives 1.
                If Mid(str, 6, 2).Equals("00") Then
                    devision = 100
                End If
                If Mid(str, 6, 2).Equals("01") Then
                    devision = 10
                End If
                If Mid(str, 6, 2).Equals("10") Then
                    devision = 1
                End If
                If Mid(str, 6, 2).Equals("11") Then
                    devision = 100
                End If

                ' Characters 4 and 5 (bits 4 and 3) choose one of four unit strings.
                If Mid(str, 4, 2).Equals("00") Then
                    metr = "кг"
                End If
                If Mid(str, 4, 2).Equals("01") Then
                    metr = "ц"
                End If
                If Mid(str, 4, 2).Equals("10") Then
                    metr = "т"
                End If
                If Mid(str, 4, 2).Equals("11") Then
                    metr = "г"
                End If
                ' Example: "0A0003E8" has flag byte 00001010, so the divisor is 10 and the unit
                ' pattern is 01; 0x0003E8 = 1000 gives "100" with that unit. Bit 0 set would make
                ' it "-100".
                weight = CInt("&H" + Mid(data, 3, 6)) / devision
                If Mid(str, 8, 1).Equals("1") Then weight = -weight
                Calc_weight = weight.ToString & " " & metr
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Decodes a one-byte two's-complement temperature from two hex digits; "80" gives an empty
    ''' string.
    ''' </summary>
    Private Function Calc_T(ByVal data As String) As String
        Calc_T = ""

        Try
            If Not data.Equals("80") Then
                Dim code As Integer = CInt("&H" + data)
                ' Example: "0A" gives "+10 C" and "F6" (246) gives "-10 C", since 256 - 246 = 10.
                If code < 128 Then
                    Return "+" & code.ToString & " C"
                Else
                    Return "-" & (256 - code).ToString & " C"
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Converts a decimal string to binary padded on the left to at least min_len digits; e.g. "5"
    ''' with 4 gives "0101" and "0" gives min_len zeros. A parse failure returns Nothing.
    ''' </summary>
    Private Function to_bin(ByVal data As String, ByVal min_len As Integer) As String
        Try
            Dim strBin As String = ""
            Dim code As Integer = CInt(data)
            While code > 0
                strBin = (code Mod 2).ToString & strBin
                code \= 2
            End While
            While strBin.Length < min_len
                strBin = "0" & strBin
            End While
            to_bin = strBin
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Closes the port if it is open, ignoring any error such as no port having been opened, then
    ''' ends the whole process with End.
    ''' </summary>
    Private Sub Button_exit_Click(sender As Object, e As EventArgs) Handles Button_exit.Click
        Try
            If port.IsOpen Then port.Close()
        Catch ex As Exception

        End Try
        End
    End Sub

    Private Sub Find_Ports()
        Try
            ComboBox_port.Items.Clear()
            'Наполняем ComboBox
            For Each s As String In SerialPort.GetPortNames
                ComboBox_port.Items.Add(s)
                ComboBox_port.SelectedIndex = 0
            Next s
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts monitoring into a new log file whose name joins the HW, IMEI and SW values read
    ''' earlier with the current time.
    ''' </summary>
    Private Sub Button_start_Click(sender As Object, e As EventArgs) Handles Button_start.Click
        Try
            Dim d As DateTime = DateTime.Now
            Dim str_d As String

            ' Separators that vary by culture or are invalid in file names are turned into dashes,
            ' e.g. "01.02.2020 10:11:12" becomes "01-02-2020-10-11-12".
            str_d = Replace(CStr(d), ":", "-")
            str_d = Replace(str_d, " ", "-")
            str_d = Replace(str_d, ".", "-")
            str_d = Replace(str_d, "\", "-")
            str_d = Replace(str_d, "/", "-")

            ' Dots in HW, IMEI and SW become underscores; values never read show up as "_".
            File_Name_log = Label_path.Text & "\" &
                Replace(HW, ".", "_") & "_" &
                Replace(IMEI, ".", "_") & "_" &
                Replace(SW, ".", "_") & "_log_" &
                str_d & ".txt"

            ' Mode is set before the command, so the first monitoring chunk already goes to the
            ' log.
            Mode = DebugMode 'переходим в режим монитора
            port.SendCommand(Debug_Command) ' посылаем команду перехода в режим мониторинга

            Button_start.Enabled = False
            Button_start_state.Enabled = False

            Button_stop.Enabled = True
            Button_stop_state.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the device to command mode, so no further chunks reach the log or the monitor view,
    ''' and resets the start and stop buttons.
    ''' </summary>
    Private Sub Button_stop_Click(sender As Object, e As EventArgs) Handles Button_stop.Click
        Try
            Mode = UsbIdleMode 'переходим в командный режим
            port.SendCommand(UsbIdle_Command) ' посылаем команду выхода из режима мониторинга
            Button_start.Enabled = True
            Button_start_state.Enabled = True
            Button_stop.Enabled = False
            Button_stop_state.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as Button_start_Click: new log name, monitoring mode and the same button
    ''' states.
    ''' </summary>
    Private Sub Button_start_state_Click(sender As Object, e As EventArgs) Handles Button_start_state.Click
        Try
            Dim d As DateTime = DateTime.Now
            Dim str_d As String

            str_d = Replace(CStr(d), ":", "-")
            str_d = Replace(str_d, " ", "-")
            str_d = Replace(str_d, ".", "-")
            str_d = Replace(str_d, "\", "-")
            str_d = Replace(str_d, "/", "-")

            File_Name_log = Label_path.Text & "\" &
                Replace(HW, ".", "_") & "_" &
                Replace(IMEI, ".", "_") & "_" &
                Replace(SW, ".", "_") & "_log_" &
                str_d & ".txt"

            Mode = DebugMode 'переходим в режим монитора
            port.SendCommand(Debug_Command) ' посылаем команду перехода в режим мониторинга


            Button_start.Enabled = False
            Button_start_state.Enabled = False
            Button_stop.Enabled = True
            Button_stop_state.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Nodes drawn in gray cannot be selected.
    ''' </summary>
    Private Sub TreeView_Config_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView_Config.BeforeSelect
        If Color.Gray = e.Node.ForeColor Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Nodes drawn in gray cannot be expanded either, so their children stay hidden.
    ''' </summary>
    Private Sub TreeView_Config_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView_Config.BeforeExpand
        If Color.Gray = e.Node.ForeColor Then e.Cancel = True
    End Sub
End Class
