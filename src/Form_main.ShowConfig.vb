Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ' массив Config (из файла, прибора или сервера) переносится в настройки и на экран;
    ' обратное действие к refresh_config, в том же порядке
    Private Sub show_config()
        ' Any exception, such as a stored byte outside a combo box's item range or an index past
        ' the end of Config, stops the rest of the loading and shows only its message. Every field
        ' and control set before that point keeps its new value.
        Try
            ' i and j are loop counters reused throughout. Later j also walks the 4-byte records
            ' from 4100, and w holds the number of the current record.
            Dim i, j, w As Integer

            '********************общие настройки************************
            ' байты 4092-4099 постоянные, не настройки
            CheckBox_tamper.Checked = cfg_bit(Config(EXTRA_CONFIG_ADDRESS_START), 2)
            ' The three flags are bits 2, 1 and 0 of one byte. For example, a byte of 5 (binary
            ' 101) checks the tamper and time-sync boxes and leaves the summer box clear.
            CheckBox_timezone_summer.Checked = cfg_bit(Config(EXTRA_CONFIG_ADDRESS_START), 1)
            CheckBox_time_sync.Checked = cfg_bit(Config(EXTRA_CONFIG_ADDRESS_START), 0)
            'timezone: (12 - index) * 4, отрицательное как 256 + x
            ComboBox_timezone.SelectedIndex = 12 - cfg_sign(Config(TIMEZONE_ADDRESS_START)) \ 4

            ' Each extension input has two 16-byte text slots, the ok text and then the no text,
            ' numbered j + i * 8. For board 2 input 3 (i=1, j=2) that is slot 20, so its ok text
            ' starts 320 bytes past EXT_TEXT_ADDRESS_START and its no text starts 336 bytes past
            ' it.
            For i = 0 To 3
                For j = 0 To 7
                    ' The texts stop at byte 10, or after the default 32 characters if no byte 10
                    ' comes first.
                    ext_vxod_cfg(i, j).vxod_ok = cfg_text(EXT_TEXT_ADDRESS_START + (2 * (j + i * 8) * 16), 10)
                    ext_vxod_cfg(i, j).vxod_no = cfg_text(EXT_TEXT_ADDRESS_START + ((2 * (j + i * 8) + 1) * 16), 10)
                Next
            Next
            For j = 0 To 7
                ' The built-in and ext0 input texts share 32-byte blocks. Input j has its ok text
                ' at 64j and its no text at 64j + 32, and the ext0 texts sit 16 bytes into each
                ' block. For j=1 that gives 64, 96, 80 and 112.
                vxod_cfg(j).vxod_ok = cfg_text(2 * j * 32, 10)
                vxod_cfg(j).vxod_no = cfg_text((2 * j + 1) * 32, 10)
                ext0_vxod_cfg(j).vxod_ok = cfg_text(2 * j * 32 + 16, 10)
                ext0_vxod_cfg(j).vxod_no = cfg_text((2 * j + 1) * 32 + 16, 10)
            Next
            ' тексты с 896 по 1056 постоянные, не из настроек
            vxod_cfg(9).vxod_ok = cfg_text(1088, 10)
            ' Index 9 is the power input (input 10) and index 8 is the tamper input (input 9), the
            ' same as in show_node. Only the power input gets a low text, which load_vxod shows in
            ' TextBox_vxod_low on the built-in page.
            vxod_cfg(9).vxod_no = cfg_text(1120, 10)
            vxod_cfg(9).vxod_low = cfg_text(1152, 10)
            vxod_cfg(8).vxod_no = cfg_text(1184, 10)
            vxod_cfg(8).vxod_ok = cfg_text(1216, 10)
            ' Names end at byte 0 and are read one after another, each *_LEN bytes apart. The
            ' counts are 8 DS1820 sensors, 12 iButtons, 8 owners and 16 radio sensors, matching
            ' the arrays the tree pages index.
            For i = 0 To 7
                termo_cfg(i).name = cfg_text(TERMO_NAME_START + i * TERMO_DS1820_NAME_LEN, 0)
            Next
            For i = 0 To 11
                IButton_cfg(i).name = cfg_text(IBUTTON_NAME_START + i * IBUTTON_NAME_LEN, 0)
            Next
            For i = 0 To 7
                owner_cfg(i).name = cfg_text(OWNER_NAME_START + i * OWNER_NAME_LEN, 0)
            Next
            For i = 0 To 15
                radio_cfg(i).name = cfg_text(RADIO_NAME_START + i * RADIO_SENSOR_NAME_LEN, 0)
            Next

            ' коды по 4 символа; нули - код не задан
            TextBox_ID.Text = cfg_text(DEVICE_ID_ADDRESS_START, 0, 4)
            ' These codes are read with max_len 4 and end at a zero byte, so a code with a zero in
            ' first place shows as an empty box.
            TextBox_midalio_kb_code.Text = cfg_text(ARM_DISARM_PIN_ADDRESS_START, 0, 4)
            For i = 0 To 7
                ' Owner pins are packed 4 bytes apart, so owner 3 (i=2) starts 8 bytes after
                ' ARMDISARM_OWNER1_PIN_ADDRESS_START.
                owner_cfg(i).pin = cfg_text(ARMDISARM_OWNER1_PIN_ADDRESS_START + i * 4, 0, 4)
            Next
            TextBox_force_code.Text = cfg_text(FORCE_PIN_ADDRESS_START, 0, 4)
            '****************************************
            For j = 0 To 7
                ' In the one-byte masks, bit j belongs to input j. Extension boards have one byte
                ' each at start + board index.
                vxod_cfg(j).sms = cfg_bit(Config(ALARM_SMS_INPUT_ADDRESS_START), j)
                For i = 0 To 3
                    ext_vxod_cfg(i, j).sms = cfg_bit(Config(EXT_ALARM_SMS_VXOD_ADDRESS_START + i), j)
                Next
                ext0_vxod_cfg(j).sms = cfg_bit(Config(EXT0_ALARM_SMS_VXOD_ADDRESS_START), j)
                vxod_cfg(j).ring = cfg_bit(Config(ALARM_RING_INPUT_ADDRESS_START), j)
                For i = 0 To 3
                    ext_vxod_cfg(i, j).ring = cfg_bit(Config(EXT_ALARM_RING_VXOD_ADDRESS_START + i), j)
                Next
                ext0_vxod_cfg(j).ring = cfg_bit(Config(EXT0_ALARM_RING_VXOD_ADDRESS_START), j)
            Next
            ' маски радиодатчиков в двух байтах: 0-7 по адресу, 8-15 в следующем (2115, 2117)
            For i = 0 To 15
                ' For example, radio sensor 10 (i=9) is bit 1 of the second byte, because cfg_word
                ' puts that byte in bits 8 to 15.
                radio_cfg(i).sms = cfg_bit(cfg_word(ALARM_SMS_RF_ADDRESS_START), i)
                radio_cfg(i).ring = cfg_bit(cfg_word(ALARM_RING_RF_ADDRESS_START), i)
            Next
            For j = 0 To 7
                vxod_cfg(j).obriv = cfg_bit(Config(INPUT_OBRIV_ADDRESS_START), j)
            Next
            ' PLAY_END и RECORD_END - постоянные строки
            '*************************************************
            TextBox_tx_code.Text = to_bin(Config(SOCKET_CODE_ADDRESS_START), 5)
            '*************************************************
            For j = 8 To 9
                ' Tamper (index 8) takes bit 0 and power (index 9) takes bit 1 of these three
                ' bytes.
                vxod_cfg(j)._24h = cfg_bit(Config(_24H_ADDRESS_START), j - 8)
                vxod_cfg(j).sms = cfg_bit(Config(_SMS_ADDRESS_START), j - 8)
                vxod_cfg(j).ring = cfg_bit(Config(_RING_ADDRESS_START), j - 8)
            Next
            For j = 0 To 7
                vxod_cfg(j).kz_obriv_24h = cfg_bit(Config(KZ_OBRIV_24H_ADDRESS_START), j)
            Next
            '********************type board, vxod type: по два бита********************
            For i = 0 To 3
                ' Each board has a 2-bit field at bits 2i and 2i+1 of one byte. For example, &HE4
                ' (binary 11100100) gives boards 1 to 4 the types 0, 1, 2 and 3.
                ext_board_type(i) = (Config(EXT_TYPE_ADDRESS_START) >> (2 * i)) And 3
                For j = 0 To 7
                    ' Each board has two bytes of input types, four inputs per byte. Board 2 input
                    ' 7 (i=1, j=6) reads byte start + 3, shifted right by 4.
                    ext_vxod_cfg(i, j).type = (Config(EXT_VXOD_TYPE_ADDRESS_START + (i * 2) + j \ 4) >> (2 * (j Mod 4))) And 3
                Next
            Next
            For j = 0 To 7
                ' входы 4-7 ext0 - в следующем байте (3263)
                ext0_vxod_cfg(j).type = (Config(EXT0_VXOD_TYPE_ADDRESS_START + j \ 4) >> (2 * (j Mod 4))) And 3
            Next
            '**************************************************
            For j = 0 To 7
                ' Each of these bytes is a mask with bit j for owner, input or output j.
                vxod_cfg(j).kz = cfg_bit(Config(INPUT_KZ_ADDRESS_START), j)
                owner_cfg(j).timeout = cfg_bit(Config(NO_TIMEOUT_ADDRESS_START), j)
                owner_cfg(j).output = cfg_bit(Config(OUTPUT_BY_CALL_ADDRESS_START), j)
                owner_cfg(j).do_nothing = cfg_bit(Config(DO_NOTHING_BY_CALL_ADDRESS_START), j)
                vyxod_cfg(j).invert = cfg_bit(Config(OUTPUT_INVERT_ADDRESS_START), j)
                owner_cfg(j).arm_callback = cfg_bit(Config(ARM_CALLBACK_ADDRESS_START), j)
            Next
            ' The byte itself becomes the text, so a byte of 30 shows as "30".
            TextBox_jumming_beep.Text = Config(JAMMING_BEEP_ADDRESS_START)
            For j = 0 To 7
                owner_cfg(j).sms_jumming = cfg_bit(Config(GSM_JAMMING_SMS_ADDRESS_START), j)
                owner_cfg(j).sms_fraud = cfg_bit(Config(FRAUD_SMS_ADDRESS_START), j)
                owner_cfg(j).sms_first = cfg_bit(Config(SMS_FIRST_ADDRESS_START), j)
            Next
            ' протокол раньше серверов и портов: его обработчик их заполняет
            ComboBox_protocol.SelectedIndex = Config(GPRS_PROTOCOL_ADDRESS_START)
            ' The stored byte is taken directly as the item index.
            ComboBox_oxr_vxod_type.SelectedIndex = Config(OXR_INPUT_TYPE_ADDRESS_START)
            '******************t vxod********************
            For i = 0 To 15
                ' Hysteresis and output are raw single bytes per sensor, at start + sensor index.
                radio_cfg(i).hyst = Config(RF_TERMO_HYST_ADDRESS_START + i)
                radio_cfg(i).out = Config(RADIO_SENSOR_OUT_ADDRESS_START + i)
            Next
            For i = 0 To 7
                termo_cfg(i).hyst = Config(DS1820_HYST_ADDRESS_START + i)
                termo_cfg(i).out = Config(DS1820_SENSOR_OUT_ADDRESS_START + i)
            Next
            For i = 0 To 11
                IButton_cfg(i).out = Config(IBUTTON_OUT_ADDRESS_START + i)
            Next
            For i = 0 To 2
                adc_cfg(i).out = Config(ADC_OUT_ADDRESS_START + i)
                adc_cfg(i).filtr = Config(ADC_FILTR_ADDRESS_START + i)
            Next
            ' Output function and timetable are one byte per built-in output. load_vyxod sets the
            ' function first when the page is shown.
            For i = 0 To 7
                vyxod_cfg(i).func = Config(OUTPUT_MODE_ADDRESS_START + i)
                vyxod_cfg(i).timetable = Config(OUTPUT_TIMETABLE_ADDRESS_START + i)
            Next
            For i = 0 To 15
                ' Mode, group and timetable exist for 16 expert entries. show_node reaches entry
                ' sensor - 1 + (block - 1) * 8, so block 2 item 1 is index 8.
                expert_cfg(i).mode = Config(EXPERT_MODE_ADDRESS_START + i)
                expert_cfg(i).group = Config(EXPERT_GROUP_ADDRESS_START + i)
                expert_cfg(i).timetable = Config(EXPERT_TIMETABLE_ADDRESS_START + i)
            Next
            For i = 0 To 7
                ' старший байт в 1105 + 2i
                expert_cfg(i + 8).pulse = cfg_word(EXPERT_PULSE_ADDRESS_START + (i * 2))
                ' Sync is one byte with a bit for each of the first eight expert entries, which
                ' are the block 1 items.
                expert_cfg(i).sync = cfg_bit(Config(EXPERT_OUT_SYNC_ADDRESS_START), i)
            Next
            ' Timetables 1 to 6 have 3 bytes each, 24 hour bits as drawn by show_timetable. Bytes
            ' 1 and 2 of timetable 3 (i=2) come from 659 and 660.
            For i = 0 To 5 'перекачка timetable
                timetable_cfg(i).timetable(0) = Config(TIMETABLE_24_1_ADDRESS_START + i * 3 + 0)
                timetable_cfg(i).timetable(1) = Config(653 + i * 3)
                timetable_cfg(i).timetable(2) = Config(654 + i * 3)
            Next
            ' The two week timetables, 7 and 8, have 42 bytes each: 7 days of 6 bytes, or 48
            ' half-hour bits. Timetable 8 starts 42 bytes after timetable 7.
            For i = 0 To 1
                For j = 0 To 41
                    timetable_cfg(6 + i).timetable(j) = Config(TIMETABLE_24_7_1_ADDRESS_START + j + i * 42)
                Next
            Next

            ' Only a byte of exactly 1 checks these boxes; any other value, including 2 or 255,
            ' leaves them clear.
            CheckBox_sms_not_owner_denied.Checked = Config(SMS_NOT_OWNER_DENIED_ADDRESS_START) = 1
            CheckBox_dtmf_not_owner_denied.Checked = Config(DTMF_NOT_OWNER_DENIED_ADDRESS_START) = 1
            ' set_checks maps bit n of the mask to the (n+1)-th box passed.
            set_checks(Config(KB_GROUP_ADDRESS_START), CheckBox_input_group1, CheckBox_input_group2, CheckBox_input_group3, CheckBox_input_group4,
                       CheckBox_input_group5, CheckBox_input_group6, CheckBox_input_group7, CheckBox_input_group8)
            set_checks(Config(KB_MIDALIO_GROUP_ADDRESS_START), CheckBox_KB_group1, CheckBox_KB_group2, CheckBox_KB_group3, CheckBox_KB_group4,
                       CheckBox_KB_group5, CheckBox_KB_group6, CheckBox_KB_group7, CheckBox_KB_group8)
            For j = 0 To 7
                owner_cfg(j).sms_denied = cfg_bit(Config(SMS_OWNER_DENIED_ADDRESS_START), j)
                owner_cfg(j).dtmf_denied = cfg_bit(Config(DTMF_OWNER_DENIED_ADDRESS_START), j)
            Next
            '*****************balance, GPRS*******************************
            TextBox_balance_ussd.Text = cfg_text(BALANCE_USSD_ADDRESS_START, 0)
            ' The word value is converted to its decimal text.
            TextBox_balance_level.Text = cfg_word(BALANCE_LEVEL_ADDRESS_START) ' старший байт в 3907
            TextBox_APN.Text = cfg_text(APN_ADDRESS_START, 0)
            TextBox_gprs_username.Text = cfg_text(GPRS_USERNAME_ADDRESS_START, 0)
            TextBox_gprs_password.Text = cfg_text(GPRS_PASSWORD_ADDRESS_START, 0)
            TextBox_SSID.Text = cfg_text(SSID_WIFI_ADDRESS_START, 0)
            TextBox_wifi_password.Text = cfg_text(PASS_WIFI_ADDRESS_START, 0)
            TextBox_Server1.Text = cfg_text(SERVER_1_ADDRESS_START, 0)
            TextBox_Server2.Text = cfg_text(SERVER_2_ADDRESS_START, 0)
            TextBox_Port1.Text = cfg_text(PORT_1_ADDRESS_START, 0)
            TextBox_Port2.Text = cfg_text(PORT_2_ADDRESS_START, 0)
            TextBox_gprs_period.Text = cfg_word(GPRS_PERIOD_ADDRESS_START) ' 4081
            TextBox_Sirena_Len.Text = cfg_word(SIRENA_TIME_OUT_LEN_ADDRESS_START) ' 4083
            '*******************************************
            vxod_cfg(8).timeout = Config(TAMPER_TIME_OUT_LEN_ADDRESS_START)
            For j = 0 To 7
                vxod_cfg(j).timeout = Config(WIRE_TIME_OUT_LEN_ADDRESS_START + j)
            Next
            For j = 0 To 15
                radio_cfg(j).timeout = Config(RF_TIME_OUT_LEN_ADDRESS_START + j)
            Next
            For i = 0 To 7
                termo_cfg(i)._24h = cfg_bit(Config(TERMO_24H_ADDRESS_START), i)
            Next
            ' двухбайтные: младший по адресу, старший следом (3935, 3933, 4087)
            vxod_cfg(9).filtr = cfg_word(INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START)
            vxod_cfg(9).filtr_low = cfg_word(INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START)
            vxod_cfg(8).filtr = cfg_word(INPUT_TAMPER_FILTR_LEN_ADDRESS_START)
            '*************пороги (3871, 811-821)************
            TextBox_external_bbp.Text = cfg_volt(EXTERNAL_BBP_ADDRESS_START)
            For i = 0 To 2
                adc_cfg(i).Vmin = cfg_volt(ADC_V_MIN_ADDRESS_START + i * 2)
                adc_cfg(i).Vmax = cfg_volt(ADC_V_MAX_ADDRESS_START + i * 2)
            Next
            '***************************************************
            For j = 0 To 7
                ' Built-in input filters are two-byte words, while the extension and ext0 filters
                ' further down are single bytes.
                vxod_cfg(j).filtr = cfg_word(INPUT_FILTR_LEN_ADDRESS_START + j * 2) ' 3937 + 2j
                vxod_cfg(j).type = Config(VXOD_TYPE_ADDRESS_START + j)
                vxod_cfg(j).mode = Config(VXOD_MODE_ADDRESS_START + j)
            Next
            '***************************************************
            For i = 0 To 3
                For j = 0 To 7
                    ' Per-input extension settings are 8 bytes per board at i * 8 + j. Board 3
                    ' input 6 (i=2, j=5) is offset 21.
                    ext_vxod_cfg(i, j).mode = Config(EXT_VXOD_MODE_ADDRESS_START + i * 8 + j)
                    ext_vxod_cfg(i, j).timeout = Config(EXT_VXOD_TIMEOUT_LEN_ADDRESS_START + i * 8 + j)
                    ext_vxod_cfg(i, j).delay = Config(EXT_VXOD_DELAY_ADDRESS_START + i * 8 + j)
                    ext_vxod_cfg(i, j).group = cfg_mask(Config(EXT_VXOD_GROUP_ADDRESS_START + i * 8 + j))
                    ext_vxod_cfg(i, j).filtr = Config(EXT_VXOD_FILTR_LEN_ADDRESS_START + i * 8 + j)
                    ext_vyxod_cfg(i, j).func = Config(EXT_OUTPUT_MODE_ADDRESS_START + i * 8 + j)
                    ' Only boards 1 and 2 have a stored output timetable; boards 3 and 4 keep
                    ' whatever timetable value their fields already held.
                    If i < 2 Then ext_vyxod_cfg(i, j).timetable = Config(EXT1_OUTPUT_TIMETABLE_ADDRESS_START + i * 8 + j)
                    ext_vyxod_cfg(i, j).group = cfg_mask(Config(EXT_OUTPUT_GROUP_ADDRESS_START + i * 8 + j))
                    ' Pulse lengths are words, 16 bytes per board, so board 2 output 3 (i=1, j=2)
                    ' is at offset 20.
                    ext_vyxod_cfg(i, j).pulse_len = cfg_word(EXT_OUTPUT_PULSE_ADDRESS_START + (i * 8 * 2) + j * 2)
                    ' Invert uses one mask byte per board, with bit j for output j.
                    ext_vyxod_cfg(i, j).invert = cfg_bit(Config(EXT_OUTPUT_INVERT_ADDRESS_START + i), j)
                Next
            Next
            '*********************************************************
            ComboBox_acc_capacity.SelectedIndex = Config(EXT0_ACC_CAPACITY_ADDRESS_START)
            For j = 0 To 7
                ext0_vxod_cfg(j).mode = Config(EXT0_VXOD_MODE_ADDRESS_START + j)
                ext0_vxod_cfg(j).timeout = Config(EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START + j)
                ext0_vxod_cfg(j).delay = Config(EXT0_VXOD_DELAY_ADDRESS_START + j)
                ext0_vxod_cfg(j).group = cfg_mask(Config(EXT0_VXOD_GROUP_ADDRESS_START + j))
                ext0_vxod_cfg(j).filtr = Config(EXT0_VXOD_FILTR_LEN_ADDRESS_START + j)
                ' These fields correspond to the extension ones but without a board index. ext0
                ' outputs do have a timetable field, although load_vyxod does not show it for the
                ' "_ext0" suffix.
                ext0_vyxod_cfg(j).func = Config(EXT0_OUTPUT_MODE_ADDRESS_START + j)
                ext0_vyxod_cfg(j).timetable = Config(EXT0_OUTPUT_TIMETABLE_ADDRESS_START + j)
                ext0_vyxod_cfg(j).group = cfg_mask(Config(EXT0_OUTPUT_GROUP_ADDRESS_START + j))
                ext0_vyxod_cfg(j).pulse_len = cfg_word(EXT0_OUTPUT_PULSE_ADDRESS_START + j * 2) ' 913 + 2j
                ext0_vyxod_cfg(j).invert = cfg_bit(Config(EXT0_OUTPUT_INVERT_ADDRESS_START), j)
                vyxod_cfg(j).pulse_len = cfg_word(OUTPUT_TIME_OUT_LEN_ADDRESS_START + j * 2) ' 3917 + 2j
            Next
            ' Code and number cover 32 expert entries, while mode, group and timetable above cover
            ' 16.
            For j = 0 To 31
                expert_cfg(j).code = Config(EXPERT_CODE_ADDRESS_START + j)
                expert_cfg(j).number = Config(EXPERT_NUMBER_ADDRESS_START + j)
            Next
            For j = 0 To 7
                vyxod_cfg(j).group = cfg_mask(Config(OUTPUT_GROUP_ADDRESS_START + j))
            Next
            For j = 0 To 2
                adc_cfg(j).group = cfg_mask(Config(ADC_GROUP_ADDRESS_START + j))
            Next
            For j = 0 To 15
                ' Each remote button (arm, disarm, home) has its own group mask byte per radio
                ' sensor, which load_group turns into eight boxes.
                radio_cfg(j).arm_group = cfg_mask(Config(RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START + j))
                radio_cfg(j).disarm_group = cfg_mask(Config(RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START + j))
                radio_cfg(j).home_group = cfg_mask(Config(RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START + j))
                ' двухбайтные маски, старший байт следом (3605, 2175)
                radio_cfg(j).proxodnoi = cfg_bit(cfg_word(RADIO_PROXODNOY_ADDRESS_START), j)
                ' As with the sms and ring masks, radio sensors 9 to 16 read bits 8 to 15 from the
                ' second byte.
                radio_cfg(j).ohlazhdenie = cfg_bit(cfg_word(RADIO_FREEZ_ADDRESS_START), j)
            Next
            ' Only bits 0 to 11 of the word are read, one per key.
            For i = 0 To 11
                ' 3255: ключи 8-11, бит &H80 всегда взведён
                IButton_cfg(i).multimode = cfg_bit(cfg_word(IBUTTON_MULTIMODE_ADDRESS_START), i)
            Next
            For i = 0 To 7
                termo_cfg(i).silent = cfg_bit(Config(TERMO_SILENT_ADDRESS_START), i)
                termo_cfg(i).ohlazhdenie = cfg_bit(Config(_1WIRE_FREEZ_ADDRESS_START), i)
                vxod_cfg(i).norma_event = cfg_bit(Config(INPUT_NORMA_EVENT_ADDRESS_START), i)
                vxod_cfg(i).invert = cfg_bit(Config(INPUT_INVERT_ADDRESS_START), i)
                vxod_cfg(i).proxodnoi = cfg_bit(Config(VXOD_PROXODNOY_ADDRESS_START), i)
            Next
            ' One mask byte per board for each flag, with bit j for input j.
            For i = 0 To 3
                For j = 0 To 7
                    ext_vxod_cfg(i, j).proxodnoi = cfg_bit(Config(EXT_VXOD_PROXODNOY_ADDRESS_START + i), j)
                    ext_vxod_cfg(i, j)._24h = cfg_bit(Config(EXT_VXOD_24H_ADDRESS_START + i), j)
                    ext_vxod_cfg(i, j).silent = cfg_bit(Config(EXT_VXOD_SILENT_ADDRESS_START + i), j)
                    ext_vxod_cfg(i, j).invert = cfg_bit(Config(EXT_VXOD_INVERT_ADDRESS_START + i), j)
                    ext_vxod_cfg(i, j).norma_event = cfg_bit(Config(EXT_VXOD_NORMA_EVENT_ADDRESS_START + i), j)
                    ext_vxod_cfg(i, j).kz_obriv_24h = cfg_bit(Config(EXT_VXOD_KZ_OBRIV_ADDRESS_START + i), j)
                Next
            Next
            For i = 0 To 7
                ext0_vxod_cfg(i).proxodnoi = cfg_bit(Config(EXT0_VXOD_PROXODNOY_ADDRESS_START), i)
                ext0_vxod_cfg(i)._24h = cfg_bit(Config(EXT0_VXOD_24H_ADDRESS_START), i)
                ' show_node shows these activate flags on the other kind of page. On output pages,
                ' CheckBox_in_active is the inverse of the ext0 output flag, and on ext0 input
                ' pages, CheckBox_out_active is the inverse of the ext0 input flag.
                ext0_vyxod_cfg(i).activate = cfg_bit(Config(EXT0_OUT_ACTIVE_ADDRESS_START), i)
                ext0_vxod_cfg(i).activate = cfg_bit(Config(EXT0_IN_ACTIVE_ADDRESS_START), i)
                ext0_vxod_cfg(i).silent = cfg_bit(Config(EXT0_VXOD_SILENT_ADDRESS_START), i)
                ext0_vxod_cfg(i).invert = cfg_bit(Config(EXT0_VXOD_INVERT_ADDRESS_START), i)
                ext0_vxod_cfg(i).norma_event = cfg_bit(Config(EXT0_VXOD_NORMA_EVENT_ADDRESS_START), i)
                ext0_vxod_cfg(i).kz_obriv_24h = cfg_bit(Config(EXT0_VXOD_KZ_OBRIV_ADDRESS_START), i)
            Next
            '**********************************************
            ' записи по 4 байта от 4100: номер слова в j+3, j+2, значения в j+1, j+0;
            ' телефоны и коды датчиков есть только заданные, поэтому сначала пустые
            For i = 0 To 7
                ' The record loop only appends to phones and codes, and only for records that are
                ' present. Clearing them first stops a second load from adding onto the previous
                ' text.
                owner_cfg(i).phone = ""
                termo_cfg(i).code = ""
            Next
            For i = 0 To 11
                IButton_cfg(i).code = ""
            Next
            For i = 0 To 15
                radio_cfg(i).code = ""
            Next
            ' Each record is 4 bytes. Its number is the word at j+2, and its two value bytes are
            ' at j+1 and j+0.
            j = 4100
            w = cfg_word(j + 2)
            ' за последней записью (IN_7_8_GROUP_W) - заполнитель
            Do While w <= IN_7_8_GROUP_W
                ' a is the first value byte (j+1) and b the second (j+0). Every case takes a
                ' before b.
                Dim a As Byte = Config(j + 1)
                Dim b As Byte = Config(j + 0)
                Select Case w
                    Case PIN_CODE_W1
                        ' W1 replaces the text and W2 appends to it, so W1 must come before W2 in
                        ' the records or the code ends up doubled.
                        TextBox_code.Text = Chr(a) & Chr(b)
                    Case PIN_CODE_W2
                        TextBox_code.Text = TextBox_code.Text & Chr(a) & Chr(b)
                    ' Each owner has 8 phone records of two characters each. For example, record
                    ' OWNER1_PHONE_W1 + 11 belongs to owner index 1.
                    Case OWNER1_PHONE_W1 To OWNER8_PHONE_W8
                        ' по 8 записей на пользователя, нечётный последний символ с 0
                        i = (w - OWNER1_PHONE_W1) \ 8
                        owner_cfg(i).phone = owner_cfg(i).phone & Chr(a)
                        ' A zero second byte ends a phone of odd length and adds nothing.
                        If b <> 0 Then owner_cfg(i).phone = owner_cfg(i).phone & Chr(b)
                    Case MODE_FLAGS_W
                        ' Bits 5 to 0 of a are the mode flags, with the clear-buffer flag stored
                        ' inverted. b is the armed-groups mask.
                        CheckBox_block_arm.Checked = cfg_bit(a, 5)
                        CheckBox_arm_wireless_control.Checked = cfg_bit(a, 4)
                        CheckBox_clear_buffer.Checked = Not cfg_bit(a, 3)
                        CheckBox_arm_wire_control.Checked = cfg_bit(a, 2)
                        CheckBox_gprs_on.Checked = cfg_bit(a, 1)
                        CheckBox_arm_silent.Checked = cfg_bit(a, 0)
                        set_checks(b, CheckBox_armed_gr1, CheckBox_armed_gr2, CheckBox_armed_gr3, CheckBox_armed_gr4,
                                   CheckBox_armed_gr5, CheckBox_armed_gr6, CheckBox_armed_gr7, CheckBox_armed_gr8)
                    Case OUTPUT_STATE_W
                        For i = 0 To 7
                            ' Output states come from b only; a is not used for this record.
                            vyxod_cfg(i).state = cfg_bit(b, i)
                        Next
                    Case RADIO_1_MIN_MAX_W To RADIO_16_MIN_MAX_W
                        ' Both bytes are signed, so a of 251 gives Tmin -5.
                        radio_cfg(w - RADIO_1_MIN_MAX_W).Tmin = cfg_sign(a)
                        radio_cfg(w - RADIO_1_MIN_MAX_W).Tmax = cfg_sign(b)
                    Case OWNER_1_2_GROUP_W To OWNER_7_8_GROUP_W
                        ' Record k of a pair range fills items 2k and 2k+1. The same layout is
                        ' used for iButtons, DS1820 sensors, radio sensors and inputs below.
                        i = (w - OWNER_1_2_GROUP_W) * 2
                        owner_cfg(i).group = cfg_mask(a)
                        owner_cfg(i + 1).group = cfg_mask(b)
                    Case DS1820_1_MIN_MAX_W To DS1820_8_MIN_MAX_W
                        termo_cfg(w - DS1820_1_MIN_MAX_W).Tmin = cfg_sign(a)
                        termo_cfg(w - DS1820_1_MIN_MAX_W).Tmax = cfg_sign(b)
                    Case DS1820_1_W1 To DS1820_8_W4
                        ' 4 записи на датчик, по порядку
                        i = (w - DS1820_1_W1) \ 4
                        termo_cfg(i).code = termo_cfg(i).code & cfg_hex(a) & cfg_hex(b)
                    Case IBUTTON_1_W1 To IBUTTON_12_W3
                        ' 3 записи на ключ, группы символов с конца кода
                        i = (w - IBUTTON_1_W1) \ 3
                        IButton_cfg(i).code = cfg_hex(b) & cfg_hex(a) & IButton_cfg(i).code
                    Case IBUTTON_1_2_GROUP_W To IBUTTON_11_12_GROUP_W
                        i = (w - IBUTTON_1_2_GROUP_W) * 2
                        IButton_cfg(i).group = cfg_mask(a)
                        IButton_cfg(i + 1).group = cfg_mask(b)
                    Case DS1820_1_2_GROUP_W To DS1820_7_8_GROUP_W
                        i = (w - DS1820_1_2_GROUP_W) * 2
                        termo_cfg(i).group = cfg_mask(a)
                        termo_cfg(i + 1).group = cfg_mask(b)
                    Case TAMPER_220_GROUP_W
                        vxod_cfg(8).group = cfg_mask(a)
                        vxod_cfg(9).group = cfg_mask(b)
                    Case SMS_ARM_DISARM_W
                        For i = 0 To 7
                            owner_cfg(i).sms_arm = cfg_bit(a, i)
                            owner_cfg(i).sms_disarm = cfg_bit(b, i)
                        Next
                    Case SMS_RING_W
                        For i = 0 To 7
                            owner_cfg(i).all_sms = cfg_bit(a, i)
                            owner_cfg(i).ring = cfg_bit(b, i)
                        Next
                    Case ANSWER_ARM_PARAMETER_W
                        For i = 0 To 7
                            owner_cfg(i).answer = cfg_bit(a, i)
                        Next
                        ' The low nibble of b is the 485 delay and the high nibble is the 1-Wire
                        ' delay; &H32 gives 2 and 3.
                        ComboBox_485_arm_delay.SelectedIndex = b Mod 16
                        ComboBox_1W_arm_delay.SelectedIndex = b \ 16
                    Case RADIO_1_2_GROUP_W To RADIO_15_16_GROUP_W
                        i = (w - RADIO_1_2_GROUP_W) * 2
                        radio_cfg(i).group = cfg_mask(a)
                        radio_cfg(i + 1).group = cfg_mask(b)
                    Case RADIO_1_W1 To RADIO_16_W2
                        ' Each radio code has 2 records, so 4 bytes or 8 hex digits, appended in
                        ' order.
                        i = (w - RADIO_1_W1) \ 2
                        radio_cfg(i).code = radio_cfg(i).code & cfg_hex(a) & cfg_hex(b)
                    Case DS1820_1_2_T_NAGREV_W To DS1820_7_8_T_NAGREV_W
                        i = (w - DS1820_1_2_T_NAGREV_W) * 2
                        ' cfg_tn turns NO_TEMPERATURE into 99 and other bytes into signed values.
                        termo_cfg(i).Tn = cfg_tn(a)
                        termo_cfg(i + 1).Tn = cfg_tn(b)
                    Case RADIO_1_2_T_NAGREV_W To RADIO_15_16_T_NAGREV_W
                        i = (w - RADIO_1_2_T_NAGREV_W) * 2
                        radio_cfg(i).Tn = cfg_tn(a)
                        radio_cfg(i + 1).Tn = cfg_tn(b)
                    Case IN_1_2_PARAMETER_W To IN_7_8_PARAMETER_W
                        i = (w - IN_1_2_PARAMETER_W) * 2
                        ' cfg_param writes silent, _24h and delay straight into the array element
                        ' through ByRef. For example, &HC5 sets silent and 24 h and gives a delay
                        ' of 5.
                        cfg_param(a, vxod_cfg(i).silent, vxod_cfg(i)._24h, vxod_cfg(i).delay)
                        cfg_param(b, vxod_cfg(i + 1).silent, vxod_cfg(i + 1)._24h, vxod_cfg(i + 1).delay)
                    Case RADIO_1_2_PARAMETER_W To RADIO_15_16_PARAMETER_W
                        i = (w - RADIO_1_2_PARAMETER_W) * 2
                        cfg_param(a, radio_cfg(i).silent, radio_cfg(i)._24h, radio_cfg(i).delay)
                        cfg_param(b, radio_cfg(i + 1).silent, radio_cfg(i + 1)._24h, radio_cfg(i + 1).delay)
                    Case IN_1_2_GROUP_W To IN_7_8_GROUP_W
                        i = (w - IN_1_2_GROUP_W) * 2
                        vxod_cfg(i).group = cfg_mask(a)
                        vxod_cfg(i + 1).group = cfg_mask(b)
                End Select
                ' The next record's number is read before the loop test.
                j = j + 4
                w = cfg_word(j + 2)
            Loop

            ' show_node reloads the current page from the new fields. Without this step the page
            ' would keep showing the previous config.
            If TreeView_Config.SelectedNode IsNot Nothing Then show_node(TreeView_Config.SelectedNode)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' двухбайтное значение: младший байт по адресу lo, старший в lo + 1
    Private Function cfg_word(ByVal lo As Integer) As Integer
        ' For example, Config(lo) = 16 and Config(lo + 1) = 2 give 528.
        Return Config(lo + 1) * 256 + Config(lo)
    End Function

    Private Function cfg_bit(ByVal mask As Integer, ByVal n As Integer) As Boolean
        ' n counts from 0 at the lowest bit, so bit 2 of 5 is True and bit 1 is False.
        Return ((mask >> n) And 1) = 1
    End Function

    ' маска групп: бит n - группа n + 1
    Private Function cfg_mask(ByVal mask As Integer) As Boolean()
        ' Dim g(7) gives the 8 elements 0 to 7, one per group.
        Dim g(7) As Boolean
        For n As Integer = 0 To 7
            g(n) = cfg_bit(mask, n)
        Next
        Return g
    End Function

    ''' <summary>
    ''' Exactly the first eight boxes are set; passing fewer than eight throws an
    ''' IndexOutOfRangeException, which the caller's Catch shows.
    ''' </summary>
    Private Sub set_checks(ByVal mask As Integer, ByVal ParamArray boxes() As CheckBox)
        For n As Integer = 0 To 7
            boxes(n).Checked = cfg_bit(mask, n)
        Next
    End Sub

    ' символы от addr до байта end_byte (10 у текстов, 0 у имён и строк)
    Private Function cfg_text(ByVal addr As Integer, ByVal end_byte As Byte, Optional ByVal max_len As Integer = 32) As String
        Dim s As String = ""
        ' Each byte becomes one character through Chr. For example, the bytes 65, 66, 10 with
        ' end_byte 10 give "AB". If the end byte never appears, exactly max_len characters are
        ' read.
        Do While Len(s) < max_len AndAlso Config(addr + Len(s)) <> end_byte
            s = s & Chr(Config(addr + Len(s)))
        Loop
        Return s
    End Function

    ' отрицательное значение записано как 256 + t
    Private Function cfg_sign(ByVal b As Integer) As Integer
        ' For example, 200 gives -56, and 127 stays 127.
        If b > 127 Then Return b - 256
        Return b
    End Function

    ' нагрев: 128 записан вместо 99 (не задан)
    Private Function cfg_tn(ByVal b As Integer) As Integer
        ' Bytes other than NO_TEMPERATURE are read as signed, so 246 gives -10.
        If b = NO_TEMPERATURE Then Return 99
        Return cfg_sign(b)
    End Function

    Private Function cfg_hex(ByVal b As Byte) As String
        ' Always two uppercase digits, so 10 gives "0A".
        Return b.ToString("X2")
    End Function

    ' байт параметров: &H80 silent, &H40 24 ч, задержка в младших битах
    Private Sub cfg_param(ByVal p As Integer, ByRef silent As Boolean, ByRef h24 As Boolean, ByRef delay As Integer)
        silent = cfg_bit(p, 7)
        h24 = cfg_bit(p, 6)
        ' Only the low 6 bits count, so the delay ranges from 0 to 63, and the two flag bits never
        ' leak into it.
        delay = p And &H3F
    End Sub

    ' порог: обратное к CInt(4095 * U / 328)
    Private Function cfg_volt(ByVal lo As Integer) As String
        ' CInt rounds to the nearest whole number, so 4095 gives 328 and 12 gives 1.
        Return CStr(CInt(cfg_word(lo) * 328 / 4095))
    End Function
End Class
