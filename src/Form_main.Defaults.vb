Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True when the last byte equals the Xor of all bytes before it; for bytes 3, 5 and checksum
    ''' 6, 3 Xor 5 = 6 passes.
    ''' </summary>
    Private Function Check_config() As Boolean
        Dim x As Byte = 0
        For i = 0 To Config_len - 2
            x = x Xor Config(i)
        Next
        Return Config(Config_len - 1) = x
    End Function

    ''' <summary>
    ''' Заводские значения: все структуры датчиков и общие настройки формы (общие, GPRS,
    ''' клавиатура, часы). Контролы страниц датчиков не трогаются: их обработчики пишут в
    ''' xxx_cfg(sensor - 1). Числа - запасные значения из обработчиков полей.
    ''' </summary>
    Private Sub set_default()
        Dim i, j As Integer
        For i = 0 To 7 ' массивы по 8 элементов
            ' режим звонка 0 (автоподнятие) - первый в списке; пин как у refresh_config: 1111, 2222...
            owner_cfg(i) = New owner_str With {.phone = "", .name = "", .pin = StrDup(4, (i + 1).ToString), _
                .group = New Boolean(7) {}, .answer = True}
            termo_cfg(i) = New termo_str With {.code = "", .name = "", .group = New Boolean(7) {}, _
                .Tmin = T_MIN, .Tmax = T_MAX, .Tn = 99, .hyst = 2}
            ' Each call builds fresh group arrays, so no two outputs or inputs share one.
            vyxod_cfg(i) = vyxod_default()
            ext0_vyxod_cfg(i) = vyxod_default()
            ext0_vxod_cfg(i) = vxod_default()
            ' расписания 1-6 суточные (3 байта), 7-8 недельные (42 байта)
            timetable_cfg(i).timetable = New Byte(If(i < 6, 2, 41)) {}
        Next
        ' The size here follows the declared array, but the line after the loop needs at least ten
        ' inputs.
        For i = 0 To UBound(vxod_cfg)
            vxod_cfg(i) = vxod_default()
        Next
        ' Set after the loop, which would otherwise overwrite it with the default filter of 10.
        vxod_cfg(9).filtr = 1000 ' вход 220В
        For i = 0 To UBound(radio_cfg)
            radio_cfg(i) = New radio_str With {.code = "", .name = "", .group = New Boolean(7) {}, _
                .arm_group = New Boolean(7) {}, .disarm_group = New Boolean(7) {}, .home_group = New Boolean(7) {}, _
                .Tmin = T_MIN, .Tmax = T_MAX, .Tn = 99, .timeout = 30, .hyst = 2}
        Next
        For i = 0 To UBound(IButton_cfg)
            IButton_cfg(i) = New IButton_str With {.code = "", .name = "", .group = New Boolean(7) {}}
        Next
        For i = 0 To UBound(adc_cfg)
            ' "0" for Vmin and Vmax matches what the text handlers write back for a blank box.
            adc_cfg(i) = New adc_str With {.group = New Boolean(7) {}, .Vmin = "0", .Vmax = "0"}
        Next
        ' Both arrays use ext_vxod_cfg's bounds, so ext_vyxod_cfg must be at least that large.
        For i = 0 To UBound(ext_vxod_cfg, 1)
            For j = 0 To UBound(ext_vxod_cfg, 2)
                ext_vxod_cfg(i, j) = vxod_default()
                ext_vyxod_cfg(i, j) = vyxod_default()
            Next
        Next
        Array.Clear(ext_board_type, 0, ext_board_type.Length)
        ' Clear sets each element to its type default; unlike the loops above, no group arrays are
        ' allocated.
        Array.Clear(expert_cfg, 0, expert_cfg.Length)

        '***********общие настройки формы************
        TextBox_code.Text = "1234"
        TextBox_midalio_kb_code.Text = "4321"
        TextBox_force_code.Text = "0000"
        TextBox_ID.Text = "0001"
        TextBox_tx_code.Text = "00000"
        TextBox_Sirena_Len.Text = "60"
        For Each tb As TextBox In New TextBox() {TextBox_jumming_beep, TextBox_external_bbp, TextBox_balance_level, TextBox_gprs_period}
            tb.Text = "0"
        Next
        For Each tb As TextBox In New TextBox() {TextBox_balance_ussd, TextBox_APN, TextBox_gprs_username, TextBox_gprs_password, _
                                                 TextBox_SSID, TextBox_wifi_password}
            ' Empty text raises the SSID and password handlers, which leave an empty box as is.
            tb.Text = ""
        Next
        ' протокол 0 сам ставит серверы и порты; если он уже выбран, события не будет
        ComboBox_protocol.SelectedIndex = 0
        ' When the index really changes, the event has already run, so the handler runs twice and
        ' must give the same result both times.
        ComboBox_protocol_SelectedIndexChanged(ComboBox_protocol, EventArgs.Empty)
        ' Index 12 requires the timezone list to hold at least 13 entries.
        ComboBox_timezone.SelectedIndex = 12 ' GMT+00ч
        For Each cb As ComboBox In New ComboBox() {ComboBox_oxr_vxod_type, ComboBox_acc_capacity, ComboBox_485_arm_delay, ComboBox_1W_arm_delay}
            ' Index 0 requires each of these lists to be non-empty.
            cb.SelectedIndex = 0
        Next
        For Each cb As CheckBox In New CheckBox() {CheckBox_tamper, CheckBox_time_sync, CheckBox_timezone_summer, _
            CheckBox_sms_not_owner_denied, CheckBox_dtmf_not_owner_denied, CheckBox_block_arm, CheckBox_arm_wireless_control, _
            CheckBox_clear_buffer, CheckBox_arm_wire_control, CheckBox_gprs_on, CheckBox_arm_silent, _
            CheckBox_input_group1, CheckBox_input_group2, CheckBox_input_group3, CheckBox_input_group4, _
            CheckBox_input_group5, CheckBox_input_group6, CheckBox_input_group7, CheckBox_input_group8, _
            CheckBox_KB_group1, CheckBox_KB_group2, CheckBox_KB_group3, CheckBox_KB_group4, _
            CheckBox_KB_group5, CheckBox_KB_group6, CheckBox_KB_group7, CheckBox_KB_group8, _
            CheckBox_armed_gr1, CheckBox_armed_gr2, CheckBox_armed_gr3, CheckBox_armed_gr4, _
            CheckBox_armed_gr5, CheckBox_armed_gr6, CheckBox_armed_gr7, CheckBox_armed_gr8}
            ' CheckedChanged fires only for boxes that were checked, since setting an equal value
            ' raises no event.
            cb.Checked = False
        Next
    End Sub

    ' Каждый вызов дает новый массив групп: копия структуры делила бы один массив.
    Private Function vxod_default() As vxod_str
        ' Only the 220 V input at index 9 gets a different filter afterwards, in set_default.
        Return New vxod_str With {.vxod_ok = "", .vxod_no = "", .vxod_low = "", .group = New Boolean(7) {}, _
            .timeout = 30, .filtr = 10, .filtr_low = 6000}
    End Function

    Private Function vyxod_default() As vyxod_str
        ' Fields other than group keep their type defaults.
        Return New vyxod_str With {.group = New Boolean(7) {}}
    End Function
End Class
