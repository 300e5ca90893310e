Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Label_midalio_kb_code.Location = New System.Drawing.Point(41, 65)
        Me.Label_midalio_kb_code.Name = "Label_midalio_kb_code"
        Me.Label_midalio_kb_code.Size = New System.Drawing.Size(346, 13)
        Me.Label_midalio_kb_code.TabIndex = 129
        Me.Label_midalio_kb_code.Text = "Секретный код только для постановки/снятия охраны ( 4 цифры ):"
        '
        'TextBox_midalio_kb_code
        '
        Me.TextBox_midalio_kb_code.Location = New System.Drawing.Point(436, 65)
        Me.TextBox_midalio_kb_code.Name = "TextBox_midalio_kb_code"
        Me.TextBox_midalio_kb_code.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_midalio_kb_code.TabIndex = 128
        '
        'CheckBox_block_arm
        '
        Me.CheckBox_block_arm.AutoSize = True
        Me.CheckBox_block_arm.Location = New System.Drawing.Point(37, 395)
        Me.CheckBox_block_arm.Name = "CheckBox_block_arm"
        Me.CheckBox_block_arm.Size = New System.Drawing.Size(328, 17)
        Me.CheckBox_block_arm.TabIndex = 127
        Me.CheckBox_block_arm.Text = "блокировка постановки на охрану при нарушении датчиков"
        Me.CheckBox_block_arm.UseVisualStyleBackColor = True
        '
        'CheckBox_arm_wireless_control
        '
        Me.CheckBox_arm_wireless_control.AutoSize = True
        Me.CheckBox_arm_wireless_control.Location = New System.Drawing.Point(37, 372)
        Me.CheckBox_arm_wireless_control.Name = "CheckBox_arm_wireless_control"
        Me.CheckBox_arm_wireless_control.Size = New System.Drawing.Size(403, 17)
        Me.CheckBox_arm_wireless_control.TabIndex = 126
        Me.CheckBox_arm_wireless_control.Text = "оповещение о нарушенном радиогерконе в момент постановки на охрану"
        Me.CheckBox_arm_wireless_control.UseVisualStyleBackColor = True
        '
        'TextBox_force_code
        '
        Me.TextBox_force_code.Location = New System.Drawing.Point(436, 39)
        Me.TextBox_force_code.Name = "TextBox_force_code"
        Me.TextBox_force_code.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_force_code.TabIndex = 125
        '
        'Label_force_code
        '
        Me.Label_force_code.AutoSize = True
        Me.Label_force_code.Location = New System.Drawing.Point(40, 42)
        Me.Label_force_code.Name = "Label_force_code"
        Me.Label_force_code.Size = New System.Drawing.Size(383, 13)
        Me.Label_force_code.TabIndex = 124
        Me.Label_force_code.Text = "Секретный код для снятия охраны ""ПОД ПРИНУЖДЕНИЕМ"" ( 4 цифры ):"
        '
        'Label_balance_ussd
        '
        Me.Label_balance_ussd.AutoSize = True
        Me.Label_balance_ussd.Location = New System.Drawing.Point(228, 470)
        Me.Label_balance_ussd.Name = "Label_balance_ussd"
        Me.Label_balance_ussd.Size = New System.Drawing.Size(134, 13)
        Me.Label_balance_ussd.TabIndex = 103
        Me.Label_balance_ussd.Text = "USSD-запрос на Баланс:"
        '
        'Label_balance_level
        '
        Me.Label_balance_level.AutoSize = True
        Me.Label_balance_level.Location = New System.Drawing.Point(35, 470)
        Me.Label_balance_level.Name = "Label_balance_level"
        Me.Label_balance_level.Size = New System.Drawing.Size(86, 13)
        Me.Label_balance_level.TabIndex = 102
        Me.Label_balance_level.Text = "Порог баланса:"
        '
        'CheckBox_dtmf_not_owner_denied
        '
        Me.CheckBox_dtmf_not_owner_denied.AutoSize = True
        Me.CheckBox_dtmf_not_owner_denied.Location = New System.Drawing.Point(37, 326)
        Me.CheckBox_dtmf_not_owner_denied.Name = "CheckBox_dtmf_not_owner_denied"
        Me.CheckBox_dtmf_not_owner_denied.Size = New System.Drawing.Size(269, 17)
        Me.CheckBox_dtmf_not_owner_denied.TabIndex = 101
        Me.CheckBox_dtmf_not_owner_denied.Text = "запрет на DTMF-управление с ""чужого"" номера"
        Me.CheckBox_dtmf_not_owner_denied.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_not_owner_denied
        '
        Me.CheckBox_sms_not_owner_denied.AutoSize = True
        Me.CheckBox_sms_not_owner_denied.Location = New System.Drawing.Point(37, 303)
        Me.CheckBox_sms_not_owner_denied.Name = "CheckBox_sms_not_owner_denied"
        Me.CheckBox_sms_not_owner_denied.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox_sms_not_owner_denied.TabIndex = 100
        Me.CheckBox_sms_not_owner_denied.Text = "запрет на SMS-управление с ""чужого"" номера"
        Me.CheckBox_sms_not_owner_denied.UseVisualStyleBackColor = True
        '
        'TextBox_balance_ussd
        '
        Me.TextBox_balance_ussd.Location = New System.Drawing.Point(368, 467)
        Me.TextBox_balance_ussd.Name = "TextBox_balance_ussd"
        Me.TextBox_balance_ussd.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_balance_ussd.TabIndex = 99
        '
        'TextBox_balance_level
        '
        Me.TextBox_balance_level.Location = New System.Drawing.Point(127, 467)
        Me.TextBox_balance_level.Name = "TextBox_balance_level"
        Me.TextBox_balance_level.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_balance_level.TabIndex = 98
        '
        'CheckBox_armed_gr8
        '
        Me.CheckBox_armed_gr8.AutoSize = True
        Me.CheckBox_armed_gr8.Location = New System.Drawing.Point(492, 444)
        Me.CheckBox_armed_gr8.Name = "CheckBox_armed_gr8"
        Me.CheckBox_armed_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr8.TabIndex = 90
        Me.CheckBox_armed_gr8.Text = "8"
        Me.CheckBox_armed_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr7
        '
        Me.CheckBox_armed_gr7.AutoSize = True
        Me.CheckBox_armed_gr7.Location = New System.Drawing.Point(454, 444)
        Me.CheckBox_armed_gr7.Name = "CheckBox_armed_gr7"
        Me.CheckBox_armed_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr7.TabIndex = 88
        Me.CheckBox_armed_gr7.Text = "7"
        Me.CheckBox_armed_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr6
        '
        Me.CheckBox_armed_gr6.AutoSize = True
        Me.CheckBox_armed_gr6.Location = New System.Drawing.Point(416, 444)
        Me.CheckBox_armed_gr6.Name = "CheckBox_armed_gr6"
        Me.CheckBox_armed_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr6.TabIndex = 86
        Me.CheckBox_armed_gr6.Text = "6"
        Me.CheckBox_armed_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr5
        '
        Me.CheckBox_armed_gr5.AutoSize = True
        Me.CheckBox_armed_gr5.Location = New System.Drawing.Point(378, 444)
        Me.CheckBox_armed_gr5.Name = "CheckBox_armed_gr5"
        Me.CheckBox_armed_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr5.TabIndex = 84
        Me.CheckBox_armed_gr5.Text = "5"
        Me.CheckBox_armed_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr4
        '
        Me.CheckBox_armed_gr4.AutoSize = True
        Me.CheckBox_armed_gr4.Location = New System.Drawing.Point(340, 444)
        Me.CheckBox_armed_gr4.Name = "CheckBox_armed_gr4"
        Me.CheckBox_armed_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr4.TabIndex = 82
        Me.CheckBox_armed_gr4.Text = "4"
        Me.CheckBox_armed_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr3
        '
        Me.CheckBox_armed_gr3.AutoSize = True
        Me.CheckBox_armed_gr3.Location = New System.Drawing.Point(302, 444)
        Me.CheckBox_armed_gr3.Name = "CheckBox_armed_gr3"
        Me.CheckBox_armed_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr3.TabIndex = 80
        Me.CheckBox_armed_gr3.Text = "3"
        Me.CheckBox_armed_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr2
        '
        Me.CheckBox_armed_gr2.AutoSize = True
        Me.CheckBox_armed_gr2.Location = New System.Drawing.Point(264, 444)
        Me.CheckBox_armed_gr2.Name = "CheckBox_armed_gr2"
        Me.CheckBox_armed_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr2.TabIndex = 78
        Me.CheckBox_armed_gr2.Text = "2"
        Me.CheckBox_armed_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_armed_gr1
        '
        Me.CheckBox_armed_gr1.AutoSize = True
        Me.CheckBox_armed_gr1.Location = New System.Drawing.Point(226, 444)
        Me.CheckBox_armed_gr1.Name = "CheckBox_armed_gr1"
        Me.CheckBox_armed_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_armed_gr1.TabIndex = 76
        Me.CheckBox_armed_gr1.Text = "1"
        Me.CheckBox_armed_gr1.UseVisualStyleBackColor = True
        '
        'Label_armed_gr
        '
        Me.Label_armed_gr.AutoSize = True
        Me.Label_armed_gr.Location = New System.Drawing.Point(36, 444)
        Me.Label_armed_gr.Name = "Label_armed_gr"
        Me.Label_armed_gr.Size = New System.Drawing.Size(183, 13)
        Me.Label_armed_gr.TabIndex = 75
        Me.Label_armed_gr.Text = "Текущее состояние охраны Групп:"
        '
        'CheckBox_clear_buffer
        '
        Me.CheckBox_clear_buffer.AutoSize = True
        Me.CheckBox_clear_buffer.Location = New System.Drawing.Point(37, 417)
        Me.CheckBox_clear_buffer.Name = "CheckBox_clear_buffer"
        Me.CheckBox_clear_buffer.Size = New System.Drawing.Size(288, 17)
        Me.CheckBox_clear_buffer.TabIndex = 74
        Me.CheckBox_clear_buffer.Text = "очистка буфера смс-сообщений при снятии охраны"
        Me.CheckBox_clear_buffer.UseVisualStyleBackColor = True
        '
        'CheckBox_arm_wire_control
        '
        Me.CheckBox_arm_wire_control.AutoSize = True
        Me.CheckBox_arm_wire_control.Location = New System.Drawing.Point(37, 349)
        Me.CheckBox_arm_wire_control.Name = "CheckBox_arm_wire_control"
        Me.CheckBox_arm_wire_control.Size = New System.Drawing.Size(361, 17)
        Me.CheckBox_arm_wire_control.TabIndex = 73
        Me.CheckBox_arm_wire_control.Text = "оповещение о нарушенном входе в момент постановки на охрану"
        Me.CheckBox_arm_wire_control.UseVisualStyleBackColor = True
        '
        'TextBox_code
        '
        Me.TextBox_code.Location = New System.Drawing.Point(436, 13)
        Me.TextBox_code.Name = "TextBox_code"
        Me.TextBox_code.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_code.TabIndex = 72
        '
        'Label_code
        '
        Me.Label_code.AutoSize = True
        Me.Label_code.Location = New System.Drawing.Point(39, 20)
        Me.Label_code.Name = "Label_code"
        Me.Label_code.Size = New System.Drawing.Size(369, 13)
        Me.Label_code.TabIndex = 71
        Me.Label_code.Text = "Секретный код Администратора для управления прибором ( 4 цифры ):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Общие настройки"
        '
        'TabPage_ext_type
        '
        Me.TabPage_ext_type.Controls.Add(Me.ComboBox_ext_type)
        Me.TabPage_ext_type.Controls.Add(Me.Label_ext_type)
        Me.TabPage_ext_type.Controls.Add(Me.Label_ext)
        Me.TabPage_ext_type.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_ext_type.Name = "TabPage_ext_type"
        Me.TabPage_ext_type.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_ext_type.TabIndex = 9
        Me.TabPage_ext_type.Text = "e_t"
        Me.TabPage_ext_type.UseVisualStyleBackColor = True
        '
        'ComboBox_ext_type
        '
        Me.ComboBox_ext_type.FormattingEnabled = True
        Me.ComboBox_ext_type.Items.AddRange(New Object() {"4 входа / 4 выхода", "8 входов", "8 выходов"})
        Me.ComboBox_ext_type.Location = New System.Drawing.Point(177, 35)
        Me.ComboBox_ext_type.Name = "ComboBox_ext_type"
        Me.ComboBox_ext_type.Size = New System.Drawing.Size(219, 21)
        Me.ComboBox_ext_type.TabIndex = 116
        '
        'Label_ext_type
        '
        Me.Label_ext_type.AutoSize = True
        Me.Label_ext_type.Location = New System.Drawing.Point(40, 38)
        Me.Label_ext_type.Name = "Label_ext_type"
        Me.Label_ext_type.Size = New System.Drawing.Size(131, 13)
        Me.Label_ext_type.TabIndex = 115
        Me.Label_ext_type.Text = "Тип платы расширения: "
        '
        'Label_ext
        '
        Me.Label_ext.AutoSize = True
        Me.Label_ext.Location = New System.Drawing.Point(53, 16)
        Me.Label_ext.Name = "Label_ext"
        Me.Label_ext.Size = New System.Drawing.Size(101, 13)
        Me.Label_ext.TabIndex = 114
        Me.Label_ext.Text = "плата расширения"
        '
        'TabPage_ext_input
        '
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_delay_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_proxodnoi_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_kz_obriv_24h_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_mode_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_vxod_mode_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_vxod_type_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_type_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_ring_vxod_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_sms_vxod_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_norma_event_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_invert_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_invert_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_timeout_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_timeout_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_filtr_len_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_filtr_len_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_no_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_ok_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_no_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_ok_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_delay_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_24h_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_silent_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr8_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr7_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr6_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr5_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr4_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr3_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr2_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr1_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_gr_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_input_ext)
        Me.TabPage_ext_input.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_ext_input.Name = "TabPage_ext_input"
        Me.TabPage_ext_input.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_ext_input.TabIndex = 10
        Me.TabPage_ext_input.Text = "e_i"
        Me.TabPage_ext_input.UseVisualStyleBackColor = True
        '
        'TextBox_vxod_delay_ext
        '
        Me.TextBox_vxod_delay_ext.Location = New System.Drawing.Point(117, 279)
        Me.TextBox_vxod_delay_ext.Name = "TextBox_vxod_delay_ext"
        Me.TextBox_vxod_delay_ext.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_vxod_delay_ext.TabIndex = 177
        '
        'CheckBox_vxod_proxodnoi_ext
        '
        Me.CheckBox_vxod_proxodnoi_ext.AutoSize = True
        Me.CheckBox_vxod_proxodnoi_ext.Location = New System.Drawing.Point(327, 237)
        Me.CheckBox_vxod_proxodnoi_ext.Name = "CheckBox_vxod_proxodnoi_ext"
        Me.CheckBox_vxod_proxodnoi_ext.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox_vxod_proxodnoi_ext.TabIndex = 176
        Me.CheckBox_vxod_proxodnoi_ext.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_vxod_proxodnoi_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_kz_obriv_24h_ext
        '
        Me.CheckBox_kz_obriv_24h_ext.AutoSize = True
        Me.CheckBox_kz_obriv_24h_ext.Location = New System.Drawing.Point(107, 58)
        Me.CheckBox_kz_obriv_24h_ext.Name = "CheckBox_kz_obriv_24h_ext"
        Me.CheckBox_kz_obriv_24h_ext.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox_kz_obriv_24h_ext.TabIndex = 175
        Me.CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
        Me.CheckBox_kz_obriv_24h_ext.UseVisualStyleBackColor = True
        Me.CheckBox_kz_obriv_24h_ext.Visible = False
        '
        'Label_vxod_mode_ext
        '
        Me.Label_vxod_mode_ext.AutoSize = True
        Me.Label_vxod_mode_ext.Location = New System.Drawing.Point(26, 176)
        Me.Label_vxod_mode_ext.Name = "Label_vxod_mode_ext"
        Me.Label_vxod_mode_ext.Size = New System.Drawing.Size(80, 13)
        Me.Label_vxod_mode_ext.TabIndex = 174
        Me.Label_vxod_mode_ext.Text = "Режим входа: "
        Me.Label_vxod_mode_ext.Visible = False
        '
        'ComboBox_vxod_mode_ext
        '
        Me.ComboBox_vxod_mode_ext.FormattingEnabled = True
        Me.ComboBox_vxod_mode_ext.Items.AddRange(New Object() {"охранный", "резерв", "вкл/выкл охраны - постановка при переходе входа в НОРМА", "вкл/выкл охраны - постановка при переходе входа в НАРУШЕНО", "вкл/выкл охраны - импульсный режим"})
        Me.ComboBox_vxod_mode_ext.Location = New System.Drawing.Point(112, 173)
        Me.ComboBox_vxod_mode_ext.Name = "ComboBox_vxod_mode_ext"
        Me.ComboBox_vxod_mode_ext.Size = New System.Drawing.Size(424, 21)
        Me.ComboBox_vxod_mode_ext.TabIndex = 173
        Me.ComboBox_vxod_mode_ext.Visible = False
        '
        'ComboBox_vxod_type_ext
        '
        Me.ComboBox_vxod_type_ext.FormattingEnabled = True
        Me.ComboBox_vxod_type_ext.Items.AddRange(New Object() {"простой (без резистора)", "классический охранный (резистор 3кОм)", "параметрический охранный (резисторы 3кОм и 2кОм)", "параметрический 2-х зонный ОКО (резисторы 1кОм-2шт., 2кОм)"})
        Me.ComboBox_vxod_type_ext.Location = New System.Drawing.Point(107, 31)
        Me.ComboBox_vxod_type_ext.Name = "ComboBox_vxod_type_ext"
        Me.ComboBox_vxod_type_ext.Size = New System.Drawing.Size(429, 21)
        Me.ComboBox_vxod_type_ext.TabIndex = 172
        '
        'Label_vxod_type_ext
        '
        Me.Label_vxod_type_ext.AutoSize = True
        Me.Label_vxod_type_ext.Location = New System.Drawing.Point(26, 34)
        Me.Label_vxod_type_ext.Name = "Label_vxod_type_ext"
        Me.Label_vxod_type_ext.Size = New System.Drawing.Size(75, 13)
        Me.Label_vxod_type_ext.TabIndex = 171
        Me.Label_vxod_type_ext.Text = "Тип шлейфа: "
        '
        'CheckBox_ring_vxod_ext
        '
        Me.CheckBox_ring_vxod_ext.AutoSize = True
        Me.CheckBox_ring_vxod_ext.Location = New System.Drawing.Point(295, 124)
        Me.CheckBox_ring_vxod_ext.Name = "CheckBox_ring_vxod_ext"
        Me.CheckBox_ring_vxod_ext.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_ring_vxod_ext.TabIndex = 170
        Me.CheckBox_ring_vxod_ext.Text = "Звонок"
        Me.CheckBox_ring_vxod_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_vxod_ext
        '
        Me.CheckBox_sms_vxod_ext.AutoSize = True
        Me.CheckBox_sms_vxod_ext.Location = New System.Drawing.Point(240, 124)
        Me.CheckBox_sms_vxod_ext.Name = "CheckBox_sms_vxod_ext"
        Me.CheckBox_sms_vxod_ext.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox_sms_vxod_ext.TabIndex = 169
        Me.CheckBox_sms_vxod_ext.Text = "SMS"
        Me.CheckBox_sms_vxod_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_norma_event_ext
        '
        Me.CheckBox_vxod_norma_event_ext.AutoSize = True
        Me.CheckBox_vxod_norma_event_ext.Location = New System.Drawing.Point(240, 101)
        Me.CheckBox_vxod_norma_event_ext.Name = "CheckBox_vxod_norma_event_ext"
        Me.CheckBox_vxod_norma_event_ext.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox_vxod_norma_event_ext.TabIndex = 168
        Me.CheckBox_vxod_norma_event_ext.Text = "оповещение при восстановлении"
        Me.CheckBox_vxod_norma_event_ext.UseVisualStyleBackColor = True
        '
        'Label_invert_ext
        '
        Me.Label_invert_ext.AutoSize = True
        Me.Label_invert_ext.Location = New System.Drawing.Point(232, 150)
        Me.Label_invert_ext.Name = "Label_invert_ext"
        Me.Label_invert_ext.Size = New System.Drawing.Size(83, 13)
        Me.Label_invert_ext.TabIndex = 167
        Me.Label_invert_ext.Text = "ТРЕВОГА при: "
        '
        'ComboBox_invert_ext
        '
        Me.ComboBox_invert_ext.FormattingEnabled = True
        Me.ComboBox_invert_ext.Items.AddRange(New Object() {"замыкании контактов датчика", "размыкании контактов датчика"})
        Me.ComboBox_invert_ext.Location = New System.Drawing.Point(321, 147)
        Me.ComboBox_invert_ext.Name = "ComboBox_invert_ext"
        Me.ComboBox_invert_ext.Size = New System.Drawing.Size(215, 21)
        Me.ComboBox_invert_ext.TabIndex = 166
        '
        'TextBox_vxod_timeout_ext
        '
        Me.TextBox_vxod_timeout_ext.Location = New System.Drawing.Point(97, 329)
        Me.TextBox_vxod_timeout_ext.Name = "TextBox_vxod_timeout_ext"
        Me.TextBox_vxod_timeout_ext.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_vxod_timeout_ext.TabIndex = 165
        '
        'Label_vxod_timeout_ext
        '
        Me.Label_vxod_timeout_ext.AutoSize = True
        Me.Label_vxod_timeout_ext.Location = New System.Drawing.Point(26, 332)
        Me.Label_vxod_timeout_ext.Name = "Label_vxod_timeout_ext"
        Me.Label_vxod_timeout_ext.Size = New System.Drawing.Size(65, 13)
        Me.Label_vxod_timeout_ext.TabIndex = 164
        Me.Label_vxod_timeout_ext.Text = "Пауза ( с ): "
        '
        'TextBox_filtr_len_ext
        '
        Me.TextBox_filtr_len_ext.Location = New System.Drawing.Point(139, 303)
        Me.TextBox_filtr_len_ext.Name = "TextBox_filtr_len_ext"
        Me.TextBox_filtr_len_ext.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_filtr_len_ext.TabIndex = 163
        '
        'Label_filtr_len_ext
        '
        Me.Label_filtr_len_ext.AutoSize = True
        Me.Label_filtr_len_ext.Location = New System.Drawing.Point(26, 306)
        Me.Label_filtr_len_ext.Name = "Label_filtr_len_ext"
        Me.Label_filtr_len_ext.Size = New System.Drawing.Size(101, 13)
        Me.Label_filtr_len_ext.TabIndex = 162
        Me.Label_filtr_len_ext.Text = "Фильтр ( *10 мс ): "
        '
        'TextBox_vxod_no_ext
        '
        Me.TextBox_vxod_no_ext.Location = New System.Drawing.Point(29, 147)
        Me.TextBox_vxod_no_ext.Name = "TextBox_vxod_no_ext"
        Me.TextBox_vxod_no_ext.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_no_ext.TabIndex = 161
        '
        'TextBox_vxod_ok_ext
        '
        Me.TextBox_vxod_ok_ext.Location = New System.Drawing.Point(29, 101)
        Me.TextBox_vxod_ok_ext.Name = "TextBox_vxod_ok_ext"
        Me.TextBox_vxod_ok_ext.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_ok_ext.TabIndex = 160
        '
        'Label_vxod_no_ext
        '
        Me.Label_vxod_no_ext.AutoSize = True
        Me.Label_vxod_no_ext.Location = New System.Drawing.Point(26, 131)
        Me.Label_vxod_no_ext.Name = "Label_vxod_no_ext"
        Me.Label_vxod_no_ext.Size = New System.Drawing.Size(196, 13)
        Me.Label_vxod_no_ext.TabIndex = 159
        Me.Label_vxod_no_ext.Text = "Текст в sms при состоянии ТРЕВОГА"
        '
        'Label_vxod_ok_ext
        '
        Me.Label_vxod_ok_ext.AutoSize = True
        Me.Label_vxod_ok_ext.Location = New System.Drawing.Point(26, 85)
        Me.Label_vxod_ok_ext.Name = "Label_vxod_ok_ext"
        Me.Label_vxod_ok_ext.Size = New System.Drawing.Size(186, 13)
        Me.Label_vxod_ok_ext.TabIndex = 158
        Me.Label_vxod_ok_ext.Text = "Текст в sms при состоянии НОРМА"
        '
        'Label_vxod_delay_ext
        '
        Me.Label_vxod_delay_ext.AutoSize = True
        Me.Label_vxod_delay_ext.Location = New System.Drawing.Point(26, 282)
        Me.Label_vxod_delay_ext.Name = "Label_vxod_delay_ext"
        Me.Label_vxod_delay_ext.Size = New System.Drawing.Size(85, 13)
        Me.Label_vxod_delay_ext.TabIndex = 157
        Me.Label_vxod_delay_ext.Text = "Задержка ( с ): "
        '
        'CheckBox_vxod_24h_ext
        '
        Me.CheckBox_vxod_24h_ext.AutoSize = True
        Me.CheckBox_vxod_24h_ext.Location = New System.Drawing.Point(29, 260)
        Me.CheckBox_vxod_24h_ext.Name = "CheckBox_vxod_24h_ext"
        Me.CheckBox_vxod_24h_ext.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox_vxod_24h_ext.TabIndex = 155
        Me.CheckBox_vxod_24h_ext.Text = "режим входа ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_vxod_24h_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_silent_ext
        '
        Me.CheckBox_vxod_silent_ext.AutoSize = True
        Me.CheckBox_vxod_silent_ext.Location = New System.Drawing.Point(29, 237)
        Me.CheckBox_vxod_silent_ext.Name = "CheckBox_vxod_silent_ext"
        Me.CheckBox_vxod_silent_ext.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox_vxod_silent_ext.TabIndex = 154
        Me.CheckBox_vxod_silent_ext.Text = "режим входа ""ТИХИЙ"""
        Me.CheckBox_vxod_silent_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr8_ext
        '
        Me.CheckBox_vxod_gr8_ext.AutoSize = True
        Me.CheckBox_vxod_gr8_ext.Location = New System.Drawing.Point(295, 214)
        Me.CheckBox_vxod_gr8_ext.Name = "CheckBox_vxod_gr8_ext"
        Me.CheckBox_vxod_gr8_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr8_ext.TabIndex = 153
        Me.CheckBox_vxod_gr8_ext.Text = "8"
        Me.CheckBox_vxod_gr8_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr7_ext
        '
        Me.CheckBox_vxod_gr7_ext.AutoSize = True
        Me.CheckBox_vxod_gr7_ext.Location = New System.Drawing.Point(257, 214)
        Me.CheckBox_vxod_gr7_ext.Name = "CheckBox_vxod_gr7_ext"
        Me.CheckBox_vxod_gr7_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr7_ext.TabIndex = 152
        Me.CheckBox_vxod_gr7_ext.Text = "7"
        Me.CheckBox_vxod_gr7_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr6_ext
        '
        Me.CheckBox_vxod_gr6_ext.AutoSize = True
        Me.CheckBox_vxod_gr6_ext.Location = New System.Drawing.Point(219, 214)
        Me.CheckBox_vxod_gr6_ext.Name = "CheckBox_vxod_gr6_ext"
        Me.CheckBox_vxod_gr6_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr6_ext.TabIndex = 151
        Me.CheckBox_vxod_gr6_ext.Text = "6"
        Me.CheckBox_vxod_gr6_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr5_ext
        '
        Me.CheckBox_vxod_gr5_ext.AutoSize = True
        Me.CheckBox_vxod_gr5_ext.Location = New System.Drawing.Point(181, 214)
        Me.CheckBox_vxod_gr5_ext.Name = "CheckBox_vxod_gr5_ext"
        Me.CheckBox_vxod_gr5_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr5_ext.TabIndex = 150
        Me.CheckBox_vxod_gr5_ext.Text = "5"
        Me.CheckBox_vxod_gr5_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr4_ext
        '
        Me.CheckBox_vxod_gr4_ext.AutoSize = True
        Me.CheckBox_vxod_gr4_ext.Location = New System.Drawing.Point(143, 214)
        Me.CheckBox_vxod_gr4_ext.Name = "CheckBox_vxod_gr4_ext"
        Me.CheckBox_vxod_gr4_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr4_ext.TabIndex = 149
        Me.CheckBox_vxod_gr4_ext.Text = "4"
        Me.CheckBox_vxod_gr4_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr3_ext
        '
        Me.CheckBox_vxod_gr3_ext.AutoSize = True
        Me.CheckBox_vxod_gr3_ext.Location = New System.Drawing.Point(105, 214)
        Me.CheckBox_vxod_gr3_ext.Name = "CheckBox_vxod_gr3_ext"
        Me.CheckBox_vxod_gr3_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr3_ext.TabIndex = 148
        Me.CheckBox_vxod_gr3_ext.Text = "3"
        Me.CheckBox_vxod_gr3_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr2_ext
        '
        Me.CheckBox_vxod_gr2_ext.AutoSize = True
        Me.CheckBox_vxod_gr2_ext.Location = New System.Drawing.Point(67, 214)
        Me.CheckBox_vxod_gr2_ext.Name = "CheckBox_vxod_gr2_ext"
        Me.CheckBox_vxod_gr2_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr2_ext.TabIndex = 147
        Me.CheckBox_vxod_gr2_ext.Text = "2"
        Me.CheckBox_vxod_gr2_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr1_ext
        '
        Me.CheckBox_vxod_gr1_ext.AutoSize = True
        Me.CheckBox_vxod_gr1_ext.Location = New System.Drawing.Point(29, 214)
        Me.CheckBox_vxod_gr1_ext.Name = "CheckBox_vxod_gr1_ext"
        Me.CheckBox_vxod_gr1_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr1_ext.TabIndex = 146
        Me.CheckBox_vxod_gr1_ext.Text = "1"
        Me.CheckBox_vxod_gr1_ext.UseVisualStyleBackColor = True
        '
        'Label_vxod_gr_ext
        '
        Me.Label_vxod_gr_ext.AutoSize = True
        Me.Label_vxod_gr_ext.Location = New System.Drawing.Point(26, 198)
        Me.Label_vxod_gr_ext.Name = "Label_vxod_gr_ext"
        Me.Label_vxod_gr_ext.Size = New System.Drawing.Size(202, 13)
        Me.Label_vxod_gr_ext.TabIndex = 145
        Me.Label_vxod_gr_ext.Text = "Принадлежность к охранным группам"
        '
        'Label_input_ext
        '
        Me.Label_input_ext.AutoSize = True
        Me.Label_input_ext.Location = New System.Drawing.Point(39, 12)
        Me.Label_input_ext.Name = "Label_input_ext"
        Me.Label_input_ext.Size = New System.Drawing.Size(30, 13)
        Me.Label_input_ext.TabIndex = 144
        Me.Label_input_ext.Text = "вход"
        '
        'TabPage_ext_output
        '
        Me.TabPage_ext_output.Controls.Add(Me.ComboBox_output_timetable_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_timetable_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_check_group_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_wired_vxod_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_invert_output_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_group_armed_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr8_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr7_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr6_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr5_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr4_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr3_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr2_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr1_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_group_trevoga_ext)
        Me.TabPage_ext_output.Controls.Add(Me.TextBox_output_len_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_len_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_function_ext)
        Me.TabPage_ext_output.Controls.Add(Me.ComboBox_out_function_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_ext)
        Me.TabPage_ext_output.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_ext_output.Name = "TabPage_ext_output"
        Me.TabPage_ext_output.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_ext_output.TabIndex = 11
        Me.TabPage_ext_output.Text = "e_o"
        Me.TabPage_ext_output.UseVisualStyleBackColor = True
        '
        'ComboBox_output_timetable_ext
        '
        Me.ComboBox_output_timetable_ext.FormattingEnabled = True
        Me.ComboBox_output_timetable_ext.Items.AddRange(New Object() {"выключено", "Расписание-1", "Расписание-2", "Расписание-3", "Расписание-4", "Расписание-5", "Расписание-6", "Расписание-7", "Расписание-8"})
        Me.ComboBox_output_timetable_ext.Location = New System.Drawing.Point(146, 140)
        Me.ComboBox_output_timetable_ext.Name = "ComboBox_output_timetable_ext"
        Me.ComboBox_output_timetable_ext.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox_output_timetable_ext.TabIndex = 147
        '
        'Label_output_timetable_ext
        '
        Me.Label_output_timetable_ext.AutoSize = True
        Me.Label_output_timetable_ext.Location = New System.Drawing.Point(14, 143)
        Me.Label_output_timetable_ext.Name = "Label_output_timetable_ext"
        Me.Label_output_timetable_ext.Size = New System.Drawing.Size(126, 13)
        Me.Label_output_timetable_ext.TabIndex = 146
        Me.Label_output_timetable_ext.Text = "Работа по расписанию:"
        Me.Label_output_timetable_ext.UseMnemonic = False
        '
        'Label_check_group_ext
        '
        Me.Label_check_group_ext.AutoSize = True
        Me.Label_check_group_ext.Location = New System.Drawing.Point(14, 97)
        Me.Label_check_group_ext.Name = "Label_check_group_ext"
        Me.Label_check_group_ext.Size = New System.Drawing.Size(94, 13)
        Me.Label_check_group_ext.TabIndex = 133
        Me.Label_check_group_ext.Text = "Укажите группы:"
        Me.Label_check_group_ext.Visible = False
        '
        'Label_wired_vxod_ext
        '
        Me.Label_wired_vxod_ext.AutoSize = True
        Me.Label_wired_vxod_ext.Location = New System.Drawing.Point(14, 97)
        Me.Label_wired_vxod_ext.Name = "Label_wired_vxod_ext"
        Me.Label_wired_vxod_ext.Size = New System.Drawing.Size(146, 13)
        Me.Label_wired_vxod_ext.TabIndex = 132
        Me.Label_wired_vxod_ext.Text = "Укажите проводные входа:"
        Me.Label_wired_vxod_ext.Visible = False
        '
        'CheckBox_invert_output_ext
        '
        Me.CheckBox_invert_output_ext.AutoSize = True
        Me.CheckBox_invert_output_ext.Location = New System.Drawing.Point(452, 45)
        Me.CheckBox_invert_output_ext.Name = "CheckBox_invert_output_ext"
        Me.CheckBox_invert_output_ext.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox_invert_output_ext.TabIndex = 131
        Me.CheckBox_invert_output_ext.Text = "инверсия"
        Me.CheckBox_invert_output_ext.UseVisualStyleBackColor = True
        '
        'Label_output_group_armed_ext
        '
        Me.Label_output_group_armed_ext.AutoSize = True
        Me.Label_output_group_armed_ext.Location = New System.Drawing.Point(14, 97)
        Me.Label_output_group_armed_ext.Name = "Label_output_group_armed_ext"
        Me.Label_output_group_armed_ext.Size = New System.Drawing.Size(182, 13)
        Me.Label_output_group_armed_ext.TabIndex = 130
        Me.Label_output_group_armed_ext.Text = "Включение, если в охране группы:"
        Me.Label_output_group_armed_ext.Visible = False
        '
        'CheckBox_output_gr8_ext
        '
        Me.CheckBox_output_gr8_ext.AutoSize = True
        Me.CheckBox_output_gr8_ext.Location = New System.Drawing.Point(283, 113)
        Me.CheckBox_output_gr8_ext.Name = "CheckBox_output_gr8_ext"
        Me.CheckBox_output_gr8_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr8_ext.TabIndex = 129
        Me.CheckBox_output_gr8_ext.Text = "8"
        Me.CheckBox_output_gr8_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr7_ext
        '
        Me.CheckBox_output_gr7_ext.AutoSize = True
        Me.CheckBox_output_gr7_ext.Location = New System.Drawing.Point(245, 113)
        Me.CheckBox_output_gr7_ext.Name = "CheckBox_output_gr7_ext"
        Me.CheckBox_output_gr7_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr7_ext.TabIndex = 128
        Me.CheckBox_output_gr7_ext.Text = "7"
        Me.CheckBox_output_gr7_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr6_ext
        '
        Me.CheckBox_output_gr6_ext.AutoSize = True
        Me.CheckBox_output_gr6_ext.Location = New System.Drawing.Point(207, 113)
        Me.CheckBox_output_gr6_ext.Name = "CheckBox_output_gr6_ext"
        Me.CheckBox_output_gr6_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr6_ext.TabIndex = 127
        Me.CheckBox_output_gr6_ext.Text = "6"
        Me.CheckBox_output_gr6_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr5_ext
        '
        Me.CheckBox_output_gr5_ext.AutoSize = True
        Me.CheckBox_output_gr5_ext.Location = New System.Drawing.Point(169, 113)
        Me.CheckBox_output_gr5_ext.Name = "CheckBox_output_gr5_ext"
        Me.CheckBox_output_gr5_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr5_ext.TabIndex = 126
        Me.CheckBox_output_gr5_ext.Text = "5"
        Me.CheckBox_output_gr5_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr4_ext
        '
        Me.CheckBox_output_gr4_ext.AutoSize = True
        Me.CheckBox_output_gr4_ext.Location = New System.Drawing.Point(131, 113)
        Me.CheckBox_output_gr4_ext.Name = "CheckBox_output_gr4_ext"
        Me.CheckBox_output_gr4_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr4_ext.TabIndex = 125
        Me.CheckBox_output_gr4_ext.Text = "4"
        Me.CheckBox_output_gr4_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr3_ext
        '
        Me.CheckBox_output_gr3_ext.AutoSize = True
        Me.CheckBox_output_gr3_ext.Location = New System.Drawing.Point(93, 113)
        Me.CheckBox_output_gr3_ext.Name = "CheckBox_output_gr3_ext"
        Me.CheckBox_output_gr3_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr3_ext.TabIndex = 124
        Me.CheckBox_output_gr3_ext.Text = "3"
        Me.CheckBox_output_gr3_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr2_ext
        '
        Me.CheckBox_output_gr2_ext.AutoSize = True
        Me.CheckBox_output_gr2_ext.Location = New System.Drawing.Point(55, 113)
        Me.CheckBox_output_gr2_ext.Name = "CheckBox_output_gr2_ext"
        Me.CheckBox_output_gr2_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr2_ext.TabIndex = 123
        Me.CheckBox_output_gr2_ext.Text = "2"
        Me.CheckBox_output_gr2_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr1_ext
        '
        Me.CheckBox_output_gr1_ext.AutoSize = True
        Me.CheckBox_output_gr1_ext.Location = New System.Drawing.Point(17, 113)
        Me.CheckBox_output_gr1_ext.Name = "CheckBox_output_gr1_ext"
        Me.CheckBox_output_gr1_ext.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr1_ext.TabIndex = 122
        Me.CheckBox_output_gr1_ext.Text = "1"
        Me.CheckBox_output_gr1_ext.UseVisualStyleBackColor = True
        '
        'Label_output_group_trevoga_ext
        '
        Me.Label_output_group_trevoga_ext.AutoSize = True
        Me.Label_output_group_trevoga_ext.Location = New System.Drawing.Point(13, 97)
        Me.Label_output_group_trevoga_ext.Name = "Label_output_group_trevoga_ext"
        Me.Label_output_group_trevoga_ext.Size = New System.Drawing.Size(227, 13)
        Me.Label_output_group_trevoga_ext.TabIndex = 121
        Me.Label_output_group_trevoga_ext.Text = "Включение при тревоге датчика из группы:"
        '
        'TextBox_output_len_ext
        '
        Me.TextBox_output_len_ext.Location = New System.Drawing.Point(171, 67)
        Me.TextBox_output_len_ext.Name = "TextBox_output_len_ext"
        Me.TextBox_output_len_ext.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_output_len_ext.TabIndex = 120
        '
        'Label_output_len_ext
        '
        Me.Label_output_len_ext.AutoSize = True
        Me.Label_output_len_ext.Location = New System.Drawing.Point(13, 70)
        Me.Label_output_len_ext.Name = "Label_output_len_ext"
        Me.Label_output_len_ext.Size = New System.Drawing.Size(152, 13)
        Me.Label_output_len_ext.TabIndex = 119
        Me.Label_output_len_ext.Text = "Длина импульса ( *100 мс ): "
        '
        'Label_output_function_ext
        '
        Me.Label_output_function_ext.AutoSize = True
        Me.Label_output_function_ext.Location = New System.Drawing.Point(13, 46)
        Me.Label_output_function_ext.Name = "Label_output_function_ext"
        Me.Label_output_function_ext.Size = New System.Drawing.Size(114, 13)
        Me.Label_output_function_ext.TabIndex = 118
        Me.Label_output_function_ext.Text = "Назначение выхода: "
        '
        'ComboBox_out_function_ext
        '
        Me.ComboBox_out_function_ext.FormattingEnabled = True
        Me.ComboBox_out_function_ext.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "резерв", "СИРЕНА", "СВЕТОДИОД", "резерв"})
        Me.ComboBox_out_function_ext.Location = New System.Drawing.Point(131, 43)
        Me.ComboBox_out_function_ext.Name = "ComboBox_out_function_ext"
        Me.ComboBox_out_function_ext.Size = New System.Drawing.Size(315, 21)
        Me.ComboBox_out_function_ext.TabIndex = 117
        '
        'Label_output_ext
        '
        Me.Label_output_ext.AutoSize = True
        Me.Label_output_ext.Location = New System.Drawing.Point(30, 12)
        Me.Label_output_ext.Name = "Label_output_ext"
        Me.Label_output_ext.Size = New System.Drawing.Size(38, 13)
        Me.Label_output_ext.TabIndex = 116
        Me.Label_output_ext.Text = "выход"
        '
        'TabPage_timetable
        '
        Me.TabPage_timetable.Controls.Add(Me.DataGridView_timetable)
        Me.TabPage_timetable.Controls.Add(Me.Label_timetable)
        Me.TabPage_timetable.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_timetable.Name = "TabPage_timetable"
        Me.TabPage_timetable.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_timetable.TabIndex = 12
        Me.TabPage_timetable.Text = "time"
        Me.TabPage_timetable.UseVisualStyleBackColor = True
        '
        'DataGridView_timetable
        '
        Me.DataGridView_timetable.AllowUserToAddRows = False
        Me.DataGridView_timetable.AllowUserToDeleteRows = False
        Me.DataGridView_timetable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_timetable.Location = New System.Drawing.Point(8, 37)
        Me.DataGridView_timetable.Name = "DataGridView_timetable"
        Me.DataGridView_timetable.ReadOnly = True
        Me.DataGridView_timetable.Size = New System.Drawing.Size(625, 207)
        Me.DataGridView_timetable.TabIndex = 2
        '
        'Label_timetable
        '
        Me.Label_timetable.AutoSize = True
        Me.Label_timetable.Location = New System.Drawing.Point(55, 10)
        Me.Label_timetable.Name = "Label_timetable"
        Me.Label_timetable.Size = New System.Drawing.Size(68, 13)
        Me.Label_timetable.TabIndex = 1
        Me.Label_timetable.Text = "Расписание"
        '
        'TabPage_adc
        '
        Me.TabPage_adc.Controls.Add(Me.ComboBox_adc_output)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_output)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group8)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group7)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group6)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group5)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group4)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group3)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group2)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group1)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_group)
        Me.TabPage_adc.Controls.Add(Me.TextBox_adc_Vmax)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_Vmax)
        Me.TabPage_adc.Controls.Add(Me.TextBox_adc_Vmin)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_Vmin)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_tamper)
        Me.TabPage_adc.Controls.Add(Me.Label_adc)
        Me.TabPage_adc.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_adc.Name = "TabPage_adc"
        Me.TabPage_adc.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_adc.TabIndex = 13
        Me.TabPage_adc.Text = "adc"
        Me.TabPage_adc.UseVisualStyleBackColor = True
        '
        'ComboBox_adc_output
        '
        Me.ComboBox_adc_output.FormattingEnabled = True
        Me.ComboBox_adc_output.Items.AddRange(New Object() {"выключено", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        Me.ComboBox_adc_output.Location = New System.Drawing.Point(169, 160)
        Me.ComboBox_adc_output.Name = "ComboBox_adc_output"
        Me.ComboBox_adc_output.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox_adc_output.TabIndex = 160
        '
        'Label_adc_output
        '
        Me.Label_adc_output.AutoSize = True
        Me.Label_adc_output.Location = New System.Drawing.Point(43, 163)
        Me.Label_adc_output.Name = "Label_adc_output"
        Me.Label_adc_output.Size = New System.Drawing.Size(120, 13)
        Me.Label_adc_output.TabIndex = 159
        Me.Label_adc_output.Text = "Управление выходом:"
        Me.Label_adc_output.UseMnemonic = False
        '
        'CheckBox_adc_group8
        '
        Me.CheckBox_adc_group8.AutoSize = True
        Me.CheckBox_adc_group8.Location = New System.Drawing.Point(312, 134)
        Me.CheckBox_adc_group8.Name = "CheckBox_adc_group8"
        Me.CheckBox_adc_group8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group8.TabIndex = 158
        Me.CheckBox_adc_group8.Text = "8"
        Me.CheckBox_adc_group8.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group7
        '
        Me.CheckBox_adc_group7.AutoSize = True
        Me.CheckBox_adc_group7.Location = New System.Drawing.Point(274, 134)
        Me.CheckBox_adc_group7.Name = "CheckBox_adc_group7"
        Me.CheckBox_adc_group7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group7.TabIndex = 157
        Me.CheckBox_adc_group7.Text = "7"
        Me.CheckBox_adc_group7.UseVisualStyleBackColor = True
    End Sub
End Class
