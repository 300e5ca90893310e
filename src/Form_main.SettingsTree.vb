Imports System.Text.RegularExpressions

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Sub TreeView_Config_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView_Config.AfterSelect
        show_node(e.Node)
    End Sub

    ''' <summary>
    ''' Shows the page of a tree item with the item's stored values. sensor, board and block are set
    ''' first, so the handlers that loading raises store each value back into the same item. The
    ''' number in the node name counts from 1 (Node_extension_B_… and Node_expert_B_N carry the
    ''' board or block first); the tamper and power nodes are inputs 9 and 10, Node_DS1820_ is
    ''' sensor 8. Category nodes leave the page as it is.
    ''' </summary>
    Private Sub show_node(ByVal node As TreeNode)
        If node Is Nothing Then Exit Sub
        Try
            Dim nums As MatchCollection = Regex.Matches(node.Name, "_(\d+)")
            Dim n As Integer = 0
            If nums.Count > 0 Then n = CInt(nums(nums.Count - 1).Groups(1).Value)
            Select Case Regex.Replace(node.Name, "_\d+", "_#")
                Case "Node_owner_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_owner
                    With owner_cfg(sensor - 1)
                        TextBox_phone.Text = .phone
                        TextBox_owner_name.Text = .name
                        TextBox_owner_code.Text = .pin
                        load_group("CheckBox_owner_gr", .group)
                        CheckBox_owner_sms.Checked = .all_sms
                        CheckBox_owner_ring.Checked = .ring
                        CheckBox_owner_sms_arm.Checked = .sms_arm
                        CheckBox_owner_sms_disarm.Checked = .sms_disarm
                        CheckBox_sms_owner_denied.Checked = .sms_denied
                        CheckBox_dtmf_owner_denied.Checked = .dtmf_denied
                        CheckBox_owner_sms_jumming.Checked = .sms_jumming
                        CheckBox_owner_sms_fraud.Checked = .sms_fraud
                        CheckBox_owner_sms_first.Checked = .sms_first
                        CheckBox_owner_arm_callback.Checked = .arm_callback
                        CheckBox_owner_timeout.Checked = .timeout
                        ' Mode 1 is the one with answer, output and do_nothing all False.
                        ComboBox_owner_ring_mode.SelectedIndex = If(.answer, 0, If(.output, 2, If(.do_nothing, 3, 1)))
                    End With
                Case "Node_input_#", "Node_input_tamper", "Node_power"
                    sensor = If(node.Name = "Node_input_tamper", 9, If(node.Name = "Node_power", 10, n))
                    TabControl_config.SelectedTab = TabPage_input
                    load_vxod(vxod_cfg(sensor - 1), "")
                    ' The box says whether input N works as ext0 output N.
                    If sensor <= ext0_vyxod_max Then CheckBox_ext0_out_active.Checked = ext0_vyxod_cfg(sensor - 1).activate
                Case "Node_ext0_input_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_ext0_input
                    load_vxod(ext0_vxod_cfg(sensor - 1), "_ext0")
                    CheckBox_out_active.Checked = Not ext0_vxod_cfg(sensor - 1).activate
                Case "Node_extension_#_input_#"
                    board = CInt(nums(0).Groups(1).Value)
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_ext_input
                    load_vxod(ext_vxod_cfg(board - 1, sensor - 1), "_ext")
                Case "Node_output_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_output
                    load_vyxod(vyxod_cfg(sensor - 1), "")
                    CheckBox_output_state.Checked = vyxod_cfg(sensor - 1).state
                    CheckBox_ext0_in_active.Checked = ext0_vxod_cfg(sensor - 1).activate
                Case "Node_ext0_output_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_ext0_output
                    load_vyxod(ext0_vyxod_cfg(sensor - 1), "_ext0")
                    CheckBox_in_active.Checked = Not ext0_vyxod_cfg(sensor - 1).activate
                Case "Node_extension_#_output_#"
                    board = CInt(nums(0).Groups(1).Value)
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_ext_output
                    load_vyxod(ext_vyxod_cfg(board - 1, sensor - 1), "_ext")
                Case "Node_extension_#_type"
                    board = n
                    TabControl_config.SelectedTab = TabPage_ext_type
                    ComboBox_ext_type.SelectedIndex = ext_board_type(board - 1)
                Case "Node_radio_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_radio
                    With radio_cfg(sensor - 1)
                        TextBox_radio_code.Text = .code
                        TextBox_radio_name.Text = .name
                        load_group("CheckBox_radio_gr", .group)
                        load_group("CheckBox_brelok_arm_gr", .arm_group)
                        load_group("CheckBox_brelok_disarm_gr", .disarm_group)
                        load_group("CheckBox_brelok_home_gr", .home_group)
                        CheckBox_radio_24h.Checked = ._24h
                        CheckBox_radio_silent.Checked = .silent
                        CheckBox_radio_proxodnoi.Checked = .proxodnoi
                        ComboBox_radio_delay.SelectedIndex = .delay
                        TextBox_radio_Tmin.Text = .Tmin
                        TextBox_radio_Tmax.Text = .Tmax
                        TextBox_radio_Tn.Text = .Tn
                        TextBox_radio_timeout.Text = .timeout
                        TextBox_radio_hyst.Text = .hyst
                        CheckBox_sms_radio.Checked = .sms
                        CheckBox_ring_radio.Checked = .ring
                        ComboBox_radio_out.SelectedIndex = .out
                        ComboBox_radio_ohlazhdenie.SelectedIndex = If(.ohlazhdenie, 1, 0)
                    End With
                Case "Node_DS1820_#", "Node_DS1820_"
                    sensor = If(n = 0, termo_max, n)
                    TabControl_config.SelectedTab = TabPage_DS1820
                    With termo_cfg(sensor - 1)
                        TextBox_termo_code.Text = .code
                        TextBox_termo_name.Text = .name
                        load_group("CheckBox_termo_gr", .group)
                        CheckBox_termo_silent.Checked = .silent
                        CheckBox_termo_24h.Checked = ._24h
                        TextBox_termo_Tmin.Text = .Tmin
                        TextBox_termo_Tmax.Text = .Tmax
                        TextBox_termo_Tn.Text = .Tn
                        TextBox_termo_hyst.Text = .hyst
                        ComboBox_ds1820_out.SelectedIndex = .out
                        ComboBox_ds1820_ohlazhdenie.SelectedIndex = If(.ohlazhdenie, 1, 0)
                    End With
                Case "Node_IButton_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_IButton
                    With IButton_cfg(sensor - 1)
                        TextBox_IButton_code.Text = .code
                        TextBox_ibutton_name.Text = .name
                        load_group("CheckBox_IButton_gr", .group)
                        ComboBox_ibutton_out.SelectedIndex = .out
                        CheckBox_ibutton_multimode.Checked = .multimode
                    End With
                Case "Node_timetable_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_timetable
                    show_timetable()
                Case "Node_adc_#"
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_adc
                    With adc_cfg(sensor - 1)
                        TextBox_adc_Vmin.Text = .Vmin
                        TextBox_adc_Vmax.Text = .Vmax
                        ComboBox_adc_output.SelectedIndex = .out
                        load_group("CheckBox_adc_group", .group)
                    End With
                Case "Node_expert_#_#"
                    block = CInt(nums(0).Groups(1).Value)
                    sensor = n
                    TabControl_config.SelectedTab = TabPage_expert
                    With expert_cfg(sensor - 1 + (block - 1) * 8)
                        CheckBox_expert_sync_out.Checked = .sync
                        ' The timetable choice hides for sync in block 1 only, so it is set for
                        ' this block even when the box did not change.
                        CheckBox_expert_sync_out_CheckedChanged(CheckBox_expert_sync_out, EventArgs.Empty)
                        ComboBox_socket_timetable.SelectedIndex = .timetable
                        ' boxes 1 to 5 hold the code bits 16 to 1
                        load_group("CheckBox_expert_", New Boolean() {(.code And 16) > 0, (.code And 8) > 0, (.code And 4) > 0, (.code And 2) > 0, (.code And 1) > 0})
                    End With
                Case "Node_GPRS"
                    TabControl_config.SelectedTab = TabPage_GPRS
                Case "Node_common"
                    TabControl_config.SelectedTab = TabPage_common
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads an input page: the built-in one (suffix "") or an ext0 or extension board one, whose
    ''' controls have the same names with the suffix.
    ''' </summary>
    Private Sub load_vxod(ByVal v As vxod_str, ByVal suffix As String)
        load_group("CheckBox_vxod_gr", v.group, suffix)
        find_control("CheckBox_vxod_24h" & suffix).Checked = v._24h
        find_control("CheckBox_vxod_silent" & suffix).Checked = v.silent
        find_control("CheckBox_vxod_proxodnoi" & suffix).Checked = v.proxodnoi
        find_control("TextBox_vxod_ok" & suffix).Text = v.vxod_ok
        find_control("TextBox_vxod_no" & suffix).Text = v.vxod_no
        find_control("TextBox_filtr_len" & suffix).Text = CStr(v.filtr)
        find_control("TextBox_vxod_timeout" & suffix).Text = CStr(v.timeout)
        find_control("ComboBox_invert" & suffix).SelectedIndex = If(v.invert, 1, 0)
        find_control("CheckBox_vxod_norma_event" & suffix).Checked = v.norma_event
        find_control("CheckBox_sms_vxod" & suffix).Checked = v.sms
        find_control("CheckBox_ring_vxod" & suffix).Checked = v.ring
        find_control("ComboBox_vxod_type" & suffix).SelectedIndex = v.type
        find_control("ComboBox_vxod_mode" & suffix).SelectedIndex = v.mode
        find_control("CheckBox_kz_obriv_24h" & suffix).Checked = v.kz_obriv_24h
        If suffix = "" Then
            ComboBox_vxod_delay.SelectedIndex = v.delay
            TextBox_vxod_low.Text = v.vxod_low
            TextBox_filtr_AKB_len.Text = CStr(v.filtr_low)
            CheckBox_vxod_KZ.Checked = v.kz
            CheckBox_vxod_obriv.Checked = v.obriv
        Else
            find_control("TextBox_vxod_delay" & suffix).Text = CStr(v.delay)
        End If
    End Sub

    ''' <summary>
    ''' Loads an output page like load_vxod. The function goes first: its handler clears the groups
    ''' and the length of some functions, and the stored values are loaded after it.
    ''' </summary>
    Private Sub load_vyxod(ByVal v As vyxod_str, ByVal suffix As String)
        find_control("ComboBox_out_function" & suffix).SelectedIndex = v.func
        find_control("TextBox_output_len" & suffix).Text = CStr(v.pulse_len)
        find_control("CheckBox_invert_output" & suffix).Checked = v.invert
        load_group("CheckBox_output_gr", v.group, suffix)
        ' the ext0 outputs have no timetable
        If suffix <> "_ext0" Then find_control("ComboBox_output_timetable" & suffix).SelectedIndex = v.timetable
    End Sub

    ''' <summary>
    ''' Sets the boxes prefix &amp; "1" &amp; suffix, prefix &amp; "2" &amp; suffix … from group(0),
    ''' group(1) …; each box's handler stores its value back.
    ''' </summary>
    Private Sub load_group(ByVal prefix As String, ByVal group() As Boolean, Optional ByVal suffix As String = "")
        For i As Integer = 0 To UBound(group)
            find_control(prefix & (i + 1) & suffix).Checked = group(i)
        Next
    End Sub

    Private Function find_control(ByVal name As String) As Object
        Return Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Index in group() of a box named …_grN…, for the handlers shared by the eight group boxes.
    ''' </summary>
    Private Function gr_index(ByVal box As Control) As Integer
        Return CInt(Mid(box.Name, InStr(box.Name, "_gr") + 3, 1)) - 1
    End Function

    ''' <summary>
    ''' The check the sibling text filters make: the text is cut before its first character that
    ''' allowed does not hold (Nothing allows the codes 32 to 126, lead is allowed in first place
    ''' too) and after max_len characters. Setting Text runs the box's handler again on the cut
    ''' text.
    ''' </summary>
    Private Sub cut_text(ByVal box As TextBox, ByVal allowed As String, ByVal max_len As Integer, Optional ByVal lead As String = "")
        Dim i As Integer
        Dim ch As String
        Dim s As String = box.Text
        For i = 1 To Len(s)
            ch = Mid(s, i, 1)
            If i = 1 And InStr(lead, ch) > 0 Then Continue For
            If allowed Is Nothing Then
                If AscW(ch) < 32 Or AscW(ch) > 126 Then Exit For
            ElseIf InStr(allowed, ch) = 0 Then
                Exit For
            End If
        Next
        s = Mid(s, 1, Math.Min(i - 1, max_len))
        If s <> box.Text Then box.Text = s
    End Sub

    ''' <summary>
    ''' The check of the sibling number filters: the text is cut at its first non-digit, a
    ''' non-digit in first place gives bad_first, and an empty text or one above max gives
    ''' bad_value. Returns the number kept.
    ''' </summary>
    Private Function cut_number(ByVal box As TextBox, ByVal bad_first As String, ByVal bad_value As String, ByVal max As Integer) As Integer
        Dim i As Integer
        Dim s As String = box.Text
        For i = 1 To Len(s)
            If InStr("0123456789", Mid(s, i, 1)) = 0 Then
                s = If(i = 1, bad_first, Mid(s, 1, i - 1))
                Exit For
            End If
        Next
        If s = "" OrElse CDbl(s) > max Then s = bad_value
        If s <> box.Text Then box.Text = s
        Return CInt(s)
    End Function

    ''' <summary>
    ''' Builds the grid DataGridView_timetable_CellClick reads: timetables 7 and 8 have seven day
    ''' rows of 48 half-hour cells (42 bytes), the others one row of 24 hour cells (3 bytes). Cell
    ''' c of row a is bit c Mod 8 of byte a * 6 + c \ 8, LightGreen when set.
    ''' </summary>
    Private Sub show_timetable()
        Dim week As Boolean = sensor > timetable_simple
        Dim cols As Integer = If(week, 48, 24)
        Dim days() As String = {"ПН", "ВТ", "СР", "ЧТ", "ПТ", "СБ", "ВС"}
        Dim a, c As Integer
        DataGridView_timetable.Columns.Clear()
        For c = 0 To cols - 1
            ' the hour over each hour's first cell
            DataGridView_timetable.Columns.Add("Column_" & c, If(week And c Mod 2 = 1, "", CStr(If(week, c \ 2, c))))
            DataGridView_timetable.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_timetable.Columns(c).Width = (DataGridView_timetable.Width - DataGridView_timetable.RowHeadersWidth - 4) \ cols
        Next
        DataGridView_timetable.Rows.Add(If(week, 7, 1))
        For a = 0 To DataGridView_timetable.Rows.Count - 1
            If week Then DataGridView_timetable.Rows(a).HeaderCell.Value = days(a)
            For c = 0 To cols - 1
                If (timetable_cfg(sensor - 1).timetable(a * 6 + c \ 8) And (1 << (c Mod 8))) <> 0 Then
                    DataGridView_timetable(c, a).Style.BackColor = Color.LightGreen
                Else
                    DataGridView_timetable(c, a).Style.BackColor = Color.White
                End If
            Next
        Next
    End Sub

End Class
