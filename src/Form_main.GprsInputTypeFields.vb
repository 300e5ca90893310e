' Handles the configuration editor's control events on the main form. Text boxes for GPRS ports,
' servers, credentials, device ID and codes are filtered on every change. Combo boxes for protocol
' and input settings adjust visibility, defaults and tooltips. Per-input choices are written
' straight into vxod_cfg, owner_cfg, termo_cfg and radio_cfg at index sensor - 1, so sensor must
' already hold the 1-based number of the input being edited. Filters that rewrite Text raise
' TextChanged again and re-run on their own output. A button returns the device to idle over port,
' and a helper deletes a file on an FTP server and reports success through FTP_done.
Partial Public Class Form_main
    Inherits Form

    Private Sub TextBox_Port2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Port2.TextChanged
        Try

            ' Holds the text as it was when this event fired; the loop below scans this copy, not
            ' the box.
            Dim text_need As String
            Dim i As Integer
            text_need = TextBox_Port2.Text

            If text_need <> "" Then
                ' Scans for the first character that is not a decimal digit and keeps only the
                ' digits before it. For example, "80a1" stops at i = 3, giving "80".
                For i = 1 To Len(text_need)
                    If Mid(text_need, i, 1) <> "0" And Mid(text_need, i, 1) <> "1" And Mid(text_need, i, 1) <> "2" And _
                    Mid(text_need, i, 1) <> "3" And Mid(text_need, i, 1) <> "4" And Mid(text_need, i, 1) <> "5" And _
                    Mid(text_need, i, 1) <> "6" And Mid(text_need, i, 1) <> "7" And Mid(text_need, i, 1) <> "8" And Mid(text_need, i, 1) <> "9" Then
                        text_need = Mid(text_need, 1, i - 1)
                        ' Mid with a length of 0 already yields an empty string, so for i = 1 the
                        ' result is "" either way and the box is cleared.
                        If i = 1 Then text_need = ""
                        ' Assigning Text raises TextChanged again, so the handler re-runs on the
                        ' shortened, all-digit text before this call continues.
                        TextBox_Port2.Text = text_need
                        Exit For
                    End If
                Next

                ' An empty box is allowed; only a non-empty digit string is range-checked. For
                ' example, "70000" is above 65535 and is cleared, while "3030" stays.
                If text_need = "" Then
                    TextBox_Port2.Text = ""
                Else
                    ' Only digits reach CDbl, which also takes a value beyond Integer such as
                    ' "99999999999", so that is cleared too.
                    If CDbl(text_need) > 65535 Then
                        TextBox_Port2.Text = ""
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            ' Any error raised while filtering is only shown to the user; the box keeps whatever
            ' text it had at that point.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only printable ASCII in the secondary server box and limits its length to Server_len.
    ''' </summary>
    Private Sub TextBox_Server2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Server2.TextChanged
        Try
            Dim text_need As String
            Dim i, code As Integer
            text_need = TextBox_Server2.Text

            If text_need <> "" Then
                ' Each character's Asc code must fall in 0x20-0x7E; together the three ranges
                ' cover that whole span. For example, "abcя" fails at i = 4 and becomes "abc".
                For i = 1 To Len(text_need)
                    If Len(text_need) <> 0 Then
                        code = Asc(Mid(text_need, i, 1))
                        If (code >= &H20 And code <= &H40) _
                        Or (code >= &H41 And code <= &H60) Or (code >= &H61 And code <= &H7E) Then
                        Else
                            ' Truncates the box, not text_need, so the loop keeps reading the
                            ' original characters. A later bad character cuts at a later position,
                            ' which cannot lengthen the already shorter box text.
                            TextBox_Server2.Text = Mid(TextBox_Server2.Text, 1, i - 1)
                        End If
                    End If
                Next

                ' The length check uses the box after truncation, so it applies to the filtered
                ' text. The Mid result is at most Server_len characters long.
                If Len(TextBox_Server2.Text) > Server_len Then
                    TextBox_Server2.Text = Mid(TextBox_Server2.Text, 1, Server_len)
                Else
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_stop_state_Click(sender As Object, e As EventArgs) Handles Button_stop_state.Click
        Try
            ' Mode is set before the idle command is sent, so if SendCommand throws, Mode is
            ' already UsbIdleMode while the buttons keep their earlier state.
            Mode = UsbIdleMode
            port.SendCommand(UsbIdle_Command)
            ' Re-enables both start buttons and disables both stop buttons, leaving only a new
            ' start available.
            Button_start.Enabled = True
            Button_start_state.Enabled = True
            Button_stop.Enabled = False
            Button_stop_state.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Limits the device ID to at most four decimal digits and falls back to "0001" for input it
    ''' cannot use.
    ''' </summary>
    Private Sub TextBox_ID_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ID.TextChanged
        Try

            Dim text_need As String
            Dim i As Integer
            text_need = TextBox_ID.Text

            If text_need <> "" Then

                For i = 1 To Len(text_need)
                    If Mid(text_need, i, 1) <> "0" And Mid(text_need, i, 1) <> "1" And Mid(text_need, i, 1) <> "2" And _
                    Mid(text_need, i, 1) <> "3" And Mid(text_need, i, 1) <> "4" And Mid(text_need, i, 1) <> "5" And _
                    Mid(text_need, i, 1) <> "6" And Mid(text_need, i, 1) <> "7" And Mid(text_need, i, 1) <> "8" And Mid(text_need, i, 1) <> "9" Then
                        ' Digits before the first bad character are kept. For example, "12a"
                        ' becomes "12", while a bad first character gives "0001" instead of an
                        ' empty box.
                        text_need = Mid(text_need, 1, i - 1)
                        If i = 1 Then text_need = "0001"
                        TextBox_ID.Text = text_need
                        Exit For
                    End If
                Next

                If text_need = "" Then
                Else
                    ' More than four digits does not trim; the whole ID is reset. For example,
                    ' "12345" becomes "0001".
                    If Len(text_need) > 4 Then
                        TextBox_ID.Text = "0001"
                    End If
                End If
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ComboBox_protocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_protocol.SelectedIndexChanged
        ' The ID field is shown only for protocol indices 2 and 3 and hidden for all others.
        If ComboBox_protocol.SelectedIndex > 1 And ComboBox_protocol.SelectedIndex < 4 Then
            Label_ID.Visible = True
            TextBox_ID.Visible = True
        Else
            Label_ID.Visible = False
            TextBox_ID.Visible = False
        End If

        ' Index 4 fixes both ports at 3030 and locks them. Any other index unlocks them, but keeps
        ' whatever port text is present unless one of the presets below replaces it.
        If ComboBox_protocol.SelectedIndex = 4 Then
            TextBox_Port1.Text = "3030"
            TextBox_Port2.Text = "3030"
            TextBox_Port1.Enabled = False
            TextBox_Port2.Enabled = False
        Else
            TextBox_Port1.Enabled = True
            TextBox_Port2.Enabled = True
        End If

        ' Index 1 loads a default primary port and server and clears the secondary pair. Clearing
        ' Port2 re-enters its TextChanged filter, which does nothing on an empty box.
        If ComboBox_protocol.SelectedIndex = 1 Then
            TextBox_Port1.Text = "31200"
            TextBox_Port2.Text = ""
            TextBox_Server1.Text = "relay-node.example"
            TextBox_Server2.Text = ""
        End If

        ' Index 0 applies the same kind of preset with port 80 and its own default server.
        If ComboBox_protocol.SelectedIndex = 0 Then
            TextBox_Port1.Text = "80"
            TextBox_Port2.Text = ""
            TextBox_Server1.Text = "alarm-hub.example"
            TextBox_Server2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only sets the tooltip. Index 0 arms when minus appears on the input and disarms when it is
    ''' lost, index 1 is the reverse, and index 2 toggles arming on every pulse.
    ''' </summary>
    Private Sub ComboBox_oxr_vxod_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_oxr_vxod_type.SelectedIndexChanged
        If ComboBox_oxr_vxod_type.SelectedIndex = 0 Then ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При появлении минуса на входе происходит постановка на охрану, при обрыве минуса - снятие с охраны")
        If ComboBox_oxr_vxod_type.SelectedIndex = 1 Then ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При обрыве минуса на входе происходит постановка на охрану, при появлении минуса - снятие с охраны")
        If ComboBox_oxr_vxod_type.SelectedIndex = 2 Then ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны на противоположенное значение")

    End Sub

    Private Sub ComboBox_vxod_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_type.SelectedIndexChanged
        ' The chosen type is stored in the current input's record before any display changes, so
        ' the record updates even for indices that set no tooltip.
        vxod_cfg(sensor - 1).type = ComboBox_vxod_type.SelectedIndex
        ' The 24-hour short/break checkbox is hidden first and then shown only by the branches for
        ' indices 1, 2 and 3 (except index 3 on device type 3). This keeps it from staying visible
        ' after switching back to index 0.
        CheckBox_kz_obriv_24h.Visible = False
        If ComboBox_vxod_type.SelectedIndex = 0 Then ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика. Тревожные контакты датчика подключаются напрямую к шлейфу (без резистора)")
        ' Index 1 adds short-circuit monitoring and needs a series 3 kOm resistor. Index 2 also
        ' monitors line breaks and adds a 2 kOm resistor across the contacts.
        If ComboBox_vxod_type.SelectedIndex = 1 Then
            CheckBox_kz_obriv_24h.Visible = True
            CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм.")
        End If
        If ComboBox_vxod_type.SelectedIndex = 2 Then
            CheckBox_kz_obriv_24h.Visible = True
            CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно тревожным контактам датчика устанавливается резистор номиналом 2кОм.")
        End If

        If ComboBox_vxod_type.SelectedIndex = 3 Then
            ' On device type 3, input type 3 is a reserve equal to a plain loop, so the checkbox
            ' stays hidden. Other devices use a 3 kOm series resistor plus 13 kOm across the loop.
            If ComboBox_device_type.SelectedIndex = 3 Then
                ToolTip1.SetToolTip(ComboBox_vxod_type, "Резерв (равносильно простому шлейфу)")
            Else
                CheckBox_kz_obriv_24h.Visible = True
                CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
                ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
                ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно шлейфу устанавливается резистор номиналом 13кОм.")
            End If
        End If
        ' On device types 2 and 5, input type 3 pairs input n with input n + 4 on one loop. The
        ' tooltip and the tree overwrite the generic text set just above.
        If ComboBox_device_type.SelectedIndex = 2 Or _
            ComboBox_device_type.SelectedIndex = 5 Then
            If ComboBox_vxod_type.SelectedIndex = 3 Then
                Dim nu_sensor As Integer
                nu_sensor = sensor
                ' Maps inputs 5-8 back to their partner in 1-4. For example, sensor 6 gives
                ' nu_sensor 2, so the tooltip names inputs 2 and 6.
                If nu_sensor > 4 Then
                    nu_sensor = nu_sensor - 4
                End If
                ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчиков-" & nu_sensor & ",-" & (nu_sensor + 4) & ", КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчиков устанавливается резистор номиналом 1кОм, паралельно тревожным контактам датчика-" & nu_sensor & " устанавливается резистор номиналом 1кОм, паралельно тревожным контактам датчика-" & (nu_sensor + 4) & " устанавливается резистор номиналом 2кОм.")
                ' Only inputs 1-4 change the tree and state labels. Sensor k labels child node k +
                ' 3 of node 1 as k + 4 and shows that input's state label. For example, sensor 2
                ' sets Nodes(5) to "6" and shows Label_input_6_state.
                If sensor = 1 Then
                    TreeView_Config.Nodes(1).Nodes(4).Text = "5"
                    Label_input_5_state.Visible = True
                End If
                If sensor = 2 Then
                    TreeView_Config.Nodes(1).Nodes(5).Text = "6"
                    Label_input_6_state.Visible = True
                End If
                If sensor = 3 Then
                    TreeView_Config.Nodes(1).Nodes(6).Text = "7"
                    Label_input_7_state.Visible = True
                End If
                If sensor = 4 Then
                    TreeView_Config.Nodes(1).Nodes(7).Text = "8"
                    Label_input_8_state.Visible = True
                End If
            Else
                ' Any other input type on these devices blanks the paired node text and hides its
                ' state label again, undoing the branch above for the same sensor.
                If sensor = 1 Then
                    TreeView_Config.Nodes(1).Nodes(4).Text = ""
                    Label_input_5_state.Visible = False
                End If
                If sensor = 2 Then
                    TreeView_Config.Nodes(1).Nodes(5).Text = ""
                    Label_input_6_state.Visible = False
                End If
                If sensor = 3 Then
                    TreeView_Config.Nodes(1).Nodes(6).Text = ""
                    Label_input_7_state.Visible = False
                End If
                If sensor = 4 Then
                    TreeView_Config.Nodes(1).Nodes(7).Text = ""
                    Label_input_8_state.Visible = False
                End If
            End If
        End If
    End Sub

    Private Sub Label_vxod_gr_Click(sender As Object, e As EventArgs) Handles Label_vxod_gr.Click

    End Sub

    Private Sub ComboBox_vxod_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_mode.SelectedIndexChanged
        ' Three tooltip texts for the delay controls: an alarm-notification delay, an arming
        ' delay, and a note that the delay has no effect in this mode.
        Dim text_vxod_delay_set As String = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
        Dim text_vxod_delay_om As String = "Установить задержку постановки на охрану этим входом."
        Dim text_vxod_delay_0 As String = "Никак не влияет в этом режиме"
        ' The mode is stored in the current input's record first, like the input type handler
        ' does.
        vxod_cfg(sensor - 1).mode = ComboBox_vxod_mode.SelectedIndex

        ' Mode 0 (guard input) uses the alarm-delay text. Mode 1 (pulse counter) keeps the
        ' no-effect text. Modes 2-4 (arming groups on normal, on alarm, or toggling per pulse) use
        ' the arming-delay text.
        If ComboBox_vxod_mode.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "Охранный вход")
            text_vxod_delay_0 = text_vxod_delay_set
        End If
        If ComboBox_vxod_mode.SelectedIndex = 1 Then ToolTip1.SetToolTip(ComboBox_vxod_mode, "Счетчик импульсов")

        If ComboBox_vxod_mode.SelectedIndex = 2 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При переходе входа в состояние НОРМА происходит постановка на охрану указанных Групп, при ТРЕВОГА - снятие с охраны")
            text_vxod_delay_0 = text_vxod_delay_om
        End If

        If ComboBox_vxod_mode.SelectedIndex = 3 Then
            text_vxod_delay_0 = text_vxod_delay_om
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При переходе входа в состояние ТРЕВОГА происходит постановка на охрану указанных Групп, при НОРМА - снятие с охраны")
        End If

        If ComboBox_vxod_mode.SelectedIndex = 4 Then
            text_vxod_delay_0 = text_vxod_delay_om
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны указанных Групп на противоположенное значение")
        End If

        ' The delay combo box and its label always get the same tooltip, so hovering either one
        ' shows the text chosen above.
        ToolTip1.SetToolTip(ComboBox_vxod_delay, text_vxod_delay_0)
        ToolTip1.SetToolTip(Label_vxod_delay, text_vxod_delay_0)

    End Sub

    Private Sub CheckBox_kz_obriv_24h_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_kz_obriv_24h.CheckedChanged
        ' Copies the checkbox state into the current input's record on every change. This includes
        ' changes made by code, and the record may be rewritten when the box is filled for another
        ' input.
        vxod_cfg(sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h.Checked
    End Sub

    ''' <summary>
    ''' Accepts only the characters 0 and 1, up to five of them. A bad first character or more than
    ''' five characters resets the box to "00000". There is no Try block here.
    ''' </summary>
    Private Sub TextBox_tx_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_tx_code.TextChanged
        Dim i As Integer
        Dim input_text As String = TextBox_tx_code.Text
        If input_text <> "" Then
            For i = 1 To Len(input_text)
                ' For example, "0120" stops at i = 3 and keeps "01", and "101101" passes the scan
                ' but is longer than 5 and becomes "00000".
                If Mid(input_text, i, 1) <> "0" And Mid(input_text, i, 1) <> "1" Then
                    input_text = Mid(input_text, 1, i - 1)
                    If i = 1 Then input_text = "00000"
                    TextBox_tx_code.Text = input_text
                    Exit For
                End If
            Next

            If input_text = "" Then
            Else
                If Len(input_text) > 5 Then
                    TextBox_tx_code.Text = "00000"
                End If
            End If
        Else
        End If
    End Sub

    Private Sub TextBox_owner_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_owner_code.TextChanged
        Try

            Dim text_need As String
            Dim i As Integer
            text_need = TextBox_owner_code.Text

            If text_need <> "" Then

                For i = 1 To Len(text_need)
                    If Mid(text_need, i, 1) <> "0" And Mid(text_need, i, 1) <> "1" And Mid(text_need, i, 1) <> "2" And _
                    Mid(text_need, i, 1) <> "3" And Mid(text_need, i, 1) <> "4" And Mid(text_need, i, 1) <> "5" And _
                    Mid(text_need, i, 1) <> "6" And Mid(text_need, i, 1) <> "7" And Mid(text_need, i, 1) <> "8" And Mid(text_need, i, 1) <> "9" Then
                        text_need = Mid(text_need, 1, i - 1)
                        ' A bad first character gives "1111"; otherwise the digits before the bad
                        ' character are kept.
                        If i = 1 Then text_need = "1111"
                        TextBox_owner_code.Text = text_need
                        Exit For
                    End If
                Next

                If text_need = "" Then
                Else
                    If Len(text_need) > 4 Then

                        ' Over four digits replaces the code with the current input number
                        ' repeated four times. For example, sensor 3 gives "3333", not the fixed
                        ' "1111".
                        TextBox_owner_code.Text = sensor.ToString + sensor.ToString + sensor.ToString + sensor.ToString
                    End If
                End If
            Else

            End If

            ' Runs after every filter pass, including the nested ones started by the Text
            ' assignments above, so the stored pin ends equal to the box's final text. An empty
            ' box stores "".
            owner_cfg(sensor - 1).pin = TextBox_owner_code.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LinkLabel_tcp_server_midalio_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_tcp_server_midalio.LinkClicked
        ' LinkData is assigned before it is read, so when the clicked link is Links(0) the freshly
        ' set address is what Process.Start opens with the system's default handler.
        LinkLabel_tcp_server_midalio.Links(0).LinkData = "http://relay-node.example/downloads/"
        LinkLabel_tcp_server_midalio.Links(0).Visited = True
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
    End Sub


    ''' <summary>
    ''' Same printable-ASCII filter as the secondary server box, with a fixed limit of 31
    ''' characters. For example, 40 valid characters are cut to the first 31.
    ''' </summary>
    Private Sub TextBox_gprs_username_TextChanged(sender As Object, e As EventArgs) Handles TextBox_gprs_username.TextChanged
        Try

            Dim text_need As String
            Dim i, code As Integer
            text_need = TextBox_gprs_username.Text

            If text_need <> "" Then
                For i = 1 To Len(text_need)
                    If Len(text_need) <> 0 Then
                        code = Asc(Mid(text_need, i, 1))
                        If (code >= &H20 And code <= &H40) _
                        Or (code >= &H41 And code <= &H60) Or (code >= &H61 And code <= &H7E) Then
                        Else
                            TextBox_gprs_username.Text = Mid(TextBox_gprs_username.Text, 1, i - 1)
                        End If
                    End If
                Next

                If Len(TextBox_gprs_username.Text) > 31 Then
                    TextBox_gprs_username.Text = Mid(TextBox_gprs_username.Text, 1, 31)
                Else
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same printable-ASCII filter and 31-character limit as the username box, applied to the GPRS
    ''' password.
    ''' </summary>
    Private Sub TextBox_gprs_password_TextChanged(sender As Object, e As EventArgs) Handles TextBox_gprs_password.TextChanged
        Try
            Dim text_need As String
            Dim i, code As Integer
            text_need = TextBox_gprs_password.Text

            If text_need <> "" Then
                For i = 1 To Len(text_need)
                    If Len(text_need) <> 0 Then
                        code = Asc(Mid(text_need, i, 1))
                        If (code >= &H20 And code <= &H40) _
                        Or (code >= &H41 And code <= &H60) Or (code >= &H61 And code <= &H7E) Then
                        Else
                            TextBox_gprs_password.Text = Mid(TextBox_gprs_password.Text, 1, i - 1)
                        End If
                    End If
                Next

                If Len(TextBox_gprs_password.Text) > 31 Then
                    TextBox_gprs_password.Text = Mid(TextBox_gprs_password.Text, 1, 31)
                Else
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ComboBox_ds1820_out_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ds1820_out.SelectedIndexChanged
        ' Stores the selected output index in the current input's temperature-sensor record.
        termo_cfg(sensor - 1).out = ComboBox_ds1820_out.SelectedIndex
    End Sub

    Private Sub ComboBox_radio_out_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_radio_out.SelectedIndexChanged
        ' Stores the selected output index in the current input's radio record.
        radio_cfg(sensor - 1).out = ComboBox_radio_out.SelectedIndex

    End Sub

    ''' <summary>
    ''' Deletes one file on an FTP server with the DELE command, using the given credentials.
    ''' </summary>
    Private Sub FtpDeleteFile(ByVal ftpuri As String, ByVal ftpusername As String, ByVal ftppassword As String)
        Dim wr As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ftpuri)
        Try
            wr.Method = "DELE"

            wr.Credentials = New System.Net.NetworkCredential(ftpusername, ftppassword)
            ' GetResponse is the call that performs the request; the response is closed straight
            ' away because only success or an exception matters here.
            Dim wresp As System.Net.FtpWebResponse = wr.GetResponse
            wresp.Close()
        Catch ex As Exception
            ' On any error the method returns quietly, so FTP_done is not set to True and no
            ' message is shown.
            Exit Sub
        End Try
        ' Reached only after the server accepted the delete. The success message appears only when
        ' neither a download nor an upload click is in progress.
        FTP_done = True
        If (downloadClicked = False And uploadClicked = False) Then MessageBox.Show("Удаление файла с сервера выполнено.")

    End Sub

End Class
