' Builds the device's configuration image in the Config byte array from the form's controls and
' from the settings arrays vxod_cfg, owner_cfg, radio_cfg and the like. Bytes below 4096 are
' cleared and then written at fixed addresses as texts, bit masks, single bytes and two-byte
' values split into high and low bytes. From 4100 upward it appends four-byte records, each a
' 16-bit word number plus two data bytes, at a running index. Short or malformed codes are
' replaced by defaults or removed, with a message box, and the correction is stored back. A
' closing XOR byte at 8192 covers every byte before it, so it must stay the last write.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form


    'формируется массив Config из данных полученных с других форм
    Private Sub refresh_config()
        ' Order matters in three places. The clears come before every write. Records are appended
        ' at one running index, so their order in the image follows the order of the statements.
        ' The checksum comes after everything it covers.
        Try
            ' i, j and k serve both as loop counters and as accumulators for packed bytes. After a
            ' For loop, k holds the end value plus one, and the text blocks use that as the
            ' position of their terminator. s and maska carry the two data bytes of paired
            ' records, and z collects the XOR checksum.
            Dim i, j, k, s As Integer
            Dim scod As String
            Dim maska As Integer
            Dim z As Byte

            ' Clearing first means that any flag, mask or text not written below reads as 0. An
            ' empty text field leaves its whole slot at 0.
            For j = 0 To 4096
                Config(j) = 0
            Next
            ' The upper part, where the records go, starts as 0xFF, so every record slot past the
            ' last one written stays 0xFF. Index 4096 falls in both loops. The second loop runs
            ' later, so that byte holds 0xFF until the explicit write below.
            For j = 4096 To 8192
                Config(j) = &HFF
            Next

            '********************общие настройки************************
            Config(4095) = &H12
            ' These fixed bytes, and the one at FLASH_VALIDITY_ADDRESS_START, do not come from the
            ' form. They are written after the clear so that they survive it.
            Config(4094) = &H34 'старт для проверки записи с настраиваемого модуля охраны
            Config(4093) = 86 'версия прошивки

            Config(FLASH_VALIDITY_ADDRESS_START) = &H78 'номер старта программы в запоминающем устройстве
            ' The four bytes 4096 to 4099 overwrite the 0xFF fill and sit just before the record
            ' list, which starts at 4100.
            Config(4096) = &H0 'таймаут подтверждения постановки снятия с охраны с кнопки
            Config(4097) = &H0           'количество проходов за время таймаута для снятия с охраны
            'таймаут для подтверждения команд в ПЦН
            Config(4098) = &HFF
            'таймаут для подтверждения команд с pda
            Config(4099) = &HFF

            ' Three check boxes are packed into one byte: tamper is bit 2, summer time is bit 1
            ' and time sync is bit 0. Tamper and time sync checked gives 4 + 1 = 5.
            i = 0
            If CheckBox_tamper.Checked = True Then i = i + 4
            If CheckBox_timezone_summer.Checked = True Then i = i + 2
            If CheckBox_time_sync.Checked = True Then i = i + 1
            Config(EXTRA_CONFIG_ADDRESS_START) = i
            'timezone
            i = ComboBox_timezone.SelectedIndex
            ' An index at or below 12 maps to (12 - index) * 4. Above it, the index maps to 256
            ' minus (index - 12) * 4, which is the one-byte form of a negative value. Example:
            ' index 14 gives 248, the byte for -8. With nothing selected the index is -1, and the
            ' first branch gives 52.
            If i <= 12 Then
                i = (12 - i) * 4
            Else
                i = (256 - (i - 12) * 4)
            End If
            Config(TIMEZONE_ADDRESS_START) = i

            ' Four boards of eight inputs, with two 16-byte slots per input, fill 4 × 8 × 2 × 16 =
            ' 1024 bytes from EXT_TEXT_ADDRESS_START.
            For i = 0 To 3
                For j = 0 To 7
                    For k = 0 To ext_vxod_cfg(i, j).vxod_ok.Length - 1
                        ' Each external board input has two 16-byte text slots: the OK text at
                        ' (2*(j + 8i))*16 and the second text 16 bytes later. Example: board 1,
                        ' input 2 is index 10, with slots at offsets 320 and 336. The text, the
                        ' byte 10 and the 0 byte must fit in 16 bytes, so a text may hold at
                        ' most 14 characters. Asc gives the character's code in the Windows ANSI
                        ' code page, so non-Latin texts depend on that code page.
                        Config(EXT_TEXT_ADDRESS_START + (2 * (j + i * 8) * 16) + k) = Asc(Mid(ext_vxod_cfg(i, j).vxod_ok, k + 1, 1))
                    Next
                    ' After the For loop k equals the text length, so the byte 10 lands
                    ' right after the last character. An empty text puts it at offset 0 of the
                    ' slot.
                    Config(EXT_TEXT_ADDRESS_START + (2 * (j + i * 8) * 16) + k) = 10
                    ' k now points past the 10, so the 0 follows it. The text "ABC" fills offsets
                    ' 0 to 4 of its slot with the three character codes, then 10, then 0.
                    k = k + 1
                    Config(EXT_TEXT_ADDRESS_START + (2 * (j + i * 8) * 16) + k) = &H0
                    ' This loop restarts k at 0, so the second text begins at the start of the
                    ' next 16-byte slot, whatever the length of the first text.
                    For k = 0 To ext_vxod_cfg(i, j).vxod_no.Length - 1
                        Config(EXT_TEXT_ADDRESS_START + ((2 * (j + i * 8) + 1) * 16) + k) = Asc(Mid(ext_vxod_cfg(i, j).vxod_no, k + 1, 1))
                    Next
                    Config(EXT_TEXT_ADDRESS_START + ((2 * (j + i * 8) + 1) * 16) + k) = 10
                    k = k + 1
                    Config(EXT_TEXT_ADDRESS_START + ((2 * (j + i * 8) + 1) * 16) + k) = &H0
                Next
            Next
            ' Each onboard input owns a 64-byte block, with its first text at 64j and its second
            ' at 64j + 32. Input 3 (j = 2) uses offsets 128 and 160.
            For j = 0 To 7
                For k = 0 To vxod_cfg(j).vxod_ok.Length - 1
                    Config((2 * j * 32 + 0) + k) = Asc(Mid(vxod_cfg(j).vxod_ok, k + 1, 1))
                Next
                ' The terminator pair needs two bytes after the text. A 14-character text puts its
                ' 10 at offset 14 and its 0 at offset 15.
                Config((2 * j * 32 + 0) + k) = 10
                k = k + 1
                Config((2 * j * 32 + 0) + k) = &H0
                For k = 0 To vxod_cfg(j).vxod_no.Length - 1
                    Config(((2 * j + 1) * 32 + 0) + k) = Asc(Mid(vxod_cfg(j).vxod_no, k + 1, 1))
                Next
                Config(((2 * j + 1) * 32 + 0) + k) = 10
                k = k + 1
                Config(((2 * j + 1) * 32 + 0) + k) = &H0
            Next
            ' The ext0 texts go 16 bytes into each onboard 32-byte slot, so the ext0 texts of
            ' input 3 sit at 144 and 176. This loop runs after the onboard one, so it overwrites
            ' any onboard text that reaches offset 16. Onboard texts must therefore stay at 14
            ' characters or fewer. The eight inputs together use bytes 0 to 511.
            For j = 0 To 7
                For k = 0 To ext0_vxod_cfg(j).vxod_ok.Length - 1
                    Config((2 * j * 32 + 0) + k + 16) = Asc(Mid(ext0_vxod_cfg(j).vxod_ok, k + 1, 1))
                Next
                Config((2 * j * 32 + 0) + k + 16) = 10
                k = k + 1
                Config((2 * j * 32 + 0) + k + 16) = &H0
                For k = 0 To ext0_vxod_cfg(j).vxod_no.Length - 1
                    Config(((2 * j + 1) * 32 + 0) + k + 16) = Asc(Mid(ext0_vxod_cfg(j).vxod_no, k + 1, 1))
                Next
                Config(((2 * j + 1) * 32 + 0) + k + 16) = 10
                k = k + 1
                Config(((2 * j + 1) * 32 + 0) + k + 16) = &H0
            Next
            ' Fixed texts, not taken from the form, in 32-byte slots from 896 upward. Each text is
            ' followed by the byte 10 and a 0.
            scod = "T-KB1 TREVOGA"
            ' The fixed texts follow the same pattern as the input texts: the characters, then the
            ' 10 at the index k reached after the loop, then a 0 one byte further on.
            For k = 0 To scod.Length - 1
                Config(896 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(896 + k) = 10
            k = k + 1
            Config(896 + k) = &H0

            ' 928 is 896 + 32, the next slot. The four slots from 896 end at 1023.
            scod = "T-KB1 NORMA"
            For k = 0 To scod.Length - 1
                Config(928 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(928 + k) = 10
            k = k + 1
            Config(928 + k) = &H0

            scod = "T-KB2 TREVOGA"
            For k = 0 To scod.Length - 1
                Config(960 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(960 + k) = 10
            k = k + 1
            Config(960 + k) = &H0

            scod = "T-KB2 NORMA"
            For k = 0 To scod.Length - 1
                Config(992 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(992 + k) = 10
            k = k + 1
            Config(992 + k) = &H0
            'шаблон смс при поставновке с радиобрелка на охрану
            scod = "OHRANA ON"
            ' The next two fixed texts keep the 32-byte spacing, at 1024 and 1056.
            For k = 0 To scod.Length - 1
                Config(1024 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(1024 + k) = 10
            k = k + 1
            Config(1024 + k) = &H0
            'шаблон смс при поставновке с радиобрелка с охраны
            scod = "OHRANA OFF"
            For k = 0 To scod.Length - 1
                Config(1056 + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(1056 + k) = 10
            k = k + 1
            Config(1056 + k) = &H0
            'сообщение при нарушении основного питания
            For k = 0 To vxod_cfg(9).vxod_ok.Length - 1
                ' The three texts of vxod_cfg(9) take 32-byte slots at 1088, 1120 and 1152. Each
                ' slot allows 30 characters before the 10 and the 0.
                Config(1088 + k) = Asc(Mid(vxod_cfg(9).vxod_ok, k + 1, 1))
            Next
            Config(1088 + k) = 10
            k = k + 1
            Config(1088 + k) = &H0
            'сообщение при восстановлении основного питания
            For k = 0 To vxod_cfg(9).vxod_no.Length - 1
                Config(1120 + k) = Asc(Mid(vxod_cfg(9).vxod_no, k + 1, 1))
            Next
            Config(1120 + k) = 10
            k = k + 1
            Config(1120 + k) = &H0
            'сообщение при разряде основного питания
            For k = 0 To vxod_cfg(9).vxod_low.Length - 1
                Config(1152 + k) = Asc(Mid(vxod_cfg(9).vxod_low, k + 1, 1))
            Next
            Config(1152 + k) = 10
            k = k + 1
            Config(1152 + k) = &H0
            'далее 8-й вход для тампера
            'сообщение при восстановлении тампера
            For k = 0 To vxod_cfg(8).vxod_no.Length - 1
                ' For vxod_cfg(8), the vxod_no text goes first at 1184 and the vxod_ok text after
                ' it at 1216. This is the reverse of the order used for vxod_cfg(9) above.
                Config(1184 + k) = Asc(Mid(vxod_cfg(8).vxod_no, k + 1, 1))
            Next
            Config(1184 + k) = 10
            k = k + 1
            Config(1184 + k) = &H0
            'сообщение при нарушении тампера
            For k = 0 To vxod_cfg(8).vxod_ok.Length - 1
                Config(1216 + k) = Asc(Mid(vxod_cfg(8).vxod_ok, k + 1, 1))
            Next
            Config(1216 + k) = 10
            k = k + 1
            Config(1216 + k) = &H0


            ' Eight thermometer names, each starting at TERMO_NAME_START plus the index times
            ' TERMO_DS1820_NAME_LEN. With 24-byte slots, the third name (i = 2) starts 48 bytes
            ' in. An empty name leaves only the 0 at the start of its slot.
            For i = 0 To 7
                For k = 0 To termo_cfg(i).name.Length - 1
                    ' Names end with a single 0 byte and no byte 10. Thermometer and radio
                    ' names have 24-byte slots (23 characters); key and owner names have 16-byte
                    ' slots (15 characters). Lengths must stay within these limits to keep
                    ' neighbouring slots apart.
                    Config(TERMO_NAME_START + i * TERMO_DS1820_NAME_LEN + k) = Asc(Mid(termo_cfg(i).name, k + 1, 1))
                Next
                Config(TERMO_NAME_START + i * TERMO_DS1820_NAME_LEN + k) = &H0
            Next
            'имя iButton
            For i = 0 To 11
                ' Twelve key names in IBUTTON_NAME_LEN slots, with the same layout and terminator
                ' as the thermometer names.
                For k = 0 To IButton_cfg(i).name.Length - 1
                    Config(IBUTTON_NAME_START + i * IBUTTON_NAME_LEN + k) = Asc(Mid(IButton_cfg(i).name, k + 1, 1))
                Next
                Config(IBUTTON_NAME_START + i * IBUTTON_NAME_LEN + k) = &H0
            Next
            'имя и пин пользователей
            For i = 0 To 7
                ' Eight owner names. Their PIN codes are written separately further down, at
                ' ARMDISARM_OWNER1_PIN_ADDRESS_START.
                For k = 0 To owner_cfg(i).name.Length - 1
                    Config(OWNER_NAME_START + i * OWNER_NAME_LEN + k) = Asc(Mid(owner_cfg(i).name, k + 1, 1))
                Next
                Config(OWNER_NAME_START + i * OWNER_NAME_LEN + k) = &H0
            Next
            'имя радиоборков
            For i = 0 To 15
                ' Sixteen radio sensor names in RADIO_SENSOR_NAME_LEN slots. Radio sensor i starts
                ' i × RADIO_SENSOR_NAME_LEN bytes after RADIO_NAME_START.
                For k = 0 To radio_cfg(i).name.Length - 1
                    Config(RADIO_NAME_START + i * RADIO_SENSOR_NAME_LEN + k) = Asc(Mid(radio_cfg(i).name, k + 1, 1))
                Next
                Config(RADIO_NAME_START + i * RADIO_SENSOR_NAME_LEN + k) = &H0
            Next


            '********************************
            'ID
            If Len(TextBox_ID.Text) < 4 Then
                ' An empty ID also counts as too short. The corrected value is written back into
                ' the text box, so the form shows it and the next build does not warn again. An ID
                ' longer than four characters passes, and only its first four characters are used.
                scod = "Внимание!!!" & vbLf & "Неверно указан ""Код прибора"": " & TextBox_ID.Text & vbLf & _
                "Исправлено на значение: 0001"
                MsgBox(scod)
                TextBox_ID.Text = "0001"
            End If
            ' The length check above guarantees four characters here. Mid past the end of the text
            ' returns an empty string, and Asc of an empty string throws.
            For k = 0 To 3
                Config(DEVICE_ID_ADDRESS_START + k) = Asc(Mid(TextBox_ID.Text, k + 1, 1))
            Next

            ' An empty arm/disarm code is allowed and skips the write, leaving the four bytes at 0
            ' from the clear. Only a length of 1 to 3 is replaced by the default.
            If Len(TextBox_midalio_kb_code.Text) > 0 Then
                If Len(TextBox_midalio_kb_code.Text) < 4 Then
                    scod = "Внимание!!!" & vbLf & "Неверно указан ""Код постановки/снятия охраны"": " & TextBox_midalio_kb_code.Text & vbLf & _
                    "Исправлено на значение: 4321"
                    MsgBox(scod)
                    TextBox_midalio_kb_code.Text = "4321"
                End If
                For k = 0 To 3
                    Config(ARM_DISARM_PIN_ADDRESS_START + k) = Asc(Mid(TextBox_midalio_kb_code.Text, k + 1, 1))
                Next
            End If
            '**************************************
            'pin пользователей
            For i = 0 To 7
                ' Owner i gets four bytes at ARMDISARM_OWNER1_PIN_ADDRESS_START + 4i. An empty PIN
                ' leaves them at 0. A short PIN is replaced by the owner's number repeated four
                ' times, so owner 3 (i = 2) gets "3333".
                If Len(owner_cfg(i).pin) > 0 Then
                    If Len(owner_cfg(i).pin) < 4 Then
                        scod = "Внимание!!!" & vbLf & "Неверно указан ""Код постановки/снятия охраны"": " & owner_cfg(i).pin & vbLf & _
                        " для пользователя-" & (i + 1).ToString & _
                        ". Исправлено на значение: " & (i + 1).ToString & (i + 1).ToString & (i + 1).ToString & (i + 1).ToString
                        MsgBox(scod)
                        ' The corrected PIN is stored back in owner_cfg, so the rest of the
                        ' program sees the same value that went into the image.
                        owner_cfg(i).pin = (i + 1).ToString & (i + 1).ToString & (i + 1).ToString & (i + 1).ToString
                    End If
                    For k = 0 To 3
                        Config(ARMDISARM_OWNER1_PIN_ADDRESS_START + i * 4 + k) = Asc(Mid(owner_cfg(i).pin, k + 1, 1))
                    Next
                End If
            Next
            'force pin
            If Len(TextBox_force_code.Text) > 0 Then
                ' The forced code follows the same rule as the arm/disarm code: empty means
                ' nothing is written, a length of 1 to 3 becomes "0000", and longer codes keep
                ' their first four characters.
                If Len(TextBox_force_code.Text) < 4 Then
                    scod = "Внимание!!!" & vbLf & "Неверно указан ""Код под принуждением"": " & TextBox_force_code.Text & vbLf & _
                    "Исправлено на значение: 0000"
                    MsgBox(scod)
                    TextBox_force_code.Text = "0000"
                End If
                For k = 0 To 3
                    Config(FORCE_PIN_ADDRESS_START + k) = Asc(Mid(TextBox_force_code.Text, k + 1, 1))
                Next
            End If
            '****************************************
            i = 0
            ' One bit per onboard input, with index n at bit n. SMS on inputs 1 and 3 (indices 0
            ' and 2) gives 1 + 4 = 5.
            If vxod_cfg(7).sms = True Then i = i + &H80
            If vxod_cfg(6).sms = True Then i = i + &H40
            If vxod_cfg(5).sms = True Then i = i + &H20
            If vxod_cfg(4).sms = True Then i = i + &H10
            If vxod_cfg(3).sms = True Then i = i + &H8
            If vxod_cfg(2).sms = True Then i = i + &H4
            If vxod_cfg(1).sms = True Then i = i + &H2
            If vxod_cfg(0).sms = True Then i = i + &H1
            Config(ALARM_SMS_INPUT_ADDRESS_START) = i

            ' One SMS mask byte per external board, at EXT_ALARM_SMS_VXOD_ADDRESS_START + board
            ' index, with input j at bit j.
            For i = 0 To 3
                j = 0
                If ext_vxod_cfg(i, 7).sms = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).sms = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).sms = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).sms = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).sms = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).sms = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).sms = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).sms = True Then j = j + &H1
                Config(EXT_ALARM_SMS_VXOD_ADDRESS_START + i) = j
            Next
            ' The same mask for the ext0 inputs, in a single byte.
            j = 0
            If ext0_vxod_cfg(7).sms = True Then j = j + &H80
            If ext0_vxod_cfg(6).sms = True Then j = j + &H40
            If ext0_vxod_cfg(5).sms = True Then j = j + &H20
            If ext0_vxod_cfg(4).sms = True Then j = j + &H10
            If ext0_vxod_cfg(3).sms = True Then j = j + &H8
            If ext0_vxod_cfg(2).sms = True Then j = j + &H4
            If ext0_vxod_cfg(1).sms = True Then j = j + &H2
            If ext0_vxod_cfg(0).sms = True Then j = j + &H1
            Config(EXT0_ALARM_SMS_VXOD_ADDRESS_START) = j
            '****************************************
            i = 0
            ' The call masks use the same bit layout as the SMS masks above: onboard, then one
            ' byte per external board, then ext0.
            If vxod_cfg(7).ring = True Then i = i + &H80
            If vxod_cfg(6).ring = True Then i = i + &H40
            If vxod_cfg(5).ring = True Then i = i + &H20
            If vxod_cfg(4).ring = True Then i = i + &H10
            If vxod_cfg(3).ring = True Then i = i + &H8
            If vxod_cfg(2).ring = True Then i = i + &H4
            If vxod_cfg(1).ring = True Then i = i + &H2
            If vxod_cfg(0).ring = True Then i = i + &H1
            Config(ALARM_RING_INPUT_ADDRESS_START) = i

            For i = 0 To 3
                j = 0
                If ext_vxod_cfg(i, 7).ring = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).ring = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).ring = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).ring = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).ring = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).ring = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).ring = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).ring = True Then j = j + &H1
                Config(EXT_ALARM_RING_VXOD_ADDRESS_START + i) = j
            Next
            j = 0
            If ext0_vxod_cfg(7).ring = True Then j = j + &H80
            If ext0_vxod_cfg(6).ring = True Then j = j + &H40
            If ext0_vxod_cfg(5).ring = True Then j = j + &H20
            If ext0_vxod_cfg(4).ring = True Then j = j + &H10
            If ext0_vxod_cfg(3).ring = True Then j = j + &H8
            If ext0_vxod_cfg(2).ring = True Then j = j + &H4
            If ext0_vxod_cfg(1).ring = True Then j = j + &H2
            If ext0_vxod_cfg(0).ring = True Then j = j + &H1
            Config(EXT0_ALARM_RING_VXOD_ADDRESS_START) = j
            '***************************************
            i = 0
            ' Radio sensors 0 to 7 go into the named byte, with sensor n at bit n.
            If radio_cfg(7).sms = True Then i = i + &H80
            If radio_cfg(6).sms = True Then i = i + &H40
            If radio_cfg(5).sms = True Then i = i + &H20
            If radio_cfg(4).sms = True Then i = i + &H10
            If radio_cfg(3).sms = True Then i = i + &H8
            If radio_cfg(2).sms = True Then i = i + &H4
            If radio_cfg(1).sms = True Then i = i + &H2
            If radio_cfg(0).sms = True Then i = i + &H1
            Config(ALARM_SMS_RF_ADDRESS_START) = i
            ' Radio sensors 8 to 15 go into byte 2115, with sensor 8 at bit 0. SMS on sensor index
            ' 9 alone gives 2.
            i = 0
            If radio_cfg(15).sms = True Then i = i + &H80
            If radio_cfg(14).sms = True Then i = i + &H40
            If radio_cfg(13).sms = True Then i = i + &H20
            If radio_cfg(12).sms = True Then i = i + &H10
            If radio_cfg(11).sms = True Then i = i + &H8
            If radio_cfg(10).sms = True Then i = i + &H4
            If radio_cfg(9).sms = True Then i = i + &H2
            If radio_cfg(8).sms = True Then i = i + &H1
            Config(2115) = i
            '****************************************
            i = 0
            ' Call masks for the radio sensors, split the same way: 0 to 7 in the named byte and 8
            ' to 15 in byte 2117.
            If radio_cfg(7).ring = True Then i = i + &H80
            If radio_cfg(6).ring = True Then i = i + &H40
            If radio_cfg(5).ring = True Then i = i + &H20
            If radio_cfg(4).ring = True Then i = i + &H10
            If radio_cfg(3).ring = True Then i = i + &H8
            If radio_cfg(2).ring = True Then i = i + &H4
            If radio_cfg(1).ring = True Then i = i + &H2
            If radio_cfg(0).ring = True Then i = i + &H1
            Config(ALARM_RING_RF_ADDRESS_START) = i
            i = 0
            If radio_cfg(15).ring = True Then i = i + &H80
            If radio_cfg(14).ring = True Then i = i + &H40
            If radio_cfg(13).ring = True Then i = i + &H20
            If radio_cfg(12).ring = True Then i = i + &H10
            If radio_cfg(11).ring = True Then i = i + &H8
            If radio_cfg(10).ring = True Then i = i + &H4
            If radio_cfg(9).ring = True Then i = i + &H2
            If radio_cfg(8).ring = True Then i = i + &H1
            Config(2117) = i
            '****************************************
            i = 0
            ' The obriv flags of onboard inputs 0 to 7, one bit each.
            If vxod_cfg(7).obriv = True Then i = i + &H80
            If vxod_cfg(6).obriv = True Then i = i + &H40
            If vxod_cfg(5).obriv = True Then i = i + &H20
            If vxod_cfg(4).obriv = True Then i = i + &H10
            If vxod_cfg(3).obriv = True Then i = i + &H8
            If vxod_cfg(2).obriv = True Then i = i + &H4
            If vxod_cfg(1).obriv = True Then i = i + &H2
            If vxod_cfg(0).obriv = True Then i = i + &H1
            Config(INPUT_OBRIV_ADDRESS_START) = i

            '**************************************************
            '**************************************************
            scod = ".amr" & Chr(&H22) & "," & Chr(&H30) & "," & Chr(&H31) & Chr(&H30) & Chr(&H30)
            '**************************************************
            '**************************************************
            For k = 0 To scod.Length - 1
                ' This text ends with byte 13 and then 0, not with the 10 and 0 used by the input
                ' texts.
                Config(PLAY_END_ADDRESS_START + k) = Asc(Mid(scod, k + 1, 1))
            Next
            ' k equals scod.Length here, so the 13 sits right after the last character.
            Config(PLAY_END_ADDRESS_START + k) = &HD
            Config(PLAY_END_ADDRESS_START + k + 1) = 0
            '************************************************
            scod = ".amr" & Chr(&H22) & "," & Chr(&H30) & "," & Chr(&H33) & "," & Chr(&H30) & "," & Chr(&H30)
            '************************************************
            For k = 0 To scod.Length - 1
                ' The second command text is written the same way, with its own 13 and 0 after the
                ' last character.
                Config(RECORD_END_ADDRESS_START + k) = Asc(Mid(scod, k + 1, 1))
            Next
            Config(RECORD_END_ADDRESS_START + k) = &HD
            Config(RECORD_END_ADDRESS_START + k + 1) = 0
            '*************************************************
            If Len(TextBox_tx_code.Text) <> 5 Then
                ' The code must be exactly five characters. Longer codes are corrected too, not
                ' only shorter ones. Only the length is checked, not the characters themselves.
                scod = "Внимание!!!" & vbLf & "Неверно указан ""Код радиорозетки"": " & TextBox_tx_code.Text & vbLf & _
                "Исправлено на значение: 00000"
                MsgBox(scod)
                TextBox_tx_code.Text = "00000"
            End If
            ' Each "1" sets one bit, and the first character is the highest bit (0x10). "10110"
            ' gives 16 + 4 + 2 = 22. Any character other than "1" counts as 0.
            i = 0
            If Mid(TextBox_tx_code.Text, 1, 1) = "1" Then i = i + &H10
            If Mid(TextBox_tx_code.Text, 2, 1) = "1" Then i = i + &H8
            If Mid(TextBox_tx_code.Text, 3, 1) = "1" Then i = i + &H4
            If Mid(TextBox_tx_code.Text, 4, 1) = "1" Then i = i + &H2
            If Mid(TextBox_tx_code.Text, 5, 1) = "1" Then i = i + &H1
            Config(SOCKET_CODE_ADDRESS_START) = i
            '*************************************************
            i = 0
            ' These three bytes use only two bits each: bit 1 for vxod_cfg(9) and bit 0 for
            ' vxod_cfg(8).
            If vxod_cfg(9)._24h = True Then i = i + &H2
            If vxod_cfg(8)._24h = True Then i = i + &H1
            Config(_24H_ADDRESS_START) = i
            '*************************************************
            i = 0
            If vxod_cfg(9).sms = True Then i = i + &H2
            If vxod_cfg(8).sms = True Then i = i + &H1
            Config(_SMS_ADDRESS_START) = i
            '*************************************************
            i = 0
            If vxod_cfg(9).ring = True Then i = i + &H2
            If vxod_cfg(8).ring = True Then i = i + &H1
            Config(_RING_ADDRESS_START) = i
            '*************************************************
            i = 0
            ' The kz_obriv_24h flags of onboard inputs 0 to 7, with input n at bit n.
            If vxod_cfg(7).kz_obriv_24h = True Then i = i + &H80
            If vxod_cfg(6).kz_obriv_24h = True Then i = i + &H40
            If vxod_cfg(5).kz_obriv_24h = True Then i = i + &H20
            If vxod_cfg(4).kz_obriv_24h = True Then i = i + &H10
            If vxod_cfg(3).kz_obriv_24h = True Then i = i + &H8
            If vxod_cfg(2).kz_obriv_24h = True Then i = i + &H4
            If vxod_cfg(1).kz_obriv_24h = True Then i = i + &H2
            If vxod_cfg(0).kz_obriv_24h = True Then i = i + &H1
            Config(KZ_OBRIV_24H_ADDRESS_START) = i
            '********************type board********************************
            i = 0
            ' Two bits per board, with board 0 in bits 0 and 1 and board 3 in bits 6 and 7. Types
            ' 1, 2 and 3 map to 01, 10 and 11. Any other value, 0 included, leaves both bits
            ' clear. Types 1, 3, 0 and 2 for boards 0 to 3 give 0x01 + 0x0C + 0x80 = 141.
            If ext_board_type(3) = 3 Then i = i + &H80 + &H40
            If ext_board_type(3) = 2 Then i = i + &H80
            If ext_board_type(3) = 1 Then i = i + &H40
            If ext_board_type(2) = 3 Then i = i + &H20 + &H10
            If ext_board_type(2) = 2 Then i = i + &H20
            If ext_board_type(2) = 1 Then i = i + &H10
            If ext_board_type(1) = 3 Then i = i + &H8 + &H4
            If ext_board_type(1) = 2 Then i = i + &H8
            If ext_board_type(1) = 1 Then i = i + &H4
            If ext_board_type(0) = 3 Then i = i + &H2 + &H1
            If ext_board_type(0) = 2 Then i = i + &H2
            If ext_board_type(0) = 1 Then i = i + &H1
            Config(EXT_TYPE_ADDRESS_START) = i
            '********************vxod type********************************
            For i = 0 To 3
                ' Input types use the same two-bit code. Each board takes two bytes at
                ' EXT_VXOD_TYPE_ADDRESS_START + 2i: inputs 0 to 3 in the first byte and inputs 4
                ' to 7 in the second. Board 2 (i = 1) uses offsets 2 and 3.
                j = 0
                If ext_vxod_cfg(i, 3).type = 3 Then j = j + &H80 + &H40
                If ext_vxod_cfg(i, 3).type = 2 Then j = j + &H80
                If ext_vxod_cfg(i, 3).type = 1 Then j = j + &H40
                If ext_vxod_cfg(i, 2).type = 3 Then j = j + &H20 + &H10
                If ext_vxod_cfg(i, 2).type = 2 Then j = j + &H20
                If ext_vxod_cfg(i, 2).type = 1 Then j = j + &H10
                If ext_vxod_cfg(i, 1).type = 3 Then j = j + &H8 + &H4
                If ext_vxod_cfg(i, 1).type = 2 Then j = j + &H8
                If ext_vxod_cfg(i, 1).type = 1 Then j = j + &H4
                If ext_vxod_cfg(i, 0).type = 3 Then j = j + &H2 + &H1
                If ext_vxod_cfg(i, 0).type = 2 Then j = j + &H2
                If ext_vxod_cfg(i, 0).type = 1 Then j = j + &H1
                ' Input 0 sits in the lowest two bits of the first byte, and input 3 in the
                ' highest two.
                Config(EXT_VXOD_TYPE_ADDRESS_START + (i * 2) + 0) = j
                j = 0
                If ext_vxod_cfg(i, 7).type = 3 Then j = j + &H80 + &H40
                If ext_vxod_cfg(i, 7).type = 2 Then j = j + &H80
                If ext_vxod_cfg(i, 7).type = 1 Then j = j + &H40
                If ext_vxod_cfg(i, 6).type = 3 Then j = j + &H20 + &H10
                If ext_vxod_cfg(i, 6).type = 2 Then j = j + &H20
                If ext_vxod_cfg(i, 6).type = 1 Then j = j + &H10
                If ext_vxod_cfg(i, 5).type = 3 Then j = j + &H8 + &H4
                If ext_vxod_cfg(i, 5).type = 2 Then j = j + &H8
                If ext_vxod_cfg(i, 5).type = 1 Then j = j + &H4
                If ext_vxod_cfg(i, 4).type = 3 Then j = j + &H2 + &H1
                If ext_vxod_cfg(i, 4).type = 2 Then j = j + &H2
                If ext_vxod_cfg(i, 4).type = 1 Then j = j + &H1
                Config(EXT_VXOD_TYPE_ADDRESS_START + (i * 2) + 1) = j
            Next
            '********************vxod type ext0********************************
            j = 0
            ' The ext0 inputs use the same two-byte packing. Inputs 0 to 3 go to the named address
            ' and inputs 4 to 7 to byte 3263.
            If ext0_vxod_cfg(3).type = 3 Then j = j + &H80 + &H40
            If ext0_vxod_cfg(3).type = 2 Then j = j + &H80
            If ext0_vxod_cfg(3).type = 1 Then j = j + &H40
            If ext0_vxod_cfg(2).type = 3 Then j = j + &H20 + &H10
            If ext0_vxod_cfg(2).type = 2 Then j = j + &H20
            If ext0_vxod_cfg(2).type = 1 Then j = j + &H10
            If ext0_vxod_cfg(1).type = 3 Then j = j + &H8 + &H4
            If ext0_vxod_cfg(1).type = 2 Then j = j + &H8
            If ext0_vxod_cfg(1).type = 1 Then j = j + &H4
            If ext0_vxod_cfg(0).type = 3 Then j = j + &H2 + &H1
            If ext0_vxod_cfg(0).type = 2 Then j = j + &H2
            If ext0_vxod_cfg(0).type = 1 Then j = j + &H1
            Config(EXT0_VXOD_TYPE_ADDRESS_START) = j
            '********************vxod type ext0********************************
            j = 0
            If ext0_vxod_cfg(7).type = 3 Then j = j + &H80 + &H40
            If ext0_vxod_cfg(7).type = 2 Then j = j + &H80
            If ext0_vxod_cfg(7).type = 1 Then j = j + &H40
            If ext0_vxod_cfg(6).type = 3 Then j = j + &H20 + &H10
            If ext0_vxod_cfg(6).type = 2 Then j = j + &H20
            If ext0_vxod_cfg(6).type = 1 Then j = j + &H10
            If ext0_vxod_cfg(5).type = 3 Then j = j + &H8 + &H4
            If ext0_vxod_cfg(5).type = 2 Then j = j + &H8
            If ext0_vxod_cfg(5).type = 1 Then j = j + &H4
            If ext0_vxod_cfg(4).type = 3 Then j = j + &H2 + &H1
            If ext0_vxod_cfg(4).type = 2 Then j = j + &H2
            If ext0_vxod_cfg(4).type = 1 Then j = j + &H1
            Config(3263) = j
            '**************************************************
            i = 0
            ' The kz flags of onboard inputs 0 to 7, one bit each.
            If vxod_cfg(7).kz = True Then i = i + &H80
            If vxod_cfg(6).kz = True Then i = i + &H40
            If vxod_cfg(5).kz = True Then i = i + &H20
            If vxod_cfg(4).kz = True Then i = i + &H10
            If vxod_cfg(3).kz = True Then i = i + &H8
            If vxod_cfg(2).kz = True Then i = i + &H4
            If vxod_cfg(1).kz = True Then i = i + &H2
            If vxod_cfg(0).kz = True Then i = i + &H1
            Config(INPUT_KZ_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' Per-owner flags from here on use one byte for all eight owners, with owner index n
            ' at bit n.
            If owner_cfg(7).timeout = True Then i = i + &H80
            If owner_cfg(6).timeout = True Then i = i + &H40
            If owner_cfg(5).timeout = True Then i = i + &H20
            If owner_cfg(4).timeout = True Then i = i + &H10
            If owner_cfg(3).timeout = True Then i = i + &H8
            If owner_cfg(2).timeout = True Then i = i + &H4
            If owner_cfg(1).timeout = True Then i = i + &H2
            If owner_cfg(0).timeout = True Then i = i + &H1
            Config(NO_TIMEOUT_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' Owner output-by-call flags, one bit per owner.
            If owner_cfg(7).output = True Then i = i + &H80
            If owner_cfg(6).output = True Then i = i + &H40
            If owner_cfg(5).output = True Then i = i + &H20
            If owner_cfg(4).output = True Then i = i + &H10
            If owner_cfg(3).output = True Then i = i + &H8
            If owner_cfg(2).output = True Then i = i + &H4
            If owner_cfg(1).output = True Then i = i + &H2
            If owner_cfg(0).output = True Then i = i + &H1
            Config(OUTPUT_BY_CALL_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' Owner do_nothing flags, one bit per owner.
            If owner_cfg(7).do_nothing = True Then i = i + &H80
            If owner_cfg(6).do_nothing = True Then i = i + &H40
            If owner_cfg(5).do_nothing = True Then i = i + &H20
            If owner_cfg(4).do_nothing = True Then i = i + &H10
            If owner_cfg(3).do_nothing = True Then i = i + &H8
            If owner_cfg(2).do_nothing = True Then i = i + &H4
            If owner_cfg(1).do_nothing = True Then i = i + &H2
            If owner_cfg(0).do_nothing = True Then i = i + &H1
            Config(DO_NOTHING_BY_CALL_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' Output invert flags for the eight onboard outputs, with output n at bit n.
            If vyxod_cfg(7).invert = True Then i = i + &H80
            If vyxod_cfg(6).invert = True Then i = i + &H40
            If vyxod_cfg(5).invert = True Then i = i + &H20
            If vyxod_cfg(4).invert = True Then i = i + &H10
            If vyxod_cfg(3).invert = True Then i = i + &H8
            If vyxod_cfg(2).invert = True Then i = i + &H4
            If vyxod_cfg(1).invert = True Then i = i + &H2
            If vyxod_cfg(0).invert = True Then i = i + &H1
            Config(OUTPUT_INVERT_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' Owner arm_callback flags, one bit per owner.
            If owner_cfg(7).arm_callback = True Then i = i + &H80
            If owner_cfg(6).arm_callback = True Then i = i + &H40
            If owner_cfg(5).arm_callback = True Then i = i + &H20
            If owner_cfg(4).arm_callback = True Then i = i + &H10
            If owner_cfg(3).arm_callback = True Then i = i + &H8
            If owner_cfg(2).arm_callback = True Then i = i + &H4
            If owner_cfg(1).arm_callback = True Then i = i + &H2
            If owner_cfg(0).arm_callback = True Then i = i + &H1
            Config(ARM_CALLBACK_ADDRESS_START) = i
            '**************************************************
            '**************************************************
            Config(JAMMING_BEEP_ADDRESS_START) = CInt(TextBox_jumming_beep.Text)
            '**************************************************
            i = 0
            ' The jamming SMS mask, one bit per owner.
            If owner_cfg(7).sms_jumming = True Then i = i + &H80
            If owner_cfg(6).sms_jumming = True Then i = i + &H40
            If owner_cfg(5).sms_jumming = True Then i = i + &H20
            If owner_cfg(4).sms_jumming = True Then i = i + &H10
            If owner_cfg(3).sms_jumming = True Then i = i + &H8
            If owner_cfg(2).sms_jumming = True Then i = i + &H4
            If owner_cfg(1).sms_jumming = True Then i = i + &H2
            If owner_cfg(0).sms_jumming = True Then i = i + &H1
            Config(GSM_JAMMING_SMS_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' The fraud SMS mask, one bit per owner.
            If owner_cfg(7).sms_fraud = True Then i = i + &H80
            If owner_cfg(6).sms_fraud = True Then i = i + &H40
            If owner_cfg(5).sms_fraud = True Then i = i + &H20
            If owner_cfg(4).sms_fraud = True Then i = i + &H10
            If owner_cfg(3).sms_fraud = True Then i = i + &H8
            If owner_cfg(2).sms_fraud = True Then i = i + &H4
            If owner_cfg(1).sms_fraud = True Then i = i + &H2
            If owner_cfg(0).sms_fraud = True Then i = i + &H1
            Config(FRAUD_SMS_ADDRESS_START) = i
            '**************************************************
            i = 0
            ' The sms_first mask, one bit per owner.
            If owner_cfg(7).sms_first = True Then i = i + &H80
            If owner_cfg(6).sms_first = True Then i = i + &H40
            If owner_cfg(5).sms_first = True Then i = i + &H20
            If owner_cfg(4).sms_first = True Then i = i + &H10
            If owner_cfg(3).sms_first = True Then i = i + &H8
            If owner_cfg(2).sms_first = True Then i = i + &H4
            If owner_cfg(1).sms_first = True Then i = i + &H2
            If owner_cfg(0).sms_first = True Then i = i + &H1
            Config(SMS_FIRST_ADDRESS_START) = i
            '************GPRS PROTOCOL**************
            Config(GPRS_PROTOCOL_ADDRESS_START) = ComboBox_protocol.SelectedIndex
            '********************OXR type********************************
            Config(OXR_INPUT_TYPE_ADDRESS_START) = ComboBox_oxr_vxod_type.SelectedIndex
            '**************************************************
            '**************************************************
            '**************************************************
            '****************************************************************
            '******************t vxod********************
            For i = 0 To 15
                ' Per-device single bytes are copied from the arrays unchanged: 16 radio sensors,
                ' then 8 thermometers, 12 keys, 3 analog channels, 8 outputs and 16 expert
                ' entries. Each goes to base + index.
                Config(RF_TERMO_HYST_ADDRESS_START + i) = radio_cfg(i).hyst
            Next
            For i = 0 To 15
                Config(RADIO_SENSOR_OUT_ADDRESS_START + i) = radio_cfg(i).out
            Next
            For i = 0 To 7
                Config(DS1820_HYST_ADDRESS_START + i) = termo_cfg(i).hyst
            Next
            For i = 0 To 7
                Config(DS1820_SENSOR_OUT_ADDRESS_START + i) = termo_cfg(i).out
            Next
            For i = 0 To 11
                Config(IBUTTON_OUT_ADDRESS_START + i) = IButton_cfg(i).out
            Next
            ' Each of the three analog channels gets an output byte and a filter byte at the same
            ' offset in two separate tables.
            For i = 0 To 2
                Config(ADC_OUT_ADDRESS_START + i) = adc_cfg(i).out
                Config(ADC_FILTR_ADDRESS_START + i) = adc_cfg(i).filtr
            Next
            ' Each onboard output gets a mode byte and a timetable byte at the same offset in two
            ' tables.
            For i = 0 To 7
                Config(OUTPUT_MODE_ADDRESS_START + i) = vyxod_cfg(i).func
                Config(OUTPUT_TIMETABLE_ADDRESS_START + i) = vyxod_cfg(i).timetable
            Next
            ' Only expert entries 0 to 15 have mode, group and timetable bytes here. The code and
            ' number tables further down cover 32 entries.
            For i = 0 To 15
                Config(EXPERT_MODE_ADDRESS_START + i) = expert_cfg(i).mode
                Config(EXPERT_GROUP_ADDRESS_START + i) = expert_cfg(i).group
                Config(EXPERT_TIMETABLE_ADDRESS_START + i) = expert_cfg(i).timetable
            Next
            For i = 0 To 7
                ' Expert entries 8 to 15 carry a two-byte pulse length. The high byte goes to 1105
                ' + 2i and the low byte to EXPERT_PULSE_ADDRESS_START + 2i. A pulse of 300 gives 1
                ' and 44.
                Config(1105 + (i * 2)) = expert_cfg(i + 8).pulse \ 256
                Config(EXPERT_PULSE_ADDRESS_START + 0 + (i * 2)) = expert_cfg(i + 8).pulse Mod 256
            Next
            '**************************************************
            i = 0
            ' Sync flags exist only for expert entries 0 to 7, one bit each.
            If expert_cfg(7).sync = True Then i = i + &H80
            If expert_cfg(6).sync = True Then i = i + &H40
            If expert_cfg(5).sync = True Then i = i + &H20
            If expert_cfg(4).sync = True Then i = i + &H10
            If expert_cfg(3).sync = True Then i = i + &H8
            If expert_cfg(2).sync = True Then i = i + &H4
            If expert_cfg(1).sync = True Then i = i + &H2
            If expert_cfg(0).sync = True Then i = i + &H1
            Config(EXPERT_OUT_SYNC_ADDRESS_START) = i
            '******************************************************************************************
            For i = 0 To 5 'перекачка timetable
                ' Six three-byte schedules. The first byte of each goes to the named address + 3i,
                ' and the other two to 653 + 3i and 654 + 3i. Schedule 3 (i = 2) puts its last two
                ' bytes at 659 and 660.
                Config(TIMETABLE_24_1_ADDRESS_START + i * 3 + 0) = timetable_cfg(i).timetable(0)
                Config(653 + i * 3) = timetable_cfg(i).timetable(1)
                Config(654 + i * 3) = timetable_cfg(i).timetable(2)
            Next
            For i = 0 To 1
                ' timetable_cfg(6) and timetable_cfg(7) each need at least 42 entries in their
                ' timetable array.
                For j = 0 To 41
                    ' Two 42-byte schedules, the second right after the first.
                    Config(TIMETABLE_24_7_1_ADDRESS_START + j + i * 42) = timetable_cfg(6 + i).timetable(j)
                Next
            Next

            ' Each of these two options is stored as a whole byte, 1 when checked and 0 otherwise.
            j = 0
            If CheckBox_sms_not_owner_denied.Checked = True Then
                j = j + 1
            End If
            Config(SMS_NOT_OWNER_DENIED_ADDRESS_START) = j
            j = 0
            If CheckBox_dtmf_not_owner_denied.Checked = True Then
                j = j + 1
            End If
            Config(DTMF_NOT_OWNER_DENIED_ADDRESS_START) = j

            j = 0
            ' Eight group check boxes form one mask, with group 1 at bit 0 and group 8 at bit 7.
            ' Groups 1 and 8 checked gives 129.
            If CheckBox_input_group8.Checked = True Then
                j = j + &H80
            End If
            If CheckBox_input_group7.Checked = True Then
                j = j + &H40
            End If
            If CheckBox_input_group6.Checked = True Then
                j = j + &H20
            End If
            If CheckBox_input_group5.Checked = True Then
                j = j + &H10
            End If
            If CheckBox_input_group4.Checked = True Then
                j = j + &H8
            End If
            If CheckBox_input_group3.Checked = True Then
                j = j + &H4
            End If
            If CheckBox_input_group2.Checked = True Then
                j = j + &H2
            End If
            If CheckBox_input_group1.Checked = True Then
                j = j + &H1
            End If
            Config(KB_GROUP_ADDRESS_START) = j
            j = 0
            ' The second group mask uses the same numbering: CheckBox_KB_group1 is bit 0.
            If CheckBox_KB_group8.Checked = True Then
                j = j + &H80
            End If
            If CheckBox_KB_group7.Checked = True Then
                j = j + &H40
            End If
            If CheckBox_KB_group6.Checked = True Then
                j = j + &H20
            End If
            If CheckBox_KB_group5.Checked = True Then
                j = j + &H10
            End If
            If CheckBox_KB_group4.Checked = True Then
                j = j + &H8
            End If
            If CheckBox_KB_group3.Checked = True Then
                j = j + &H4
            End If
            If CheckBox_KB_group2.Checked = True Then
                j = j + &H2
            End If
            If CheckBox_KB_group1.Checked = True Then
                j = j + &H1
            End If
            Config(KB_MIDALIO_GROUP_ADDRESS_START) = j
            '**************************************************
            j = 0
            ' The sms_denied mask, one bit per owner.
            If owner_cfg(7).sms_denied = True Then j = j + &H80
            If owner_cfg(6).sms_denied = True Then j = j + &H40
            If owner_cfg(5).sms_denied = True Then j = j + &H20
            If owner_cfg(4).sms_denied = True Then j = j + &H10
            If owner_cfg(3).sms_denied = True Then j = j + &H8
            If owner_cfg(2).sms_denied = True Then j = j + &H4
            If owner_cfg(1).sms_denied = True Then j = j + &H2
            If owner_cfg(0).sms_denied = True Then j = j + &H1
            Config(SMS_OWNER_DENIED_ADDRESS_START) = j
            '**************************************************
            j = 0
            ' The dtmf_denied mask, one bit per owner.
            If owner_cfg(7).dtmf_denied = True Then j = j + &H80
            If owner_cfg(6).dtmf_denied = True Then j = j + &H40
            If owner_cfg(5).dtmf_denied = True Then j = j + &H20
            If owner_cfg(4).dtmf_denied = True Then j = j + &H10
            If owner_cfg(3).dtmf_denied = True Then j = j + &H8
            If owner_cfg(2).dtmf_denied = True Then j = j + &H4
            If owner_cfg(1).dtmf_denied = True Then j = j + &H2
            If owner_cfg(0).dtmf_denied = True Then j = j + &H1
            Config(DTMF_OWNER_DENIED_ADDRESS_START) = j
            '*******************************************************
            '*******************************************************
            '*****************balance*******************************
            '*******************************************************
            '*******************************************************
            For k = 0 To TextBox_balance_ussd.Text.Length - 1
                ' The USSD text and the network texts below end with a single 0 and no 10. Nothing
                ' here limits their length, so each one spans its length plus one byte from its
                ' start address.
                Config(BALANCE_USSD_ADDRESS_START + k) = Asc(Mid(TextBox_balance_ussd.Text, k + 1, 1))
            Next
            Config(BALANCE_USSD_ADDRESS_START + k) = &H0
            '*******************************************************
            Config(3907) = CInt(TextBox_balance_level.Text) \ 256
            ' CInt throws on an empty or non-numeric text and rounds fractions to the nearest even
            ' integer. The high byte goes to 3907 and the low byte to the named address. A level
            ' of 1000 gives 3 and 232.
            Config(BALANCE_LEVEL_ADDRESS_START) = CInt(TextBox_balance_level.Text) Mod 256
            '******************************************
            '******************************************
            For k = 0 To TextBox_APN.Text.Length - 1
                ' APN, GPRS user name and password, Wi-Fi SSID and password, two servers and two
                ' ports are all copied as typed, each followed by a 0.
                Config(APN_ADDRESS_START + k) = Asc(Mid(TextBox_APN.Text, k + 1, 1))
            Next
            Config(APN_ADDRESS_START + k) = &H0
            '*******************************************
            '*******************************************
            For k = 0 To TextBox_gprs_username.Text.Length - 1
                Config(GPRS_USERNAME_ADDRESS_START + k) = Asc(Mid(TextBox_gprs_username.Text, k + 1, 1))
            Next
            Config(GPRS_USERNAME_ADDRESS_START + k) = &H0
            '*******************************************
            '*******************************************
            For k = 0 To TextBox_gprs_password.Text.Length - 1
                Config(GPRS_PASSWORD_ADDRESS_START + k) = Asc(Mid(TextBox_gprs_password.Text, k + 1, 1))
            Next
            Config(GPRS_PASSWORD_ADDRESS_START + k) = &H0
            '*******************************************
            '*******************************************
            For k = 0 To TextBox_SSID.Text.Length - 1
                Config(SSID_WIFI_ADDRESS_START + k) = Asc(Mid(TextBox_SSID.Text, k + 1, 1))
            Next
            Config(SSID_WIFI_ADDRESS_START + k) = &H0
            '*******************************************
            '*******************************************
            For k = 0 To TextBox_wifi_password.Text.Length - 1
                Config(PASS_WIFI_ADDRESS_START + k) = Asc(Mid(TextBox_wifi_password.Text, k + 1, 1))
            Next
            Config(PASS_WIFI_ADDRESS_START + k) = &H0
            '********************************************
            '********************************************
            For k = 0 To TextBox_Server1.Text.Length - 1
                Config(SERVER_1_ADDRESS_START + k) = Asc(Mid(TextBox_Server1.Text, k + 1, 1))
            Next
            Config(SERVER_1_ADDRESS_START + k) = &H0
            '*******************************************
            '*******************************************
            For k = 0 To TextBox_Server2.Text.Length - 1
                Config(SERVER_2_ADDRESS_START + k) = Asc(Mid(TextBox_Server2.Text, k + 1, 1))
            Next
            Config(SERVER_2_ADDRESS_START + k) = &H0
            '*******************************************
            '********************************************
            For k = 0 To TextBox_Port1.Text.Length - 1
                Config(PORT_1_ADDRESS_START + k) = Asc(Mid(TextBox_Port1.Text, k + 1, 1))
            Next
            Config(PORT_1_ADDRESS_START + k) = &H0
            '*******************************************
            '********************************************
            For k = 0 To TextBox_Port2.Text.Length - 1
                Config(PORT_2_ADDRESS_START + k) = Asc(Mid(TextBox_Port2.Text, k + 1, 1))
            Next
            Config(PORT_2_ADDRESS_START + k) = &H0
            '*******************************************
            Config(4081) = CInt(TextBox_gprs_period.Text) \ 256
            ' The period is split into a high byte at 4081 and a low byte at the named address.
            ' 600 gives 2 and 88.
            Config(GPRS_PERIOD_ADDRESS_START) = CInt(TextBox_gprs_period.Text) Mod 256
            '******************************************
            Config(4083) = CInt(TextBox_Sirena_Len.Text) \ 256
            ' The siren length is split the same way, with its high byte at 4083.
            Config(SIRENA_TIME_OUT_LEN_ADDRESS_START) = CInt(TextBox_Sirena_Len.Text) Mod 256
            '*******************************************
            '*******************************************
            '*******************************************
            '*******************************************
            '*******************************************
            '*******************************************
            Config(TAMPER_TIME_OUT_LEN_ADDRESS_START) = vxod_cfg(8).timeout
            ' Single-byte timeouts: one for vxod_cfg(8) at TAMPER_TIME_OUT_LEN_ADDRESS_START, then
            ' onboard inputs 0 to 7, then radio sensors 0 to 15.
            For j = 0 To 7
                Config(WIRE_TIME_OUT_LEN_ADDRESS_START + j) = vxod_cfg(j).timeout
            Next
            For j = 0 To 15
                Config(RF_TIME_OUT_LEN_ADDRESS_START + j) = radio_cfg(j).timeout
            Next
            '*******************************************
            '********************
            '********************
            i = 0
            ' The thermometer _24h flags, with sensor n at bit n.
            If termo_cfg(7)._24h = True Then i = i + &H80
            If termo_cfg(6)._24h = True Then i = i + &H40
            If termo_cfg(5)._24h = True Then i = i + &H20
            If termo_cfg(4)._24h = True Then i = i + &H10
            If termo_cfg(3)._24h = True Then i = i + &H8
            If termo_cfg(2)._24h = True Then i = i + &H4
            If termo_cfg(1)._24h = True Then i = i + &H2
            If termo_cfg(0)._24h = True Then i = i + &H1
            Config(TERMO_24H_ADDRESS_START) = i
            '****************************************************
            '****************************************************
            Config(3935) = vxod_cfg(9).filtr \ 256
            ' The filter lengths of vxod_cfg(9) and vxod_cfg(8) are 16-bit values. Each high byte
            ' goes to a numbered index (3935, 3933, 4087) and each low byte to its named address.
            ' filtr and filtr_low of vxod_cfg(9) are kept separately.
            Config(INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START) = vxod_cfg(9).filtr Mod 256
            Config(3933) = vxod_cfg(9).filtr_low \ 256
            Config(INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START) = vxod_cfg(9).filtr_low Mod 256

            Config(4087) = vxod_cfg(8).filtr \ 256
            Config(INPUT_TAMPER_FILTR_LEN_ADDRESS_START) = vxod_cfg(8).filtr Mod 256
            '***************************************************
            '***************************************************
            '***************************************************
            '***************************************************
            Config(3871) = CInt(4095 * CDbl(TextBox_external_bbp.Text) / 328) \ 256
            ' The entered voltage is scaled by 4095 / 328 and rounded, then split into two bytes.
            ' 12 gives 49140 / 328 ≈ 149.8, rounded to 150, so the high byte is 0 and the low byte
            ' is 150. CDbl reads the text using the current culture's decimal separator.
            Config(EXTERNAL_BBP_ADDRESS_START) = CInt(4095 * CDbl(TextBox_external_bbp.Text) / 328) Mod 256
            'передаем пороги аналогового входа
            Config(811) = CInt(4095 * CDbl(adc_cfg(0).Vmin) / 328) \ 256
            ' The analog thresholds use the same scaling. Low bytes sit at even and high bytes at
            ' odd indices. Channels 1 and 2 use 812/813 and 814/815 for their minimum and 818/819
            ' and 820/821 for their maximum.
            Config(ADC_V_MIN_ADDRESS_START) = CInt(4095 * CDbl(adc_cfg(0).Vmin) / 328) Mod 256
            Config(813) = CInt(4095 * CDbl(adc_cfg(1).Vmin) / 328) \ 256
            Config(812) = CInt(4095 * CDbl(adc_cfg(1).Vmin) / 328) Mod 256
            Config(815) = CInt(4095 * CDbl(adc_cfg(2).Vmin) / 328) \ 256
            Config(814) = CInt(4095 * CDbl(adc_cfg(2).Vmin) / 328) Mod 256
            Config(817) = CInt(4095 * CDbl(adc_cfg(0).Vmax) / 328) \ 256
            Config(ADC_V_MAX_ADDRESS_START) = CInt(4095 * CDbl(adc_cfg(0).Vmax) / 328) Mod 256
            Config(819) = CInt(4095 * CDbl(adc_cfg(1).Vmax) / 328) \ 256
            Config(818) = CInt(4095 * CDbl(adc_cfg(1).Vmax) / 328) Mod 256
            Config(821) = CInt(4095 * CDbl(adc_cfg(2).Vmax) / 328) \ 256
            Config(820) = CInt(4095 * CDbl(adc_cfg(2).Vmax) / 328) Mod 256
            '***************************************************
            '***************************************************
            For j = 0 To 7
                ' Filter lengths of inputs 0 to 7 take two bytes each: the high byte at 3937 + 2j
                ' and the low byte at INPUT_FILTR_LEN_ADDRESS_START + 2j.
                Config(3937 + j * 2) = vxod_cfg(j).filtr \ 256
                Config(INPUT_FILTR_LEN_ADDRESS_START + j * 2) = vxod_cfg(j).filtr Mod 256
            Next
            ' Type and mode are stored one byte per onboard input, unchanged from vxod_cfg.
            For j = 0 To 7
                Config(VXOD_TYPE_ADDRESS_START + j) = vxod_cfg(j).type
            Next
            For j = 0 To 7
                Config(VXOD_MODE_ADDRESS_START + j) = vxod_cfg(j).mode
            Next
            '***************************************************
            '***************************************************
            For i = 0 To 3
                ' Each external input has five single-byte tables (mode, timeout, delay, group,
                ' filter), each indexed by board × 8 + input. Board 2 (i = 1), input 5 (j = 4)
                ' uses offset 12 in each table.
                For j = 0 To 7
                    Config(EXT_VXOD_MODE_ADDRESS_START + i * 8 + j) = ext_vxod_cfg(i, j).mode
                    Config(EXT_VXOD_TIMEOUT_LEN_ADDRESS_START + i * 8 + j) = ext_vxod_cfg(i, j).timeout
                    Config(EXT_VXOD_DELAY_ADDRESS_START + i * 8 + j) = ext_vxod_cfg(i, j).delay
                    ' k is reused here as the group accumulator, with group n at bit n. The text
                    ' loops that used k as a position are already done.
                    k = 0
                    If ext_vxod_cfg(i, j).group(7) = True Then k = k + &H80
                    If ext_vxod_cfg(i, j).group(6) = True Then k = k + &H40
                    If ext_vxod_cfg(i, j).group(5) = True Then k = k + &H20
                    If ext_vxod_cfg(i, j).group(4) = True Then k = k + &H10
                    If ext_vxod_cfg(i, j).group(3) = True Then k = k + &H8
                    If ext_vxod_cfg(i, j).group(2) = True Then k = k + &H4
                    If ext_vxod_cfg(i, j).group(1) = True Then k = k + &H2
                    If ext_vxod_cfg(i, j).group(0) = True Then k = k + &H1
                    Config(EXT_VXOD_GROUP_ADDRESS_START + i * 8 + j) = k
                    Config(EXT_VXOD_FILTR_LEN_ADDRESS_START + i * 8 + j) = ext_vxod_cfg(i, j).filtr
                Next
                ' Output tables for each board use the same board × 8 + output offset as the input
                ' tables.
                For j = 0 To 7
                    Config(EXT_OUTPUT_MODE_ADDRESS_START + i * 8 + j) = ext_vyxod_cfg(i, j).func
                    ' Only boards 0 and 1 have an output timetable table, so the offset here runs
                    ' from 0 to 15.
                    If i < 2 Then Config(EXT1_OUTPUT_TIMETABLE_ADDRESS_START + i * 8 + j) = ext_vyxod_cfg(i, j).timetable
                    k = 0
                    If ext_vyxod_cfg(i, j).group(7) = True Then k = k + &H80
                    If ext_vyxod_cfg(i, j).group(6) = True Then k = k + &H40
                    If ext_vyxod_cfg(i, j).group(5) = True Then k = k + &H20
                    If ext_vyxod_cfg(i, j).group(4) = True Then k = k + &H10
                    If ext_vyxod_cfg(i, j).group(3) = True Then k = k + &H8
                    If ext_vyxod_cfg(i, j).group(2) = True Then k = k + &H4
                    If ext_vyxod_cfg(i, j).group(1) = True Then k = k + &H2
                    If ext_vyxod_cfg(i, j).group(0) = True Then k = k + &H1
                    Config(EXT_OUTPUT_GROUP_ADDRESS_START + i * 8 + j) = k
                    ' Each output pulse length takes two bytes, low first: the low byte at base +
                    ' 16i + 2j and the high byte one above it. Board 2 (i = 1), output 3 (j = 2)
                    ' with a pulse of 1000 gets 232 at base + 20 and 3 at base + 21.
                    Config(EXT_OUTPUT_PULSE_ADDRESS_START + (i * 8 * 2) + 1 + j * 2) = ext_vyxod_cfg(i, j).pulse_len \ 256
                    Config(EXT_OUTPUT_PULSE_ADDRESS_START + (i * 8 * 2) + 0 + j * 2) = ext_vyxod_cfg(i, j).pulse_len Mod 256
                Next
                ' One invert mask per board, with output j at bit j, at
                ' EXT_OUTPUT_INVERT_ADDRESS_START + i.
                k = 0
                If ext_vyxod_cfg(i, 7).invert = True Then k = k + &H80
                If ext_vyxod_cfg(i, 6).invert = True Then k = k + &H40
                If ext_vyxod_cfg(i, 5).invert = True Then k = k + &H20
                If ext_vyxod_cfg(i, 4).invert = True Then k = k + &H10
                If ext_vyxod_cfg(i, 3).invert = True Then k = k + &H8
                If ext_vyxod_cfg(i, 2).invert = True Then k = k + &H4
                If ext_vyxod_cfg(i, 1).invert = True Then k = k + &H2
                If ext_vyxod_cfg(i, 0).invert = True Then k = k + &H1
                Config(EXT_OUTPUT_INVERT_ADDRESS_START + i) = k
            Next
            '*********************************************************
            '*********************************************************
            '*********************************************************
            '*********************************************************
            Config(EXT0_ACC_CAPACITY_ADDRESS_START) = ComboBox_acc_capacity.SelectedIndex
            ' The ext0 inputs fill the same five kinds of table as the external boards, with one
            ' offset j per input.
            For j = 0 To 7
                Config(EXT0_VXOD_MODE_ADDRESS_START + j) = ext0_vxod_cfg(j).mode
                Config(EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START + j) = ext0_vxod_cfg(j).timeout
                Config(EXT0_VXOD_DELAY_ADDRESS_START + j) = ext0_vxod_cfg(j).delay
                k = 0
                If ext0_vxod_cfg(j).group(7) = True Then k = k + &H80
                If ext0_vxod_cfg(j).group(6) = True Then k = k + &H40
                If ext0_vxod_cfg(j).group(5) = True Then k = k + &H20
                If ext0_vxod_cfg(j).group(4) = True Then k = k + &H10
                If ext0_vxod_cfg(j).group(3) = True Then k = k + &H8
                If ext0_vxod_cfg(j).group(2) = True Then k = k + &H4
                If ext0_vxod_cfg(j).group(1) = True Then k = k + &H2
                If ext0_vxod_cfg(j).group(0) = True Then k = k + &H1
                Config(EXT0_VXOD_GROUP_ADDRESS_START + j) = k
                Config(EXT0_VXOD_FILTR_LEN_ADDRESS_START + j) = ext0_vxod_cfg(j).filtr
            Next
            ' ext0 outputs: mode, timetable and group bytes per output, and a pulse length whose
            ' high byte goes to 913 + 2j and low byte to EXT0_OUTPUT_PULSE_ADDRESS_START + 2j.
            For j = 0 To 7
                Config(EXT0_OUTPUT_MODE_ADDRESS_START + (j)) = ext0_vyxod_cfg(j).func
                Config(EXT0_OUTPUT_TIMETABLE_ADDRESS_START + j) = ext0_vyxod_cfg(j).timetable
                k = 0
                If ext0_vyxod_cfg(j).group(7) = True Then k = k + &H80
                If ext0_vyxod_cfg(j).group(6) = True Then k = k + &H40
                If ext0_vyxod_cfg(j).group(5) = True Then k = k + &H20
                If ext0_vyxod_cfg(j).group(4) = True Then k = k + &H10
                If ext0_vyxod_cfg(j).group(3) = True Then k = k + &H8
                If ext0_vyxod_cfg(j).group(2) = True Then k = k + &H4
                If ext0_vyxod_cfg(j).group(1) = True Then k = k + &H2
                If ext0_vyxod_cfg(j).group(0) = True Then k = k + &H1
                Config(EXT0_OUTPUT_GROUP_ADDRESS_START + j) = k
                Config(913 + (j) * 2) = ext0_vyxod_cfg(j).pulse_len \ 256
                Config(EXT0_OUTPUT_PULSE_ADDRESS_START + (j) * 2) = ext0_vyxod_cfg(j).pulse_len Mod 256
            Next
            ' The invert mask of the ext0 outputs, with output n at bit n.
            k = 0
            If ext0_vyxod_cfg(7).invert = True Then k = k + &H80
            If ext0_vyxod_cfg(6).invert = True Then k = k + &H40
            If ext0_vyxod_cfg(5).invert = True Then k = k + &H20
            If ext0_vyxod_cfg(4).invert = True Then k = k + &H10
            If ext0_vyxod_cfg(3).invert = True Then k = k + &H8
            If ext0_vyxod_cfg(2).invert = True Then k = k + &H4
            If ext0_vyxod_cfg(1).invert = True Then k = k + &H2
            If ext0_vyxod_cfg(0).invert = True Then k = k + &H1
            Config(EXT0_OUTPUT_INVERT_ADDRESS_START) = k
            ' Onboard output pulse lengths: the high byte at 3917 + 2j and the low byte at
            ' OUTPUT_TIME_OUT_LEN_ADDRESS_START + 2j.
            For j = 0 To 7
                Config(3917 + j * 2) = vyxod_cfg(j).pulse_len \ 256
                Config(OUTPUT_TIME_OUT_LEN_ADDRESS_START + j * 2) = vyxod_cfg(j).pulse_len Mod 256
            Next
            ' Code and number tables cover 32 expert entries, so expert_cfg needs at least 32
            ' elements.
            For j = 0 To 31
                Config(EXPERT_CODE_ADDRESS_START + j) = expert_cfg(j).code
                Config(EXPERT_NUMBER_ADDRESS_START + j) = expert_cfg(j).number
            Next
            ' One group mask per onboard output, with group n at bit n.
            For j = 0 To 7
                k = 0
                If vyxod_cfg(j).group(7) = True Then k = k + &H80
                If vyxod_cfg(j).group(6) = True Then k = k + &H40
                If vyxod_cfg(j).group(5) = True Then k = k + &H20
                If vyxod_cfg(j).group(4) = True Then k = k + &H10
                If vyxod_cfg(j).group(3) = True Then k = k + &H8
                If vyxod_cfg(j).group(2) = True Then k = k + &H4
                If vyxod_cfg(j).group(1) = True Then k = k + &H2
                If vyxod_cfg(j).group(0) = True Then k = k + &H1
                Config(OUTPUT_GROUP_ADDRESS_START + j) = k
            Next
            '*******************************************************
            For j = 0 To 2
                ' One group mask per analog channel.
                k = 0
                If adc_cfg(j).group(7) = True Then k = k + &H80
                If adc_cfg(j).group(6) = True Then k = k + &H40
                If adc_cfg(j).group(5) = True Then k = k + &H20
                If adc_cfg(j).group(4) = True Then k = k + &H10
                If adc_cfg(j).group(3) = True Then k = k + &H8
                If adc_cfg(j).group(2) = True Then k = k + &H4
                If adc_cfg(j).group(1) = True Then k = k + &H2
                If adc_cfg(j).group(0) = True Then k = k + &H1
                Config(ADC_GROUP_ADDRESS_START + j) = k
            Next
            '*******************************************************
            For j = 0 To 15
                ' Each radio sensor gets three group masks, for arm, disarm and home, in three
                ' 16-byte tables indexed by sensor.
                k = 0
                If radio_cfg(j).arm_group(7) = True Then k = k + &H80
                If radio_cfg(j).arm_group(6) = True Then k = k + &H40
                If radio_cfg(j).arm_group(5) = True Then k = k + &H20
                If radio_cfg(j).arm_group(4) = True Then k = k + &H10
                If radio_cfg(j).arm_group(3) = True Then k = k + &H8
                If radio_cfg(j).arm_group(2) = True Then k = k + &H4
                If radio_cfg(j).arm_group(1) = True Then k = k + &H2
                If radio_cfg(j).arm_group(0) = True Then k = k + &H1
                Config(RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START + j) = k
            Next
            '*******************************************************
            For j = 0 To 15
                ' The disarm group masks, indexed by sensor like the arm table.
                k = 0
                If radio_cfg(j).disarm_group(7) = True Then k = k + &H80
                If radio_cfg(j).disarm_group(6) = True Then k = k + &H40
                If radio_cfg(j).disarm_group(5) = True Then k = k + &H20
                If radio_cfg(j).disarm_group(4) = True Then k = k + &H10
                If radio_cfg(j).disarm_group(3) = True Then k = k + &H8
                If radio_cfg(j).disarm_group(2) = True Then k = k + &H4
                If radio_cfg(j).disarm_group(1) = True Then k = k + &H2
                If radio_cfg(j).disarm_group(0) = True Then k = k + &H1
                Config(RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START + j) = k
            Next
            '*******************************************************
            For j = 0 To 15
                ' The home group masks, indexed by sensor like the arm table.
                k = 0
                If radio_cfg(j).home_group(7) = True Then k = k + &H80
                If radio_cfg(j).home_group(6) = True Then k = k + &H40
                If radio_cfg(j).home_group(5) = True Then k = k + &H20
                If radio_cfg(j).home_group(4) = True Then k = k + &H10
                If radio_cfg(j).home_group(3) = True Then k = k + &H8
                If radio_cfg(j).home_group(2) = True Then k = k + &H4
                If radio_cfg(j).home_group(1) = True Then k = k + &H2
                If radio_cfg(j).home_group(0) = True Then k = k + &H1
                Config(RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START + j) = k
            Next
            '*************************************************
            i = 0
            ' The proxodnoi mask of sensors 8 to 15 is written first, to byte 3605, and the mask
            ' of sensors 0 to 7 follows at the named address.
            If radio_cfg(15).proxodnoi = True Then i = i + &H80
            If radio_cfg(14).proxodnoi = True Then i = i + &H40
            If radio_cfg(13).proxodnoi = True Then i = i + &H20
            If radio_cfg(12).proxodnoi = True Then i = i + &H10
            If radio_cfg(11).proxodnoi = True Then i = i + &H8
            If radio_cfg(10).proxodnoi = True Then i = i + &H4
            If radio_cfg(9).proxodnoi = True Then i = i + &H2
            If radio_cfg(8).proxodnoi = True Then i = i + &H1
            Config(3605) = i
            i = 0
            If radio_cfg(7).proxodnoi = True Then i = i + &H80
            If radio_cfg(6).proxodnoi = True Then i = i + &H40
            If radio_cfg(5).proxodnoi = True Then i = i + &H20
            If radio_cfg(4).proxodnoi = True Then i = i + &H10
            If radio_cfg(3).proxodnoi = True Then i = i + &H8
            If radio_cfg(2).proxodnoi = True Then i = i + &H4
            If radio_cfg(1).proxodnoi = True Then i = i + &H2
            If radio_cfg(0).proxodnoi = True Then i = i + &H1
            Config(RADIO_PROXODNOY_ADDRESS_START) = i
            '****multimode*****************************************
            i = 0
            ' Byte 3255 always has bit 7 set. Keys 9 to 12 (indices 8 to 11) add bits 0 to 3, so
            ' with no key set to multimode it still holds 128.
            i = i + &H80
            If IButton_cfg(11).multimode = True Then i = i + &H8
            If IButton_cfg(10).multimode = True Then i = i + &H4
            If IButton_cfg(9).multimode = True Then i = i + &H2
            If IButton_cfg(8).multimode = True Then i = i + &H1
            Config(3255) = i
            ' Keys 1 to 8 use all eight bits of the second multimode byte.
            i = 0
            If IButton_cfg(7).multimode = True Then i = i + &H80
            If IButton_cfg(6).multimode = True Then i = i + &H40
            If IButton_cfg(5).multimode = True Then i = i + &H20
            If IButton_cfg(4).multimode = True Then i = i + &H10
            If IButton_cfg(3).multimode = True Then i = i + &H8
            If IButton_cfg(2).multimode = True Then i = i + &H4
            If IButton_cfg(1).multimode = True Then i = i + &H2
            If IButton_cfg(0).multimode = True Then i = i + &H1
            Config(IBUTTON_MULTIMODE_ADDRESS_START) = i
            '*************************************************
            i = 0
            ' The ohlazhdenie flags of radio sensors 8 to 15 go to 2175, and those of sensors 0 to
            ' 7 to the named address.
            If radio_cfg(15).ohlazhdenie = True Then i = i + &H80
            If radio_cfg(14).ohlazhdenie = True Then i = i + &H40
            If radio_cfg(13).ohlazhdenie = True Then i = i + &H20
            If radio_cfg(12).ohlazhdenie = True Then i = i + &H10
            If radio_cfg(11).ohlazhdenie = True Then i = i + &H8
            If radio_cfg(10).ohlazhdenie = True Then i = i + &H4
            If radio_cfg(9).ohlazhdenie = True Then i = i + &H2
            If radio_cfg(8).ohlazhdenie = True Then i = i + &H1
            Config(2175) = i
            i = 0
            If radio_cfg(7).ohlazhdenie = True Then i = i + &H80
            If radio_cfg(6).ohlazhdenie = True Then i = i + &H40
            If radio_cfg(5).ohlazhdenie = True Then i = i + &H20
            If radio_cfg(4).ohlazhdenie = True Then i = i + &H10
            If radio_cfg(3).ohlazhdenie = True Then i = i + &H8
            If radio_cfg(2).ohlazhdenie = True Then i = i + &H4
            If radio_cfg(1).ohlazhdenie = True Then i = i + &H2
            If radio_cfg(0).ohlazhdenie = True Then i = i + &H1
            Config(RADIO_FREEZ_ADDRESS_START) = i
            '******************************************************
            i = 0
            ' The silent flags of the thermometers, one bit per sensor.
            If termo_cfg(7).silent = True Then i = i + &H80
            If termo_cfg(6).silent = True Then i = i + &H40
            If termo_cfg(5).silent = True Then i = i + &H20
            If termo_cfg(4).silent = True Then i = i + &H10
            If termo_cfg(3).silent = True Then i = i + &H8
            If termo_cfg(2).silent = True Then i = i + &H4
            If termo_cfg(1).silent = True Then i = i + &H2
            If termo_cfg(0).silent = True Then i = i + &H1
            Config(TERMO_SILENT_ADDRESS_START) = i
            '**********************************************
            i = 0
            ' The ohlazhdenie flags of the thermometers, one bit per sensor.
            If termo_cfg(7).ohlazhdenie = True Then i = i + &H80
            If termo_cfg(6).ohlazhdenie = True Then i = i + &H40
            If termo_cfg(5).ohlazhdenie = True Then i = i + &H20
            If termo_cfg(4).ohlazhdenie = True Then i = i + &H10
            If termo_cfg(3).ohlazhdenie = True Then i = i + &H8
            If termo_cfg(2).ohlazhdenie = True Then i = i + &H4
            If termo_cfg(1).ohlazhdenie = True Then i = i + &H2
            If termo_cfg(0).ohlazhdenie = True Then i = i + &H1
            Config(_1WIRE_FREEZ_ADDRESS_START) = i
            '***********************************************
            '******norma event**************************************
            i = 0
            ' The norma_event flags of onboard inputs 0 to 7, one bit each.
            If vxod_cfg(7).norma_event = True Then i = i + &H80
            If vxod_cfg(6).norma_event = True Then i = i + &H40
            If vxod_cfg(5).norma_event = True Then i = i + &H20
            If vxod_cfg(4).norma_event = True Then i = i + &H10
            If vxod_cfg(3).norma_event = True Then i = i + &H8
            If vxod_cfg(2).norma_event = True Then i = i + &H4
            If vxod_cfg(1).norma_event = True Then i = i + &H2
            If vxod_cfg(0).norma_event = True Then i = i + &H1
            Config(INPUT_NORMA_EVENT_ADDRESS_START) = i
            '**************************************************
            '******invert**************************************
            i = 0
            ' The invert flags of onboard inputs 0 to 7, one bit each.
            If vxod_cfg(7).invert = True Then i = i + &H80
            If vxod_cfg(6).invert = True Then i = i + &H40
            If vxod_cfg(5).invert = True Then i = i + &H20
            If vxod_cfg(4).invert = True Then i = i + &H10
            If vxod_cfg(3).invert = True Then i = i + &H8
            If vxod_cfg(2).invert = True Then i = i + &H4
            If vxod_cfg(1).invert = True Then i = i + &H2
            If vxod_cfg(0).invert = True Then i = i + &H1
            Config(INPUT_INVERT_ADDRESS_START) = i
            '**************************************************
            '********************
            '********************
            i = 0
            ' The proxodnoi flags of onboard inputs 0 to 7, one bit each.
            If vxod_cfg(7).proxodnoi = True Then i = i + &H80
            If vxod_cfg(6).proxodnoi = True Then i = i + &H40
            If vxod_cfg(5).proxodnoi = True Then i = i + &H20
            If vxod_cfg(4).proxodnoi = True Then i = i + &H10
            If vxod_cfg(3).proxodnoi = True Then i = i + &H8
            If vxod_cfg(2).proxodnoi = True Then i = i + &H4
            If vxod_cfg(1).proxodnoi = True Then i = i + &H2
            If vxod_cfg(0).proxodnoi = True Then i = i + &H1
            Config(VXOD_PROXODNOY_ADDRESS_START) = i
            '*********************************************************
            '**********************************************************************
            '**********************************************************************

            For i = 0 To 3
                ' Six masks per external board (proxodnoi, _24h, silent, invert, norma_event,
                ' kz_obriv_24h), each in its own table at base + board index, with input j at bit
                ' j.
                j = 0
                If ext_vxod_cfg(i, 7).proxodnoi = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).proxodnoi = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).proxodnoi = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).proxodnoi = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).proxodnoi = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).proxodnoi = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).proxodnoi = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).proxodnoi = True Then j = j + &H1
                Config(EXT_VXOD_PROXODNOY_ADDRESS_START + i) = j
                ' j is reset before each mask. Leaving that out would carry bits from the previous
                ' mask into the next table.
                j = 0
                If ext_vxod_cfg(i, 7)._24h = True Then j = j + &H80
                If ext_vxod_cfg(i, 6)._24h = True Then j = j + &H40
                If ext_vxod_cfg(i, 5)._24h = True Then j = j + &H20
                If ext_vxod_cfg(i, 4)._24h = True Then j = j + &H10
                If ext_vxod_cfg(i, 3)._24h = True Then j = j + &H8
                If ext_vxod_cfg(i, 2)._24h = True Then j = j + &H4
                If ext_vxod_cfg(i, 1)._24h = True Then j = j + &H2
                If ext_vxod_cfg(i, 0)._24h = True Then j = j + &H1
                Config(EXT_VXOD_24H_ADDRESS_START + i) = j
                j = 0
                If ext_vxod_cfg(i, 7).silent = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).silent = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).silent = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).silent = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).silent = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).silent = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).silent = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).silent = True Then j = j + &H1
                Config(EXT_VXOD_SILENT_ADDRESS_START + i) = j
                j = 0
                '******invert**************************************
                If ext_vxod_cfg(i, 7).invert = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).invert = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).invert = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).invert = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).invert = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).invert = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).invert = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).invert = True Then j = j + &H1
                Config(EXT_VXOD_INVERT_ADDRESS_START + i) = j
                j = 0
                '******norma event**************************************
                If ext_vxod_cfg(i, 7).norma_event = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).norma_event = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).norma_event = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).norma_event = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).norma_event = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).norma_event = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).norma_event = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).norma_event = True Then j = j + &H1
                Config(EXT_VXOD_NORMA_EVENT_ADDRESS_START + i) = j
                j = 0
                If ext_vxod_cfg(i, 7).kz_obriv_24h = True Then j = j + &H80
                If ext_vxod_cfg(i, 6).kz_obriv_24h = True Then j = j + &H40
                If ext_vxod_cfg(i, 5).kz_obriv_24h = True Then j = j + &H20
                If ext_vxod_cfg(i, 4).kz_obriv_24h = True Then j = j + &H10
                If ext_vxod_cfg(i, 3).kz_obriv_24h = True Then j = j + &H8
                If ext_vxod_cfg(i, 2).kz_obriv_24h = True Then j = j + &H4
                If ext_vxod_cfg(i, 1).kz_obriv_24h = True Then j = j + &H2
                If ext_vxod_cfg(i, 0).kz_obriv_24h = True Then j = j + &H1
                Config(EXT_VXOD_KZ_OBRIV_ADDRESS_START + i) = j
            Next
            ' The ext0 inputs get the same set of masks, one byte each.
            i = 0
            If ext0_vxod_cfg(7).proxodnoi = True Then i = i + &H80
            If ext0_vxod_cfg(6).proxodnoi = True Then i = i + &H40
            If ext0_vxod_cfg(5).proxodnoi = True Then i = i + &H20
            If ext0_vxod_cfg(4).proxodnoi = True Then i = i + &H10
            If ext0_vxod_cfg(3).proxodnoi = True Then i = i + &H8
            If ext0_vxod_cfg(2).proxodnoi = True Then i = i + &H4
            If ext0_vxod_cfg(1).proxodnoi = True Then i = i + &H2
            If ext0_vxod_cfg(0).proxodnoi = True Then i = i + &H1
            Config(EXT0_VXOD_PROXODNOY_ADDRESS_START) = i
            i = 0
            If ext0_vxod_cfg(7)._24h = True Then i = i + &H80
            If ext0_vxod_cfg(6)._24h = True Then i = i + &H40
            If ext0_vxod_cfg(5)._24h = True Then i = i + &H20
            If ext0_vxod_cfg(4)._24h = True Then i = i + &H10
            If ext0_vxod_cfg(3)._24h = True Then i = i + &H8
            If ext0_vxod_cfg(2)._24h = True Then i = i + &H4
            If ext0_vxod_cfg(1)._24h = True Then i = i + &H2
            If ext0_vxod_cfg(0)._24h = True Then i = i + &H1
            Config(EXT0_VXOD_24H_ADDRESS_START) = i
            '*************************************************
            i = 0
            ' The activate flags of the ext0 outputs, with output n at bit n.
            If ext0_vyxod_cfg(7).activate = True Then i = i + &H80
            If ext0_vyxod_cfg(6).activate = True Then i = i + &H40
            If ext0_vyxod_cfg(5).activate = True Then i = i + &H20
            If ext0_vyxod_cfg(4).activate = True Then i = i + &H10
            If ext0_vyxod_cfg(3).activate = True Then i = i + &H8
            If ext0_vyxod_cfg(2).activate = True Then i = i + &H4
            If ext0_vyxod_cfg(1).activate = True Then i = i + &H2
            If ext0_vyxod_cfg(0).activate = True Then i = i + &H1
            Config(EXT0_OUT_ACTIVE_ADDRESS_START) = i '***********************************************
            i = 0
            ' The activate flags of the ext0 inputs, with input n at bit n.
            If ext0_vxod_cfg(7).activate = True Then i = i + &H80
            If ext0_vxod_cfg(6).activate = True Then i = i + &H40
            If ext0_vxod_cfg(5).activate = True Then i = i + &H20
            If ext0_vxod_cfg(4).activate = True Then i = i + &H10
            If ext0_vxod_cfg(3).activate = True Then i = i + &H8
            If ext0_vxod_cfg(2).activate = True Then i = i + &H4
            If ext0_vxod_cfg(1).activate = True Then i = i + &H2
            If ext0_vxod_cfg(0).activate = True Then i = i + &H1
            Config(EXT0_IN_ACTIVE_ADDRESS_START) = i
            '*************************************************
            i = 0
            ' The ext0 silent, invert, norma_event and kz_obriv_24h masks follow, each with input
            ' n at bit n.
            If ext0_vxod_cfg(7).silent = True Then i = i + &H80
            If ext0_vxod_cfg(6).silent = True Then i = i + &H40
            If ext0_vxod_cfg(5).silent = True Then i = i + &H20
            If ext0_vxod_cfg(4).silent = True Then i = i + &H10
            If ext0_vxod_cfg(3).silent = True Then i = i + &H8
            If ext0_vxod_cfg(2).silent = True Then i = i + &H4
            If ext0_vxod_cfg(1).silent = True Then i = i + &H2
            If ext0_vxod_cfg(0).silent = True Then i = i + &H1
            Config(EXT0_VXOD_SILENT_ADDRESS_START) = i
            i = 0
            '******invert**************************************
            If ext0_vxod_cfg(7).invert = True Then i = i + &H80
            If ext0_vxod_cfg(6).invert = True Then i = i + &H40
            If ext0_vxod_cfg(5).invert = True Then i = i + &H20
            If ext0_vxod_cfg(4).invert = True Then i = i + &H10
            If ext0_vxod_cfg(3).invert = True Then i = i + &H8
            If ext0_vxod_cfg(2).invert = True Then i = i + &H4
            If ext0_vxod_cfg(1).invert = True Then i = i + &H2
            If ext0_vxod_cfg(0).invert = True Then i = i + &H1
            Config(EXT0_VXOD_INVERT_ADDRESS_START) = i
            i = 0
            '******norma event**************************************
            If ext0_vxod_cfg(7).norma_event = True Then i = i + &H80
            If ext0_vxod_cfg(6).norma_event = True Then i = i + &H40
            If ext0_vxod_cfg(5).norma_event = True Then i = i + &H20
            If ext0_vxod_cfg(4).norma_event = True Then i = i + &H10
            If ext0_vxod_cfg(3).norma_event = True Then i = i + &H8
            If ext0_vxod_cfg(2).norma_event = True Then i = i + &H4
            If ext0_vxod_cfg(1).norma_event = True Then i = i + &H2
            If ext0_vxod_cfg(0).norma_event = True Then i = i + &H1
            Config(EXT0_VXOD_NORMA_EVENT_ADDRESS_START) = i
            i = 0
            If ext0_vxod_cfg(7).kz_obriv_24h = True Then i = i + &H80
            If ext0_vxod_cfg(6).kz_obriv_24h = True Then i = i + &H40
            If ext0_vxod_cfg(5).kz_obriv_24h = True Then i = i + &H20
            If ext0_vxod_cfg(4).kz_obriv_24h = True Then i = i + &H10
            If ext0_vxod_cfg(3).kz_obriv_24h = True Then i = i + &H8
            If ext0_vxod_cfg(2).kz_obriv_24h = True Then i = i + &H4
            If ext0_vxod_cfg(1).kz_obriv_24h = True Then i = i + &H2
            If ext0_vxod_cfg(0).kz_obriv_24h = True Then i = i + &H1
            Config(EXT0_VXOD_KZ_OBRIV_ADDRESS_START) = i
            '**********************************************
            '**********************************************
            '**********************************************
            '       pin        '
            '**********************************************
            j = 4100
            ' The records begin here. Each record is four bytes: the word number's high byte at j
            ' + 3 and low byte at j + 2, then two data bytes at j + 1 and j + 0. j grows by 4
            ' after each record.
            If Len(TextBox_code.Text) < 4 Then
                scod = "Внимание!!!" & vbLf & "Неверно указан ""Секретный код управления Администратора"": " & TextBox_code.Text & vbLf & _
                "Исправлено на значение: 1234"
                MsgBox(scod)
                TextBox_code.Text = "1234"
            End If
            ' The administrator code is split over two records: characters 1 and 2 under
            ' PIN_CODE_W1 and characters 3 and 4 under PIN_CODE_W2. "1234" puts 49 at j + 1 and 50
            ' at j + 0 of the first record.
            Config(j + 3) = 0
            Config(j + 2) = PIN_CODE_W1
            Config(j + 1) = Asc(Mid(TextBox_code.Text, 1, 1))
            Config(j + 0) = Asc(Mid(TextBox_code.Text, 2, 1))

            ' After the two PIN records, j is 4108.
            j = j + 4
            Config(j + 3) = 0
            Config(j + 2) = PIN_CODE_W2
            Config(j + 1) = Asc(Mid(TextBox_code.Text, 3, 1))
            Config(j + 0) = Asc(Mid(TextBox_code.Text, 4, 1))
            '*********************phone********************************
            j = j + 4
            ' Each owner's phone gets word numbers from OWNER1_PHONE_W1 + 8i, since i * 16 \ 2 is
            ' 8i. A phone of up to 16 characters stays within the owner's eight words. An empty
            ' phone adds no record.
            For i = 0 To 7
                ' One record per character pair. An 11-character phone makes five records, k = 0
                ' to 4, holding characters 1-2 up to 9-10.
                For k = 0 To (Len(owner_cfg(i).phone) \ 2) - 1
                    Config(j + 3) = (OWNER1_PHONE_W1 + k + (i * 16 \ 2)) \ 256
                    Config(j + 2) = (OWNER1_PHONE_W1 + k + (i * 16 \ 2)) Mod 256
                    Config(j + 1) = Asc(Mid(owner_cfg(i).phone, 1 + k * 2, 1))
                    Config(j + 0) = Asc(Mid(owner_cfg(i).phone, 1 + k * 2 + 1, 1))
                    j = j + 4
                Next
                ' After the loop, k equals the number of pairs, so an odd last character gets the
                ' next word number and a 0 as its second byte. In the 11-character example,
                ' character 11 goes under word + 5. A one-character phone gives k = 0 and a single
                ' record.
                If Len(owner_cfg(i).phone) Mod 2 = 1 Then
                    Config(j + 3) = (OWNER1_PHONE_W1 + k + (i * 16 \ 2)) \ 256
                    Config(j + 2) = (OWNER1_PHONE_W1 + k + (i * 16 \ 2)) Mod 256
                    Config(j + 1) = Asc(Mid(owner_cfg(i).phone, 1 + k * 2, 1))
                    Config(j + 0) = 0
                    j = j + 4
                End If
            Next
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '***************arm_group***********************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            i = 0
            ' The armed group mask goes to the second data byte of the MODE_FLAGS_W record, with
            ' group 1 at bit 0.
            If CheckBox_armed_gr8.Checked = True Then i = i + &H80
            If CheckBox_armed_gr7.Checked = True Then i = i + &H40
            If CheckBox_armed_gr6.Checked = True Then i = i + &H20
            If CheckBox_armed_gr5.Checked = True Then i = i + &H10
            If CheckBox_armed_gr4.Checked = True Then i = i + &H8
            If CheckBox_armed_gr3.Checked = True Then i = i + &H4
            If CheckBox_armed_gr2.Checked = True Then i = i + &H2
            If CheckBox_armed_gr1.Checked = True Then i = i + &H1

            ' Mode flags go to the first data byte. The clear-buffer box is inverted: bit 3 is set
            ' when it is unchecked. GPRS on, with clear buffer left unchecked, gives 8 + 2 = 10.
            k = 0
            If CheckBox_block_arm.Checked = True Then k = k + &H20
            If CheckBox_arm_wireless_control.Checked = True Then k = k + &H10
            If CheckBox_clear_buffer.Checked = False Then k = k + &H8
            If CheckBox_arm_wire_control.Checked = True Then k = k + &H4
            If CheckBox_gprs_on.Checked = True Then k = k + &H2
            If CheckBox_arm_silent.Checked = True Then k = k + &H1
            ' This record's word number fits in the low byte, so the high byte is written as 0.
            Config(j + 3) = 0
            Config(j + 2) = MODE_FLAGS_W
            Config(j + 1) = k
            Config(j + 0) = i
            j = j + 4
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            '***************state***********************************
            '**********************************************************
            '**********************************************************
            '**********************************************************
            i = 0
            ' The initial output states go to the second data byte, with output n at bit n. The
            ' first data byte is always 0.
            If vyxod_cfg(7).state = True Then i = i + &H80
            If vyxod_cfg(6).state = True Then i = i + &H40
            If vyxod_cfg(5).state = True Then i = i + &H20
            If vyxod_cfg(4).state = True Then i = i + &H10
            If vyxod_cfg(3).state = True Then i = i + &H8
            If vyxod_cfg(2).state = True Then i = i + &H4
            If vyxod_cfg(1).state = True Then i = i + &H2
            If vyxod_cfg(0).state = True Then i = i + &H1
            Config(j + 3) = 0
            Config(j + 2) = OUTPUT_STATE_W
            Config(j + 1) = 0
            Config(j + 0) = i
            j = j + 4
            '***********************************************
            '***********************************************
            '***********************************************
            For i = 0 To 15
                ' Negative temperatures are stored as 256 plus the value, the one-byte two's
                ' complement form: -5 becomes 251. Tmin goes to the first data byte and Tmax to
                ' the second.
                If radio_cfg(i).Tmin < 0 Then
                    s = 256 + radio_cfg(i).Tmin
                Else
                    s = radio_cfg(i).Tmin
                End If
                If radio_cfg(i).Tmax < 0 Then
                    maska = 256 + radio_cfg(i).Tmax
                Else
                    maska = radio_cfg(i).Tmax
                End If
                ' Radio sensor i uses word RADIO_1_MIN_MAX_W + i, split into high and low byte.
                Config(j + 3) = (RADIO_1_MIN_MAX_W + i) \ 256
                Config(j + 2) = (RADIO_1_MIN_MAX_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next
            '*************************************************
            'группы пользователей
            For i = 0 To 3
                ' Group masks are packed two owners per record: the even index in the first data
                ' byte and the odd index in the second. Record i = 2 holds owners 5 and 6 under
                ' OWNER_1_2_GROUP_W + 2.
                k = 0
                If owner_cfg((i * 2) + 0).group(7) = True Then k = k + &H80
                If owner_cfg((i * 2) + 0).group(6) = True Then k = k + &H40
                If owner_cfg((i * 2) + 0).group(5) = True Then k = k + &H20
                If owner_cfg((i * 2) + 0).group(4) = True Then k = k + &H10
                If owner_cfg((i * 2) + 0).group(3) = True Then k = k + &H8
                If owner_cfg((i * 2) + 0).group(2) = True Then k = k + &H4
                If owner_cfg((i * 2) + 0).group(1) = True Then k = k + &H2
                If owner_cfg((i * 2) + 0).group(0) = True Then k = k + &H1
                s = 0
                If owner_cfg((i * 2) + 1).group(7) = True Then s = s + &H80
                If owner_cfg((i * 2) + 1).group(6) = True Then s = s + &H40
                If owner_cfg((i * 2) + 1).group(5) = True Then s = s + &H20
                If owner_cfg((i * 2) + 1).group(4) = True Then s = s + &H10
                If owner_cfg((i * 2) + 1).group(3) = True Then s = s + &H8
                If owner_cfg((i * 2) + 1).group(2) = True Then s = s + &H4
                If owner_cfg((i * 2) + 1).group(1) = True Then s = s + &H2
                If owner_cfg((i * 2) + 1).group(0) = True Then s = s + &H1
                ' This word number can exceed one byte, so it is split with \ 256 and Mod 256.
                Config(j + 3) = (OWNER_1_2_GROUP_W + i) \ 256
                Config(j + 2) = (OWNER_1_2_GROUP_W + i) Mod 256
                Config(j + 1) = k
                Config(j + 0) = s
                j = j + 4
            Next
            '*************************************************
            For i = 0 To 7
                ' Thermometer limits are converted the same way as the radio sensor limits, under
                ' DS1820_1_MIN_MAX_W + i.
                If termo_cfg(i).Tmin < 0 Then
                    s = 256 + termo_cfg(i).Tmin
                Else
                    s = termo_cfg(i).Tmin
                End If
                If termo_cfg(i).Tmax < 0 Then
                    maska = 256 + termo_cfg(i).Tmax
                Else
                    maska = termo_cfg(i).Tmax
                End If
                Config(j + 3) = (DS1820_1_MIN_MAX_W + i) \ 256
                Config(j + 2) = (DS1820_1_MIN_MAX_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next

            '*************************************************
            For i = 0 To 7
                ' A code of the required length becomes four records, word START_T_ADDR + 4i + k,
                ' each holding four hex digits in text order. An empty code adds nothing.
                If Len(termo_cfg(i).code) = max_len_termo_code * 2 Then
                    For k = 0 To 3
                        Config(j + 3) = (START_T_ADDR + k + (i * 8 \ 2)) \ 256
                        Config(j + 2) = (START_T_ADDR + k + (i * 8 \ 2)) Mod 256
                        ' The "&H" prefix makes the implicit conversion read the two characters as
                        ' hex: "1A2B" puts 26 at j + 1 and 43 at j + 0. A non-hex character
                        ' throws.
                        Config(j + 1) = "&H" & Mid(termo_cfg(i).code, 1 + (k * 4), 2)
                        Config(j + 0) = "&H" & Mid(termo_cfg(i).code, 1 + (k * 4) + 2, 2)
                        j = j + 4
                    Next
                ElseIf Len(termo_cfg(i).code) > 0 Then
                    ' A code of the wrong length is cleared in termo_cfg, not just skipped, so
                    ' later builds add no records for it and do not warn again.
                    scod = "Внимание!!!" & vbLf & "Неверная длина кода термодатчика-" & (i + 1) & vbLf & "Код датчика удален!!!"
                    MsgBox(scod)
                    termo_cfg(i).code = ""
                End If
            Next
            For i = 0 To 11
                ' The required length is 12 characters. Each key uses three records
                ' numbered 132 + k + 3i; key 2 (i = 1) uses 135 to 137.
                If Len(IButton_cfg(i).code) = max_len_IButton_code * 2 Then
                    ' The digits are taken from the end backwards, and each pair is swapped. With
                    ' "0123456789AB", k = 0 writes AB then 89, k = 1 writes 67 then 45, and k = 2
                    ' writes 23 then 01, each as the j + 1 and j + 0 bytes.
                    For k = 0 To 2
                        Config(j + 3) = (START_IBUTTON_ADDR + k + (i * 6 \ 2)) \ 256
                        Config(j + 2) = (START_IBUTTON_ADDR + k + (i * 6 \ 2)) Mod 256
                        Config(j + 1) = "&H" & Mid(IButton_cfg(i).code, 1 + (2 - k) * 4 + 2, 2)
                        Config(j + 0) = "&H" & Mid(IButton_cfg(i).code, 1 + (2 - k) * 4, 2)
                        j = j + 4
                    Next
                ElseIf Len(IButton_cfg(i).code) > 0 Then
                    ' As with the thermometers, a code of the wrong length is cleared in
                    ' IButton_cfg, so it is not sent and does not warn again.
                    scod = "Внимание!!!" & vbLf & "Неверная длина кода IButton-" & (i + 1) & vbLf & "Код IButton удален!!!"
                    MsgBox(scod)
                    IButton_cfg(i).code = ""
                End If
            Next

            '*************************************************
            For i = 0 To 5
                ' Key group masks are packed two keys per record, six records for twelve keys. The
                ' even index goes first.
                k = 0
                If IButton_cfg((i * 2) + 0).group(7) = True Then k = k + &H80
                If IButton_cfg((i * 2) + 0).group(6) = True Then k = k + &H40
                If IButton_cfg((i * 2) + 0).group(5) = True Then k = k + &H20
                If IButton_cfg((i * 2) + 0).group(4) = True Then k = k + &H10
                If IButton_cfg((i * 2) + 0).group(3) = True Then k = k + &H8
                If IButton_cfg((i * 2) + 0).group(2) = True Then k = k + &H4
                If IButton_cfg((i * 2) + 0).group(1) = True Then k = k + &H2
                If IButton_cfg((i * 2) + 0).group(0) = True Then k = k + &H1
                s = 0
                If IButton_cfg((i * 2) + 1).group(7) = True Then s = s + &H80
                If IButton_cfg((i * 2) + 1).group(6) = True Then s = s + &H40
                If IButton_cfg((i * 2) + 1).group(5) = True Then s = s + &H20
                If IButton_cfg((i * 2) + 1).group(4) = True Then s = s + &H10
                If IButton_cfg((i * 2) + 1).group(3) = True Then s = s + &H8
                If IButton_cfg((i * 2) + 1).group(2) = True Then s = s + &H4
                If IButton_cfg((i * 2) + 1).group(1) = True Then s = s + &H2
                If IButton_cfg((i * 2) + 1).group(0) = True Then s = s + &H1
                Config(j + 3) = (IBUTTON_1_2_GROUP_W + i) \ 256
                Config(j + 2) = (IBUTTON_1_2_GROUP_W + i) Mod 256
                Config(j + 1) = k
                Config(j + 0) = s
                j = j + 4
            Next
            '**************************************
            '***************
            For i = 0 To 3
                ' Thermometer group masks are packed two sensors per record, four records for
                ' eight sensors.
                k = 0
                If termo_cfg((i * 2) + 0).group(7) = True Then k = k + &H80
                If termo_cfg((i * 2) + 0).group(6) = True Then k = k + &H40
                If termo_cfg((i * 2) + 0).group(5) = True Then k = k + &H20
                If termo_cfg((i * 2) + 0).group(4) = True Then k = k + &H10
                If termo_cfg((i * 2) + 0).group(3) = True Then k = k + &H8
                If termo_cfg((i * 2) + 0).group(2) = True Then k = k + &H4
                If termo_cfg((i * 2) + 0).group(1) = True Then k = k + &H2
                If termo_cfg((i * 2) + 0).group(0) = True Then k = k + &H1
                s = 0
                If termo_cfg((i * 2) + 1).group(7) = True Then s = s + &H80
                If termo_cfg((i * 2) + 1).group(6) = True Then s = s + &H40
                If termo_cfg((i * 2) + 1).group(5) = True Then s = s + &H20
                If termo_cfg((i * 2) + 1).group(4) = True Then s = s + &H10
                If termo_cfg((i * 2) + 1).group(3) = True Then s = s + &H8
                If termo_cfg((i * 2) + 1).group(2) = True Then s = s + &H4
                If termo_cfg((i * 2) + 1).group(1) = True Then s = s + &H2
                If termo_cfg((i * 2) + 1).group(0) = True Then s = s + &H1
                Config(j + 3) = (DS1820_1_2_GROUP_W + i) \ 256
                Config(j + 2) = (DS1820_1_2_GROUP_W + i) Mod 256
                Config(j + 1) = k
                Config(j + 0) = s
                j = j + 4

            Next
            '***************tamper group***************************************
            'группы для входа tamper
            k = 0
            ' A single record holds the vxod_cfg(8) group mask in the first data byte and the
            ' vxod_cfg(9) mask in the second.
            If vxod_cfg(8).group(7) = True Then k = k + &H80
            If vxod_cfg(8).group(6) = True Then k = k + &H40
            If vxod_cfg(8).group(5) = True Then k = k + &H20
            If vxod_cfg(8).group(4) = True Then k = k + &H10
            If vxod_cfg(8).group(3) = True Then k = k + &H8
            If vxod_cfg(8).group(2) = True Then k = k + &H4
            If vxod_cfg(8).group(1) = True Then k = k + &H2
            If vxod_cfg(8).group(0) = True Then k = k + &H1
            'группы для входа 220V
            s = 0
            If vxod_cfg(9).group(7) = True Then s = s + &H80
            If vxod_cfg(9).group(6) = True Then s = s + &H40
            If vxod_cfg(9).group(5) = True Then s = s + &H20
            If vxod_cfg(9).group(4) = True Then s = s + &H10
            If vxod_cfg(9).group(3) = True Then s = s + &H8
            If vxod_cfg(9).group(2) = True Then s = s + &H4
            If vxod_cfg(9).group(1) = True Then s = s + &H2
            If vxod_cfg(9).group(0) = True Then s = s + &H1

            Config(j + 3) = 0
            Config(j + 2) = TAMPER_220_GROUP_W
            Config(j + 1) = k
            Config(j + 0) = s
            j = j + 4
            'sms arm_disarm
            k = 0
            ' Owner SMS arm flags go to the first data byte and disarm flags to the second, with
            ' owner n at bit n in both.
            If owner_cfg(7).sms_arm = True Then k = k + &H80
            If owner_cfg(6).sms_arm = True Then k = k + &H40
            If owner_cfg(5).sms_arm = True Then k = k + &H20
            If owner_cfg(4).sms_arm = True Then k = k + &H10
            If owner_cfg(3).sms_arm = True Then k = k + &H8
            If owner_cfg(2).sms_arm = True Then k = k + &H4
            If owner_cfg(1).sms_arm = True Then k = k + &H2
            If owner_cfg(0).sms_arm = True Then k = k + &H1

            s = 0
            If owner_cfg(7).sms_disarm = True Then s = s + &H80
            If owner_cfg(6).sms_disarm = True Then s = s + &H40
            If owner_cfg(5).sms_disarm = True Then s = s + &H20
            If owner_cfg(4).sms_disarm = True Then s = s + &H10
            If owner_cfg(3).sms_disarm = True Then s = s + &H8
            If owner_cfg(2).sms_disarm = True Then s = s + &H4
            If owner_cfg(1).sms_disarm = True Then s = s + &H2
            If owner_cfg(0).sms_disarm = True Then s = s + &H1

            Config(j + 3) = 0
            Config(j + 2) = SMS_ARM_DISARM_W
            Config(j + 1) = k
            Config(j + 0) = s
            j = j + 4
            'sms all otvet
            k = 0
            ' The all_sms mask goes to the first data byte and the owner call mask to the second.
            If owner_cfg(7).all_sms = True Then k = k + &H80
            If owner_cfg(6).all_sms = True Then k = k + &H40
            If owner_cfg(5).all_sms = True Then k = k + &H20
            If owner_cfg(4).all_sms = True Then k = k + &H10
            If owner_cfg(3).all_sms = True Then k = k + &H8
            If owner_cfg(2).all_sms = True Then k = k + &H4
            If owner_cfg(1).all_sms = True Then k = k + &H2
            If owner_cfg(0).all_sms = True Then k = k + &H1

            s = 0
            If owner_cfg(7).ring = True Then s = s + &H80
            If owner_cfg(6).ring = True Then s = s + &H40
            If owner_cfg(5).ring = True Then s = s + &H20
            If owner_cfg(4).ring = True Then s = s + &H10
            If owner_cfg(3).ring = True Then s = s + &H8
            If owner_cfg(2).ring = True Then s = s + &H4
            If owner_cfg(1).ring = True Then s = s + &H2
            If owner_cfg(0).ring = True Then s = s + &H1

            Config(j + 3) = 0
            Config(j + 2) = SMS_RING_W
            Config(j + 1) = k
            Config(j + 0) = s
            j = j + 4
            'параметры на постановку на охрану
            'отвечать на звонки при постановке
            k = 0
            ' The answer mask goes to the first data byte of the ANSWER_ARM_PARAMETER_W record.
            If owner_cfg(7).answer = True Then k = k + &H80
            If owner_cfg(6).answer = True Then k = k + &H40
            If owner_cfg(5).answer = True Then k = k + &H20
            If owner_cfg(4).answer = True Then k = k + &H10
            If owner_cfg(3).answer = True Then k = k + &H8
            If owner_cfg(2).answer = True Then k = k + &H4
            If owner_cfg(1).answer = True Then k = k + &H2
            If owner_cfg(0).answer = True Then k = k + &H1
            'порог по проходу при постановке на охрану
            s = 0
            ' Two selections share one byte: the 485 delay index in the low nibble and the 1-Wire
            ' index in the high nibble. Indices 3 and 2 give 3 + 32 = 35. An index of 16 or more
            ' would spill into the other nibble.
            s = ComboBox_485_arm_delay.SelectedIndex + (16 * ComboBox_1W_arm_delay.SelectedIndex)
            Config(j + 3) = 0
            Config(j + 2) = ANSWER_ARM_PARAMETER_W
            Config(j + 1) = k
            Config(j + 0) = s
            j = j + 4
            '***************************************************
            'группы для радиодатчиков
            For i = 0 To 7
                ' Radio group masks are packed two sensors per record, eight records for sixteen
                ' sensors.
                k = 0
                If radio_cfg((i * 2) + 0).group(7) = True Then k = k + &H80
                If radio_cfg((i * 2) + 0).group(6) = True Then k = k + &H40
                If radio_cfg((i * 2) + 0).group(5) = True Then k = k + &H20
                If radio_cfg((i * 2) + 0).group(4) = True Then k = k + &H10
                If radio_cfg((i * 2) + 0).group(3) = True Then k = k + &H8
                If radio_cfg((i * 2) + 0).group(2) = True Then k = k + &H4
                If radio_cfg((i * 2) + 0).group(1) = True Then k = k + &H2
                If radio_cfg((i * 2) + 0).group(0) = True Then k = k + &H1
                s = 0
                If radio_cfg((i * 2) + 1).group(7) = True Then s = s + &H80
                If radio_cfg((i * 2) + 1).group(6) = True Then s = s + &H40
                If radio_cfg((i * 2) + 1).group(5) = True Then s = s + &H20
                If radio_cfg((i * 2) + 1).group(4) = True Then s = s + &H10
                If radio_cfg((i * 2) + 1).group(3) = True Then s = s + &H8
                If radio_cfg((i * 2) + 1).group(2) = True Then s = s + &H4
                If radio_cfg((i * 2) + 1).group(1) = True Then s = s + &H2
                If radio_cfg((i * 2) + 1).group(0) = True Then s = s + &H1
                Config(j + 3) = (RADIO_1_2_GROUP_W + i) \ 256
                Config(j + 2) = (RADIO_1_2_GROUP_W + i) Mod 256
                Config(j + 1) = k
                Config(j + 0) = s
                j = j + 4
            Next
            '*************************************************
            '*************************************************
            For i = 0 To 15
                ' A valid radio code becomes two records, word START_RADIO_ADDR + 2i + k, each
                ' with four hex digits in text order. A wrong-length code is cleared and reported
                ' like the other sensor codes.
                If Len(radio_cfg(i).code) = max_len_radio_code * 2 Then
                    For k = 0 To 1
                        Config(j + 3) = (START_RADIO_ADDR + k + (i * 4 \ 2)) \ 256
                        Config(j + 2) = (START_RADIO_ADDR + k + (i * 4 \ 2)) Mod 256
                        Config(j + 1) = "&H" & Mid(radio_cfg(i).code, 1 + (k * 4), 2)
                        Config(j + 0) = "&H" & Mid(radio_cfg(i).code, 1 + (k * 4) + 2, 2)
                        j = j + 4
                    Next
                ElseIf Len(radio_cfg(i).code) > 0 Then
                    scod = "Внимание!!!" & vbLf & "Неверная длина кода радиодатчика-" & (i + 1) & vbLf & "Код датчика удален!!!"
                    MsgBox(scod)
                    radio_cfg(i).code = ""
                End If
            Next
            'термодатчики 1-Wire

            For i = 0 To 3
                ' Nagrev temperatures are packed two thermometers per record, with the same
                ' negative-to-byte conversion as the limits.
                If termo_cfg((i * 2) + 0).Tn < 0 Then
                    s = 256 + termo_cfg((i * 2) + 0).Tn
                Else
                    s = termo_cfg((i * 2) + 0).Tn
                End If
                If termo_cfg((i * 2) + 1).Tn < 0 Then
                    maska = 256 + termo_cfg((i * 2) + 1).Tn
                Else
                    maska = termo_cfg((i * 2) + 1).Tn
                End If
                ' This check runs after the negative offset, so it compares the byte form of Tn. A
                ' match is written as NO_TEMPERATURE instead.
                If s = 99 Then
                    s = NO_TEMPERATURE
                End If
                If maska = 99 Then
                    maska = NO_TEMPERATURE
                End If
                Config(j + 3) = (DS1820_1_2_T_NAGREV_W + i) \ 256
                Config(j + 2) = (DS1820_1_2_T_NAGREV_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next
            For i = 0 To 7
                ' Radio sensor Tn values follow the same packing and the same 99 check, under
                ' RADIO_1_2_T_NAGREV_W + i.
                If radio_cfg((i * 2) + 0).Tn < 0 Then
                    s = 256 + radio_cfg((i * 2) + 0).Tn
                Else
                    s = radio_cfg((i * 2) + 0).Tn
                End If
                If radio_cfg((i * 2) + 1).Tn < 0 Then
                    maska = 256 + radio_cfg((i * 2) + 1).Tn
                Else
                    maska = radio_cfg((i * 2) + 1).Tn
                End If
                If s = 99 Then
                    s = NO_TEMPERATURE
                End If
                If maska = 99 Then
                    maska = NO_TEMPERATURE
                End If
                Config(j + 3) = (RADIO_1_2_T_NAGREV_W + i) \ 256
                Config(j + 2) = (RADIO_1_2_T_NAGREV_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next
            '************************************
            For i = 0 To 3
                ' Each parameter byte packs silent into bit 7, _24h into bit 6 and the delay into
                ' the low bits. Silent with delay 10 gives 128 + 10 = 138. A delay of 64 or more
                ' adds into the flag bits.
                s = 0
                If vxod_cfg((i * 2) + 0).silent = True Then s = s + &H80
                If vxod_cfg((i * 2) + 0)._24h = True Then s = s + &H40
                ' Two inputs share one record: the even index in the first data byte and the odd
                ' index in the second.
                s = s + vxod_cfg((i * 2) + 0).delay
                maska = 0
                If vxod_cfg((i * 2) + 1).silent = True Then maska = maska + &H80
                If vxod_cfg((i * 2) + 1)._24h = True Then maska = maska + &H40
                maska = maska + vxod_cfg((i * 2) + 1).delay
                Config(j + 3) = (IN_1_2_PARAMETER_W + i) \ 256
                Config(j + 2) = (IN_1_2_PARAMETER_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next
            '************************************
            For i = 0 To 7
                ' Radio sensor parameters use the same bit packing, with two sensors per record.
                s = 0
                If radio_cfg((i * 2) + 0).silent = True Then s = s + &H80
                If radio_cfg((i * 2) + 0)._24h = True Then s = s + &H40
                s = s + radio_cfg((i * 2) + 0).delay
                maska = 0
                If radio_cfg((i * 2) + 1).silent = True Then maska = maska + &H80
                If radio_cfg((i * 2) + 1)._24h = True Then maska = maska + &H40
                maska = maska + radio_cfg((i * 2) + 1).delay
                Config(j + 3) = (RADIO_1_2_PARAMETER_W + i) \ 256
                Config(j + 2) = (RADIO_1_2_PARAMETER_W + i) Mod 256
                Config(j + 1) = s
                Config(j + 0) = maska
                j = j + 4
            Next
            '*************************************************
            '*************************
            For i = 0 To 3
                ' Onboard input group masks are packed two inputs per record, four records for
                ' inputs 0 to 7.
                k = 0
                If vxod_cfg((i * 2) + 0).group(7) = True Then k = k + &H80
                If vxod_cfg((i * 2) + 0).group(6) = True Then k = k + &H40
                If vxod_cfg((i * 2) + 0).group(5) = True Then k = k + &H20
                If vxod_cfg((i * 2) + 0).group(4) = True Then k = k + &H10
                If vxod_cfg((i * 2) + 0).group(3) = True Then k = k + &H8
                If vxod_cfg((i * 2) + 0).group(2) = True Then k = k + &H4
                If vxod_cfg((i * 2) + 0).group(1) = True Then k = k + &H2
                If vxod_cfg((i * 2) + 0).group(0) = True Then k = k + &H1
                s = 0
                If vxod_cfg((i * 2) + 1).group(7) = True Then s = s + &H80
                If vxod_cfg((i * 2) + 1).group(6) = True Then s = s + &H40
                If vxod_cfg((i * 2) + 1).group(5) = True Then s = s + &H20
                If vxod_cfg((i * 2) + 1).group(4) = True Then s = s + &H10
                If vxod_cfg((i * 2) + 1).group(3) = True Then s = s + &H8
                If vxod_cfg((i * 2) + 1).group(2) = True Then s = s + &H4
                If vxod_cfg((i * 2) + 1).group(1) = True Then s = s + &H2
                If vxod_cfg((i * 2) + 1).group(0) = True Then s = s + &H1
                ' This is the last record. Every slot after it keeps the 0xFF from the fill.
                Config(j + 3) = (IN_1_2_GROUP_W + i) \ 256
                Config(j + 2) = (IN_1_2_GROUP_W + i) Mod 256
                Config(j + 1) = k
                Config(j + 0) = s
                j = j + 4
            Next
            '*************************
            '*************************
            '***********hash***************
            z = 0
            ' XOR of every byte from 0 to 8191. XOR ignores order, and a byte XORed with itself is
            ' 0, so the XOR of all bytes 0 to 8192 in an unchanged image is 0. Any write to Config
            ' after this line would invalidate the check byte.
            For k = 0 To (8192 - 1)
                z = z Xor Config(k)
            Next
            ' The check byte sits just past the covered range and overwrites the 0xFF left there
            ' by the fill.
            Config(8192) = z

        Catch ex As Exception
            ' Any exception in the method lands here, for example CInt on an empty or non-numeric
            ' text box, or a sensor code with a character that is not a hex digit. Every statement
            ' after the failing one is skipped and the image is left half built, so the error goes
            ' on to the caller, whose Catch shows it and which then does not use the image.
            ' Defaults already written back to text boxes and codes already cleared in the sensor
            ' data stay changed.
            Throw
        End Try
    End Sub

End Class
