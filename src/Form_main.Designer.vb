Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'TreeView_Config
        '
        Me.TreeView_Config.Size = New System.Drawing.Size(235, 520)
        Me.TreeView_Config.TabIndex = 0
        '
        'TabControl_config
        '
        Me.TabControl_config.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl_config.Controls.Add(Me.TabPage_input)
        Me.TabControl_config.Controls.Add(Me.TabPage_owner)
        Me.TabControl_config.Controls.Add(Me.TabPage_output)
        Me.TabControl_config.Controls.Add(Me.TabPage_IButton)
        Me.TabControl_config.Controls.Add(Me.TabPage_radio)
        Me.TabControl_config.Controls.Add(Me.TabPage_DS1820)
        Me.TabControl_config.Controls.Add(Me.TabPage_GPRS)
        Me.TabControl_config.Controls.Add(Me.TabPage_start)
        Me.TabControl_config.Controls.Add(Me.TabPage_common)
        Me.TabControl_config.Controls.Add(Me.TabPage_ext_type)
        Me.TabControl_config.Controls.Add(Me.TabPage_ext_input)
        Me.TabControl_config.Controls.Add(Me.TabPage_ext_output)
        Me.TabControl_config.Controls.Add(Me.TabPage_timetable)
        Me.TabControl_config.Controls.Add(Me.TabPage_adc)
        Me.TabControl_config.Controls.Add(Me.TabPage_expert)
        Me.TabControl_config.Controls.Add(Me.TabPage_ext0_input)
        Me.TabControl_config.Controls.Add(Me.TabPage_ext0_output)
        Me.TabControl_config.Location = New System.Drawing.Point(191, 34)
        Me.TabControl_config.Multiline = True
        Me.TabControl_config.Name = "TabControl_config"
        Me.TabControl_config.SelectedIndex = 0
        Me.TabControl_config.Size = New System.Drawing.Size(686, 520)
        Me.TabControl_config.TabIndex = 1
        '
        'TabPage_input
        '
        Me.TabPage_input.Controls.Add(Me.GroupBox_acc)
        Me.TabPage_input.Controls.Add(Me.CheckBox_ext0_out_active)
        Me.TabPage_input.Controls.Add(Me.CheckBox_adc1)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_proxodnoi)
        Me.TabPage_input.Controls.Add(Me.CheckBox_kz_obriv_24h)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_mode)
        Me.TabPage_input.Controls.Add(Me.ComboBox_vxod_mode)
        Me.TabPage_input.Controls.Add(Me.ComboBox_vxod_type)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_type)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_obriv)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_KZ)
        Me.TabPage_input.Controls.Add(Me.CheckBox_ring_vxod)
        Me.TabPage_input.Controls.Add(Me.CheckBox_sms_vxod)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_norma_event)
        Me.TabPage_input.Controls.Add(Me.Label_invert)
        Me.TabPage_input.Controls.Add(Me.ComboBox_invert)
        Me.TabPage_input.Controls.Add(Me.TextBox_vxod_timeout)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_timeout)
        Me.TabPage_input.Controls.Add(Me.TextBox_filtr_len)
        Me.TabPage_input.Controls.Add(Me.Label_filtr_len)
        Me.TabPage_input.Controls.Add(Me.TextBox_vxod_no)
        Me.TabPage_input.Controls.Add(Me.TextBox_vxod_ok)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_no)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_ok)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_delay)
        Me.TabPage_input.Controls.Add(Me.ComboBox_vxod_delay)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_24h)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_silent)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr8)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr7)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr6)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr5)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr4)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr3)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr2)
        Me.TabPage_input.Controls.Add(Me.CheckBox_vxod_gr1)
        Me.TabPage_input.Controls.Add(Me.Label_vxod_gr)
        Me.TabPage_input.Controls.Add(Me.Label_input)
        Me.TabPage_input.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_input.Name = "TabPage_input"
        Me.TabPage_input.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_input.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_input.TabIndex = 0
        Me.TabPage_input.UseVisualStyleBackColor = True
        '
        'GroupBox_acc
        '
        Me.GroupBox_acc.Controls.Add(Me.Label_filtr_AKB_len)
        Me.GroupBox_acc.Controls.Add(Me.Label_vxod_low)
        Me.GroupBox_acc.Controls.Add(Me.Label_acc_capacity)
        Me.GroupBox_acc.Controls.Add(Me.TextBox_vxod_low)
        Me.GroupBox_acc.Controls.Add(Me.ComboBox_acc_capacity)
        Me.GroupBox_acc.Controls.Add(Me.TextBox_filtr_AKB_len)
        Me.GroupBox_acc.Controls.Add(Me.Label_external_bbp)
        Me.GroupBox_acc.Controls.Add(Me.TextBox_external_bbp)
        Me.GroupBox_acc.Location = New System.Drawing.Point(36, 356)
        Me.GroupBox_acc.Name = "GroupBox_acc"
        Me.GroupBox_acc.Size = New System.Drawing.Size(507, 117)
        Me.GroupBox_acc.TabIndex = 154
        Me.GroupBox_acc.TabStop = False
        '
        'Label_filtr_AKB_len
        '
        Me.Label_filtr_AKB_len.AutoSize = True
        Me.Label_filtr_AKB_len.Location = New System.Drawing.Point(298, 35)
        Me.Label_filtr_AKB_len.Name = "Label_filtr_AKB_len"
        Me.Label_filtr_AKB_len.Size = New System.Drawing.Size(125, 13)
        Me.Label_filtr_AKB_len.TabIndex = 101
        Me.Label_filtr_AKB_len.Text = "Фильтр АКБ ( *10 мс ): "
        '
        'Label_vxod_low
        '
        Me.Label_vxod_low.AutoSize = True
        Me.Label_vxod_low.Location = New System.Drawing.Point(7, 16)
        Me.Label_vxod_low.Name = "Label_vxod_low"
        Me.Label_vxod_low.Size = New System.Drawing.Size(286, 13)
        Me.Label_vxod_low.TabIndex = 32
        Me.Label_vxod_low.Text = "Текст в sms при состоянии РАЗРЯД АККУМУЛЯТОРА"
        '
        'Label_acc_capacity
        '
        Me.Label_acc_capacity.AutoSize = True
        Me.Label_acc_capacity.Location = New System.Drawing.Point(7, 89)
        Me.Label_acc_capacity.Name = "Label_acc_capacity"
        Me.Label_acc_capacity.Size = New System.Drawing.Size(160, 13)
        Me.Label_acc_capacity.TabIndex = 146
        Me.Label_acc_capacity.Text = "Емкость резервной 12В АКБ: "
        '
        'TextBox_vxod_low
        '
        Me.TextBox_vxod_low.Location = New System.Drawing.Point(10, 32)
        Me.TextBox_vxod_low.Name = "TextBox_vxod_low"
        Me.TextBox_vxod_low.Size = New System.Drawing.Size(199, 20)
        Me.TextBox_vxod_low.TabIndex = 33
        '
        'ComboBox_acc_capacity
        '
        Me.ComboBox_acc_capacity.FormattingEnabled = True
        Me.ComboBox_acc_capacity.Items.AddRange(New Object() {"менее 4 Ач", "4-5 Ач", "более 5 Ач"})
        Me.ComboBox_acc_capacity.Location = New System.Drawing.Point(173, 86)
        Me.ComboBox_acc_capacity.Name = "ComboBox_acc_capacity"
        Me.ComboBox_acc_capacity.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox_acc_capacity.TabIndex = 145
        '
        'TextBox_filtr_AKB_len
        '
        Me.TextBox_filtr_AKB_len.Location = New System.Drawing.Point(429, 32)
        Me.TextBox_filtr_AKB_len.Name = "TextBox_filtr_AKB_len"
        Me.TextBox_filtr_AKB_len.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_filtr_AKB_len.TabIndex = 102
        '
        'Label_external_bbp
        '
        Me.Label_external_bbp.AutoSize = True
        Me.Label_external_bbp.Location = New System.Drawing.Point(7, 61)
        Me.Label_external_bbp.Name = "Label_external_bbp"
        Me.Label_external_bbp.Size = New System.Drawing.Size(416, 13)
        Me.Label_external_bbp.TabIndex = 108
        Me.Label_external_bbp.Text = "Напряжение питания для определения 220В при внешнем ББП с АКБ  (*100 мВ):"
        '
        'TextBox_external_bbp
        '
        Me.TextBox_external_bbp.Location = New System.Drawing.Point(429, 58)
        Me.TextBox_external_bbp.Name = "TextBox_external_bbp"
        Me.TextBox_external_bbp.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_external_bbp.TabIndex = 109
        '
        'CheckBox_ext0_out_active
        '
        Me.CheckBox_ext0_out_active.AutoSize = True
        Me.CheckBox_ext0_out_active.Location = New System.Drawing.Point(261, 0)
        Me.CheckBox_ext0_out_active.Name = "CheckBox_ext0_out_active"
        Me.CheckBox_ext0_out_active.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox_ext0_out_active.TabIndex = 153
        Me.CheckBox_ext0_out_active.Text = "выход вместо входа"
        Me.CheckBox_ext0_out_active.UseVisualStyleBackColor = True
        '
        'CheckBox_adc1
        '
        Me.CheckBox_adc1.AutoSize = True
        Me.CheckBox_adc1.Location = New System.Drawing.Point(255, 6)
        Me.CheckBox_adc1.Name = "CheckBox_adc1"
        Me.CheckBox_adc1.Size = New System.Drawing.Size(208, 17)
        Me.CheckBox_adc1.TabIndex = 144
        Me.CheckBox_adc1.Text = "аналоговый вход-1 вместо тампера"
        Me.CheckBox_adc1.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_proxodnoi
        '
        Me.CheckBox_vxod_proxodnoi.AutoSize = True
        Me.CheckBox_vxod_proxodnoi.Location = New System.Drawing.Point(345, 225)
        Me.CheckBox_vxod_proxodnoi.Name = "CheckBox_vxod_proxodnoi"
        Me.CheckBox_vxod_proxodnoi.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox_vxod_proxodnoi.TabIndex = 143
        Me.CheckBox_vxod_proxodnoi.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_vxod_proxodnoi.UseVisualStyleBackColor = True
        '
        'CheckBox_kz_obriv_24h
        '
        Me.CheckBox_kz_obriv_24h.AutoSize = True
        Me.CheckBox_kz_obriv_24h.Location = New System.Drawing.Point(125, 46)
        Me.CheckBox_kz_obriv_24h.Name = "CheckBox_kz_obriv_24h"
        Me.CheckBox_kz_obriv_24h.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox_kz_obriv_24h.TabIndex = 116
        Me.CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
        Me.CheckBox_kz_obriv_24h.UseVisualStyleBackColor = True
        '
        'Label_vxod_mode
        '
        Me.Label_vxod_mode.AutoSize = True
        Me.Label_vxod_mode.Location = New System.Drawing.Point(44, 164)
        Me.Label_vxod_mode.Name = "Label_vxod_mode"
        Me.Label_vxod_mode.Size = New System.Drawing.Size(80, 13)
        Me.Label_vxod_mode.TabIndex = 115
        Me.Label_vxod_mode.Text = "Режим входа: "
        '
        'ComboBox_vxod_mode
        '
        Me.ComboBox_vxod_mode.FormattingEnabled = True
        Me.ComboBox_vxod_mode.Items.AddRange(New Object() {"охранный", "счетчик импульсов", "вкл/выкл охраны - постановка при переходе входа в НОРМА", "вкл/выкл охраны - постановка при переходе входа в НАРУШЕНО", "вкл/выкл охраны - импульсный режим"})
        Me.ComboBox_vxod_mode.Location = New System.Drawing.Point(130, 161)
        Me.ComboBox_vxod_mode.Name = "ComboBox_vxod_mode"
        Me.ComboBox_vxod_mode.Size = New System.Drawing.Size(413, 21)
        Me.ComboBox_vxod_mode.TabIndex = 114
        '
        'ComboBox_vxod_type
        '
        Me.ComboBox_vxod_type.FormattingEnabled = True
        Me.ComboBox_vxod_type.Items.AddRange(New Object() {"простой (без резистора)", "классический охранный (резистор 3кОм)", "параметрический охранный (резисторы 3кОм и 2кОм)", "параметрический ОКО (резисторы 3кОм и 13кОм)"})
        Me.ComboBox_vxod_type.Location = New System.Drawing.Point(125, 19)
        Me.ComboBox_vxod_type.Name = "ComboBox_vxod_type"
        Me.ComboBox_vxod_type.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_vxod_type.TabIndex = 113
        '
        'Label_vxod_type
        '
        Me.Label_vxod_type.AutoSize = True
        Me.Label_vxod_type.Location = New System.Drawing.Point(44, 22)
        Me.Label_vxod_type.Name = "Label_vxod_type"
        Me.Label_vxod_type.Size = New System.Drawing.Size(75, 13)
        Me.Label_vxod_type.TabIndex = 112
        Me.Label_vxod_type.Text = "Тип шлейфа: "
        '
        'CheckBox_vxod_obriv
        '
        Me.CheckBox_vxod_obriv.AutoSize = True
        Me.CheckBox_vxod_obriv.Location = New System.Drawing.Point(393, 46)
        Me.CheckBox_vxod_obriv.Name = "CheckBox_vxod_obriv"
        Me.CheckBox_vxod_obriv.Size = New System.Drawing.Size(157, 17)
        Me.CheckBox_vxod_obriv.TabIndex = 111
        Me.CheckBox_vxod_obriv.Text = "контроль обрыва шлейфа"
        Me.CheckBox_vxod_obriv.UseVisualStyleBackColor = True
        Me.CheckBox_vxod_obriv.Visible = False
        '
        'CheckBox_vxod_KZ
        '
        Me.CheckBox_vxod_KZ.AutoSize = True
        Me.CheckBox_vxod_KZ.Location = New System.Drawing.Point(393, 69)
        Me.CheckBox_vxod_KZ.Name = "CheckBox_vxod_KZ"
        Me.CheckBox_vxod_KZ.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_vxod_KZ.TabIndex = 110
        Me.CheckBox_vxod_KZ.Text = "контроль КЗ шлейфа"
        Me.CheckBox_vxod_KZ.UseVisualStyleBackColor = True
        Me.CheckBox_vxod_KZ.Visible = False
        '
        'CheckBox_ring_vxod
        '
        Me.CheckBox_ring_vxod.AutoSize = True
        Me.CheckBox_ring_vxod.Location = New System.Drawing.Point(308, 114)
        Me.CheckBox_ring_vxod.Name = "CheckBox_ring_vxod"
        Me.CheckBox_ring_vxod.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_ring_vxod.TabIndex = 107
        Me.CheckBox_ring_vxod.Text = "Звонок"
        Me.CheckBox_ring_vxod.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_vxod
        '
        Me.CheckBox_sms_vxod.AutoSize = True
        Me.CheckBox_sms_vxod.Location = New System.Drawing.Point(253, 114)
        Me.CheckBox_sms_vxod.Name = "CheckBox_sms_vxod"
        Me.CheckBox_sms_vxod.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox_sms_vxod.TabIndex = 106
        Me.CheckBox_sms_vxod.Text = "SMS"
        Me.CheckBox_sms_vxod.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_norma_event
        '
        Me.CheckBox_vxod_norma_event.AutoSize = True
        Me.CheckBox_vxod_norma_event.Location = New System.Drawing.Point(253, 91)
        Me.CheckBox_vxod_norma_event.Name = "CheckBox_vxod_norma_event"
        Me.CheckBox_vxod_norma_event.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox_vxod_norma_event.TabIndex = 105
        Me.CheckBox_vxod_norma_event.Text = "оповещение при восстановлении"
        Me.CheckBox_vxod_norma_event.UseVisualStyleBackColor = True
        '
        'Label_invert
        '
        Me.Label_invert.AutoSize = True
        Me.Label_invert.Location = New System.Drawing.Point(255, 138)
        Me.Label_invert.Name = "Label_invert"
        Me.Label_invert.Size = New System.Drawing.Size(83, 13)
        Me.Label_invert.TabIndex = 104
        Me.Label_invert.Text = "ТРЕВОГА при: "
        '
        'ComboBox_invert
        '
        Me.ComboBox_invert.FormattingEnabled = True
        Me.ComboBox_invert.Items.AddRange(New Object() {"замыкании контактов датчика", "размыкании контактов датчика"})
        Me.ComboBox_invert.Location = New System.Drawing.Point(344, 135)
        Me.ComboBox_invert.Name = "ComboBox_invert"
        Me.ComboBox_invert.Size = New System.Drawing.Size(199, 21)
        Me.ComboBox_invert.TabIndex = 103
        '
        'TextBox_vxod_timeout
        '
        Me.TextBox_vxod_timeout.Location = New System.Drawing.Point(115, 317)
        Me.TextBox_vxod_timeout.Name = "TextBox_vxod_timeout"
        Me.TextBox_vxod_timeout.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_vxod_timeout.TabIndex = 100
        '
        'Label_vxod_timeout
        '
        Me.Label_vxod_timeout.AutoSize = True
        Me.Label_vxod_timeout.Location = New System.Drawing.Point(44, 320)
        Me.Label_vxod_timeout.Name = "Label_vxod_timeout"
        Me.Label_vxod_timeout.Size = New System.Drawing.Size(65, 13)
        Me.Label_vxod_timeout.TabIndex = 99
        Me.Label_vxod_timeout.Text = "Пауза ( с ): "
        '
        'TextBox_filtr_len
        '
        Me.TextBox_filtr_len.Location = New System.Drawing.Point(157, 291)
        Me.TextBox_filtr_len.Name = "TextBox_filtr_len"
        Me.TextBox_filtr_len.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_filtr_len.TabIndex = 98
        '
        'Label_filtr_len
        '
        Me.Label_filtr_len.AutoSize = True
        Me.Label_filtr_len.Location = New System.Drawing.Point(44, 294)
        Me.Label_filtr_len.Name = "Label_filtr_len"
        Me.Label_filtr_len.Size = New System.Drawing.Size(101, 13)
        Me.Label_filtr_len.TabIndex = 34
        Me.Label_filtr_len.Text = "Фильтр ( *10 мс ): "
        '
        'TextBox_vxod_no
        '
        Me.TextBox_vxod_no.Location = New System.Drawing.Point(47, 135)
        Me.TextBox_vxod_no.Name = "TextBox_vxod_no"
        Me.TextBox_vxod_no.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_no.TabIndex = 31
        '
        'TextBox_vxod_ok
        '
        Me.TextBox_vxod_ok.Location = New System.Drawing.Point(47, 89)
        Me.TextBox_vxod_ok.Name = "TextBox_vxod_ok"
        Me.TextBox_vxod_ok.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_ok.TabIndex = 30
        '
        'Label_vxod_no
        '
        Me.Label_vxod_no.AutoSize = True
        Me.Label_vxod_no.Location = New System.Drawing.Point(44, 119)
        Me.Label_vxod_no.Name = "Label_vxod_no"
        Me.Label_vxod_no.Size = New System.Drawing.Size(196, 13)
        Me.Label_vxod_no.TabIndex = 29
        Me.Label_vxod_no.Text = "Текст в sms при состоянии ТРЕВОГА"
        '
        'Label_vxod_ok
        '
        Me.Label_vxod_ok.AutoSize = True
        Me.Label_vxod_ok.Location = New System.Drawing.Point(44, 73)
        Me.Label_vxod_ok.Name = "Label_vxod_ok"
        Me.Label_vxod_ok.Size = New System.Drawing.Size(186, 13)
        Me.Label_vxod_ok.TabIndex = 28
        Me.Label_vxod_ok.Text = "Текст в sms при состоянии НОРМА"
        '
        'Label_vxod_delay
        '
        Me.Label_vxod_delay.AutoSize = True
        Me.Label_vxod_delay.Location = New System.Drawing.Point(44, 270)
        Me.Label_vxod_delay.Name = "Label_vxod_delay"
        Me.Label_vxod_delay.Size = New System.Drawing.Size(64, 13)
        Me.Label_vxod_delay.TabIndex = 27
        Me.Label_vxod_delay.Text = "Задержка: "
        '
        'ComboBox_vxod_delay
        '
        Me.ComboBox_vxod_delay.FormattingEnabled = True
        Me.ComboBox_vxod_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_vxod_delay.Location = New System.Drawing.Point(114, 267)
        Me.ComboBox_vxod_delay.Name = "ComboBox_vxod_delay"
        Me.ComboBox_vxod_delay.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_vxod_delay.TabIndex = 26
        '
        'CheckBox_vxod_24h
        '
        Me.CheckBox_vxod_24h.AutoSize = True
        Me.CheckBox_vxod_24h.Location = New System.Drawing.Point(47, 248)
        Me.CheckBox_vxod_24h.Name = "CheckBox_vxod_24h"
        Me.CheckBox_vxod_24h.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox_vxod_24h.TabIndex = 25
        Me.CheckBox_vxod_24h.Text = "режим входа ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_vxod_24h.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_silent
        '
        Me.CheckBox_vxod_silent.AutoSize = True
        Me.CheckBox_vxod_silent.Location = New System.Drawing.Point(47, 225)
        Me.CheckBox_vxod_silent.Name = "CheckBox_vxod_silent"
        Me.CheckBox_vxod_silent.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox_vxod_silent.TabIndex = 24
        Me.CheckBox_vxod_silent.Text = "режим входа ""ТИХИЙ"""
        Me.CheckBox_vxod_silent.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr8
        '
        Me.CheckBox_vxod_gr8.AutoSize = True
        Me.CheckBox_vxod_gr8.Location = New System.Drawing.Point(313, 202)
        Me.CheckBox_vxod_gr8.Name = "CheckBox_vxod_gr8"
        Me.CheckBox_vxod_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr8.TabIndex = 23
        Me.CheckBox_vxod_gr8.Text = "8"
        Me.CheckBox_vxod_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr7
        '
        Me.CheckBox_vxod_gr7.AutoSize = True
        Me.CheckBox_vxod_gr7.Location = New System.Drawing.Point(275, 202)
        Me.CheckBox_vxod_gr7.Name = "CheckBox_vxod_gr7"
        Me.CheckBox_vxod_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr7.TabIndex = 22
        Me.CheckBox_vxod_gr7.Text = "7"
        Me.CheckBox_vxod_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr6
        '
        Me.CheckBox_vxod_gr6.AutoSize = True
        Me.CheckBox_vxod_gr6.Location = New System.Drawing.Point(237, 202)
        Me.CheckBox_vxod_gr6.Name = "CheckBox_vxod_gr6"
        Me.CheckBox_vxod_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr6.TabIndex = 21
        Me.CheckBox_vxod_gr6.Text = "6"
        Me.CheckBox_vxod_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr5
        '
        Me.CheckBox_vxod_gr5.AutoSize = True
        Me.CheckBox_vxod_gr5.Location = New System.Drawing.Point(199, 202)
        Me.CheckBox_vxod_gr5.Name = "CheckBox_vxod_gr5"
        Me.CheckBox_vxod_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr5.TabIndex = 20
        Me.CheckBox_vxod_gr5.Text = "5"
        Me.CheckBox_vxod_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr4
        '
        Me.CheckBox_vxod_gr4.AutoSize = True
        Me.CheckBox_vxod_gr4.Location = New System.Drawing.Point(161, 202)
        Me.CheckBox_vxod_gr4.Name = "CheckBox_vxod_gr4"
        Me.CheckBox_vxod_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr4.TabIndex = 19
        Me.CheckBox_vxod_gr4.Text = "4"
        Me.CheckBox_vxod_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr3
        '
        Me.CheckBox_vxod_gr3.AutoSize = True
        Me.CheckBox_vxod_gr3.Location = New System.Drawing.Point(123, 202)
        Me.CheckBox_vxod_gr3.Name = "CheckBox_vxod_gr3"
        Me.CheckBox_vxod_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr3.TabIndex = 18
        Me.CheckBox_vxod_gr3.Text = "3"
        Me.CheckBox_vxod_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr2
        '
        Me.CheckBox_vxod_gr2.AutoSize = True
        Me.CheckBox_vxod_gr2.Location = New System.Drawing.Point(85, 202)
        Me.CheckBox_vxod_gr2.Name = "CheckBox_vxod_gr2"
        Me.CheckBox_vxod_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr2.TabIndex = 17
        Me.CheckBox_vxod_gr2.Text = "2"
        Me.CheckBox_vxod_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr1
        '
        Me.CheckBox_vxod_gr1.AutoSize = True
        Me.CheckBox_vxod_gr1.Location = New System.Drawing.Point(47, 202)
        Me.CheckBox_vxod_gr1.Name = "CheckBox_vxod_gr1"
        Me.CheckBox_vxod_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr1.TabIndex = 16
        Me.CheckBox_vxod_gr1.Text = "1"
        Me.CheckBox_vxod_gr1.UseVisualStyleBackColor = True
        '
        'Label_vxod_gr
        '
        Me.Label_vxod_gr.AutoSize = True
        Me.Label_vxod_gr.Location = New System.Drawing.Point(44, 186)
        Me.Label_vxod_gr.Name = "Label_vxod_gr"
        Me.Label_vxod_gr.Size = New System.Drawing.Size(202, 13)
        Me.Label_vxod_gr.TabIndex = 15
        Me.Label_vxod_gr.Text = "Принадлежность к охранным группам"
        '
        'Label_input
        '
        Me.Label_input.AutoSize = True
        Me.Label_input.Location = New System.Drawing.Point(57, 0)
        Me.Label_input.Name = "Label_input"
        Me.Label_input.Size = New System.Drawing.Size(30, 13)
        Me.Label_input.TabIndex = 0
        Me.Label_input.Text = "вход"
        '
        'TabPage_owner
        '
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms_first)
        Me.TabPage_owner.Controls.Add(Me.TextBox_owner_name)
        Me.TabPage_owner.Controls.Add(Me.Label_owner_name)
        Me.TabPage_owner.Controls.Add(Me.Label_owner_code)
        Me.TabPage_owner.Controls.Add(Me.TextBox_owner_code)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms_fraud)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_timeout)
        Me.TabPage_owner.Controls.Add(Me.ComboBox_owner_ring_mode)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_arm_callback)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms_jumming)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_dtmf_owner_denied)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_sms_owner_denied)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms_disarm)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms_arm)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_ring)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_sms)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr8)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr7)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr6)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr5)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr4)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr3)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr2)
        Me.TabPage_owner.Controls.Add(Me.CheckBox_owner_gr1)
        Me.TabPage_owner.Controls.Add(Me.Label_owner_gr)
        Me.TabPage_owner.Controls.Add(Me.TextBox_phone)
        Me.TabPage_owner.Controls.Add(Me.Label4)
        Me.TabPage_owner.Controls.Add(Me.Label_owner)
        Me.TabPage_owner.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_owner.Name = "TabPage_owner"
        Me.TabPage_owner.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_owner.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_owner.TabIndex = 1
        Me.TabPage_owner.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_sms_first
        '
        Me.CheckBox_owner_sms_first.AutoSize = True
        Me.CheckBox_owner_sms_first.Location = New System.Drawing.Point(248, 134)
        Me.CheckBox_owner_sms_first.Name = "CheckBox_owner_sms_first"
        Me.CheckBox_owner_sms_first.Size = New System.Drawing.Size(190, 17)
        Me.CheckBox_owner_sms_first.TabIndex = 133
        Me.CheckBox_owner_sms_first.Text = "sms-оповещение перед звонком"
        Me.CheckBox_owner_sms_first.UseVisualStyleBackColor = True
        '
        'TextBox_owner_name
        '
        Me.TextBox_owner_name.Location = New System.Drawing.Point(43, 389)
        Me.TextBox_owner_name.Name = "TextBox_owner_name"
        Me.TextBox_owner_name.Size = New System.Drawing.Size(227, 20)
        Me.TextBox_owner_name.TabIndex = 132
        '
        'Label_owner_name
        '
        Me.Label_owner_name.AutoSize = True
        Me.Label_owner_name.Location = New System.Drawing.Point(40, 373)
        Me.Label_owner_name.Name = "Label_owner_name"
        Me.Label_owner_name.Size = New System.Drawing.Size(310, 13)
        Me.Label_owner_name.TabIndex = 131
        Me.Label_owner_name.Text = "Имя пользователя в sms-оповещении о ВКЛ/ВЫКЛ охраны"
        '
        'Label_owner_code
        '
        Me.Label_owner_code.AutoSize = True
        Me.Label_owner_code.Location = New System.Drawing.Point(40, 349)
        Me.Label_owner_code.Name = "Label_owner_code"
        Me.Label_owner_code.Size = New System.Drawing.Size(308, 13)
        Me.Label_owner_code.TabIndex = 130
        Me.Label_owner_code.Text = "Секретный код для постановки/снятия охраны ( 4 цифры ):"
        '
        'TextBox_owner_code
        '
        Me.TextBox_owner_code.Location = New System.Drawing.Point(354, 346)
        Me.TextBox_owner_code.Name = "TextBox_owner_code"
        Me.TextBox_owner_code.Size = New System.Drawing.Size(76, 20)
        Me.TextBox_owner_code.TabIndex = 24
        '
        'CheckBox_owner_sms_fraud
        '
        Me.CheckBox_owner_sms_fraud.AutoSize = True
        Me.CheckBox_owner_sms_fraud.Location = New System.Drawing.Point(43, 271)
        Me.CheckBox_owner_sms_fraud.Name = "CheckBox_owner_sms_fraud"
        Me.CheckBox_owner_sms_fraud.Size = New System.Drawing.Size(310, 17)
        Me.CheckBox_owner_sms_fraud.TabIndex = 23
        Me.CheckBox_owner_sms_fraud.Text = "sms-оповещение при попытке подбора секретного кода"
        Me.CheckBox_owner_sms_fraud.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_timeout
        '
        Me.CheckBox_owner_timeout.AutoSize = True
        Me.CheckBox_owner_timeout.Location = New System.Drawing.Point(295, 178)
        Me.CheckBox_owner_timeout.Name = "CheckBox_owner_timeout"
        Me.CheckBox_owner_timeout.Size = New System.Drawing.Size(246, 17)
        Me.CheckBox_owner_timeout.TabIndex = 22
        Me.CheckBox_owner_timeout.Text = "не ограничивать длительность соединения"
        Me.CheckBox_owner_timeout.UseVisualStyleBackColor = True
        Me.CheckBox_owner_timeout.Visible = False
        '
        'ComboBox_owner_ring_mode
        '
        Me.ComboBox_owner_ring_mode.FormattingEnabled = True
        Me.ComboBox_owner_ring_mode.Items.AddRange(New Object() {"автоподнятие при звонке пользователя", "вкл/выкл охраны при звонке пользователя", "вкл/выкл выхода при звонке пользователя", "отбой при звонке пользователя"})
        Me.ComboBox_owner_ring_mode.Location = New System.Drawing.Point(43, 176)
        Me.ComboBox_owner_ring_mode.Name = "ComboBox_owner_ring_mode"
        Me.ComboBox_owner_ring_mode.Size = New System.Drawing.Size(247, 21)
        Me.ComboBox_owner_ring_mode.TabIndex = 21
        '
        'CheckBox_owner_arm_callback
        '
        Me.CheckBox_owner_arm_callback.AutoSize = True
        Me.CheckBox_owner_arm_callback.Location = New System.Drawing.Point(295, 178)
        Me.CheckBox_owner_arm_callback.Name = "CheckBox_owner_arm_callback"
        Me.CheckBox_owner_arm_callback.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox_owner_arm_callback.TabIndex = 20
        Me.CheckBox_owner_arm_callback.Text = "обратный звонок при ВКЛ охраны"
        Me.CheckBox_owner_arm_callback.UseVisualStyleBackColor = True
        Me.CheckBox_owner_arm_callback.Visible = False
        '
        'CheckBox_owner_sms_jumming
        '
        Me.CheckBox_owner_sms_jumming.AutoSize = True
        Me.CheckBox_owner_sms_jumming.Location = New System.Drawing.Point(43, 248)
        Me.CheckBox_owner_sms_jumming.Name = "CheckBox_owner_sms_jumming"
        Me.CheckBox_owner_sms_jumming.Size = New System.Drawing.Size(342, 17)
        Me.CheckBox_owner_sms_jumming.TabIndex = 19
        Me.CheckBox_owner_sms_jumming.Text = "sms-оповещение на пользователя при глушении GSM-сигнала"
        Me.CheckBox_owner_sms_jumming.UseVisualStyleBackColor = True
        '
        'CheckBox_dtmf_owner_denied
        '
        Me.CheckBox_dtmf_owner_denied.AutoSize = True
        Me.CheckBox_dtmf_owner_denied.Location = New System.Drawing.Point(43, 317)
        Me.CheckBox_dtmf_owner_denied.Name = "CheckBox_dtmf_owner_denied"
        Me.CheckBox_dtmf_owner_denied.Size = New System.Drawing.Size(247, 17)
        Me.CheckBox_dtmf_owner_denied.TabIndex = 18
        Me.CheckBox_dtmf_owner_denied.Text = "запрет пользователю на DTMF-управление"
        Me.CheckBox_dtmf_owner_denied.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_owner_denied
        '
        Me.CheckBox_sms_owner_denied.AutoSize = True
        Me.CheckBox_sms_owner_denied.Location = New System.Drawing.Point(43, 294)
        Me.CheckBox_sms_owner_denied.Name = "CheckBox_sms_owner_denied"
        Me.CheckBox_sms_owner_denied.Size = New System.Drawing.Size(235, 17)
        Me.CheckBox_sms_owner_denied.TabIndex = 17
        Me.CheckBox_sms_owner_denied.Text = "запрет пользователю на sms-управление"
        Me.CheckBox_sms_owner_denied.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_sms_disarm
        '
        Me.CheckBox_owner_sms_disarm.AutoSize = True
        Me.CheckBox_owner_sms_disarm.Location = New System.Drawing.Point(43, 226)
        Me.CheckBox_owner_sms_disarm.Name = "CheckBox_owner_sms_disarm"
        Me.CheckBox_owner_sms_disarm.Size = New System.Drawing.Size(298, 17)
        Me.CheckBox_owner_sms_disarm.TabIndex = 16
        Me.CheckBox_owner_sms_disarm.Text = "sms-оповещение на пользователя при снятии охраны"
        Me.CheckBox_owner_sms_disarm.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_sms_arm
        '
        Me.CheckBox_owner_sms_arm.AutoSize = True
        Me.CheckBox_owner_sms_arm.Location = New System.Drawing.Point(43, 203)
        Me.CheckBox_owner_sms_arm.Name = "CheckBox_owner_sms_arm"
        Me.CheckBox_owner_sms_arm.Size = New System.Drawing.Size(328, 17)
        Me.CheckBox_owner_sms_arm.TabIndex = 15
        Me.CheckBox_owner_sms_arm.Text = "sms-оповещение на пользователя при постановке в охрану"
        Me.CheckBox_owner_sms_arm.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_ring
        '
        Me.CheckBox_owner_ring.AutoSize = True
        Me.CheckBox_owner_ring.Location = New System.Drawing.Point(43, 157)
        Me.CheckBox_owner_ring.Name = "CheckBox_owner_ring"
        Me.CheckBox_owner_ring.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox_owner_ring.TabIndex = 13
        Me.CheckBox_owner_ring.Text = "звонки на пользователя при тревоге"
        Me.CheckBox_owner_ring.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_sms
        '
        Me.CheckBox_owner_sms.AutoSize = True
        Me.CheckBox_owner_sms.Location = New System.Drawing.Point(43, 134)
        Me.CheckBox_owner_sms.Name = "CheckBox_owner_sms"
        Me.CheckBox_owner_sms.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox_owner_sms.TabIndex = 12
        Me.CheckBox_owner_sms.Text = "sms-оповещение на пользователя"
        Me.CheckBox_owner_sms.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr8
        '
        Me.CheckBox_owner_gr8.AutoSize = True
        Me.CheckBox_owner_gr8.Location = New System.Drawing.Point(309, 102)
        Me.CheckBox_owner_gr8.Name = "CheckBox_owner_gr8"
        Me.CheckBox_owner_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr8.TabIndex = 11
        Me.CheckBox_owner_gr8.Text = "8"
        Me.CheckBox_owner_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr7
        '
        Me.CheckBox_owner_gr7.AutoSize = True
        Me.CheckBox_owner_gr7.Location = New System.Drawing.Point(271, 102)
        Me.CheckBox_owner_gr7.Name = "CheckBox_owner_gr7"
        Me.CheckBox_owner_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr7.TabIndex = 10
        Me.CheckBox_owner_gr7.Text = "7"
        Me.CheckBox_owner_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr6
        '
        Me.CheckBox_owner_gr6.AutoSize = True
        Me.CheckBox_owner_gr6.Location = New System.Drawing.Point(233, 102)
        Me.CheckBox_owner_gr6.Name = "CheckBox_owner_gr6"
        Me.CheckBox_owner_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr6.TabIndex = 9
        Me.CheckBox_owner_gr6.Text = "6"
        Me.CheckBox_owner_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr5
        '
        Me.CheckBox_owner_gr5.AutoSize = True
        Me.CheckBox_owner_gr5.Location = New System.Drawing.Point(195, 102)
        Me.CheckBox_owner_gr5.Name = "CheckBox_owner_gr5"
        Me.CheckBox_owner_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr5.TabIndex = 8
        Me.CheckBox_owner_gr5.Text = "5"
        Me.CheckBox_owner_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr4
        '
        Me.CheckBox_owner_gr4.AutoSize = True
        Me.CheckBox_owner_gr4.Location = New System.Drawing.Point(157, 102)
        Me.CheckBox_owner_gr4.Name = "CheckBox_owner_gr4"
        Me.CheckBox_owner_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr4.TabIndex = 7
        Me.CheckBox_owner_gr4.Text = "4"
        Me.CheckBox_owner_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr3
        '
        Me.CheckBox_owner_gr3.AutoSize = True
        Me.CheckBox_owner_gr3.Location = New System.Drawing.Point(119, 102)
        Me.CheckBox_owner_gr3.Name = "CheckBox_owner_gr3"
        Me.CheckBox_owner_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr3.TabIndex = 6
        Me.CheckBox_owner_gr3.Text = "3"
        Me.CheckBox_owner_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr2
        '
        Me.CheckBox_owner_gr2.AutoSize = True
        Me.CheckBox_owner_gr2.Location = New System.Drawing.Point(81, 102)
        Me.CheckBox_owner_gr2.Name = "CheckBox_owner_gr2"
        Me.CheckBox_owner_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr2.TabIndex = 5
        Me.CheckBox_owner_gr2.Text = "2"
        Me.CheckBox_owner_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_owner_gr1
        '
        Me.CheckBox_owner_gr1.AutoSize = True
        Me.CheckBox_owner_gr1.Location = New System.Drawing.Point(43, 102)
        Me.CheckBox_owner_gr1.Name = "CheckBox_owner_gr1"
        Me.CheckBox_owner_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_owner_gr1.TabIndex = 4
        Me.CheckBox_owner_gr1.Text = "1"
        Me.CheckBox_owner_gr1.UseVisualStyleBackColor = True
        '
        'Label_owner_gr
        '
        Me.Label_owner_gr.AutoSize = True
        Me.Label_owner_gr.Location = New System.Drawing.Point(40, 86)
        Me.Label_owner_gr.Name = "Label_owner_gr"
        Me.Label_owner_gr.Size = New System.Drawing.Size(375, 13)
        Me.Label_owner_gr.TabIndex = 3
        Me.Label_owner_gr.Text = "Доступ к охранным группам ( постановка/снятие охраны, оповещение )"
        '
        'TextBox_phone
        '
        Me.TextBox_phone.Location = New System.Drawing.Point(43, 46)
        Me.TextBox_phone.Name = "TextBox_phone"
        Me.TextBox_phone.Size = New System.Drawing.Size(153, 20)
        Me.TextBox_phone.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(242, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Номер телефона ( например, +380671234567 )"
        '
        'Label_owner
        '
        Me.Label_owner.AutoSize = True
        Me.Label_owner.Location = New System.Drawing.Point(57, 0)
        Me.Label_owner.Name = "Label_owner"
        Me.Label_owner.Size = New System.Drawing.Size(80, 13)
        Me.Label_owner.TabIndex = 0
        Me.Label_owner.Text = "Пользователь"
        '
        'TabPage_output
        '
        Me.TabPage_output.Controls.Add(Me.CheckBox_ext0_in_active)
        Me.TabPage_output.Controls.Add(Me.ComboBox_output_timetable)
        Me.TabPage_output.Controls.Add(Me.Label_output_timetable)
        Me.TabPage_output.Controls.Add(Me.Label_tx_code)
        Me.TabPage_output.Controls.Add(Me.TextBox_tx_code)
        Me.TabPage_output.Controls.Add(Me.Label_wired_vxod)
        Me.TabPage_output.Controls.Add(Me.CheckBox_invert_output)
        Me.TabPage_output.Controls.Add(Me.Label_check_group)
        Me.TabPage_output.Controls.Add(Me.Label_output_group_armed)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr8)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr7)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr6)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr5)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr4)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr3)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr2)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_gr1)
        Me.TabPage_output.Controls.Add(Me.Label_output_group_trevoga)
        Me.TabPage_output.Controls.Add(Me.TextBox_output_len)
        Me.TabPage_output.Controls.Add(Me.Label_output_len)
        Me.TabPage_output.Controls.Add(Me.CheckBox_output_state)
        Me.TabPage_output.Controls.Add(Me.Label_output_state)
        Me.TabPage_output.Controls.Add(Me.Label_output_function)
        Me.TabPage_output.Controls.Add(Me.ComboBox_out_function)
        Me.TabPage_output.Controls.Add(Me.Label_output)
        Me.TabPage_output.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_output.Name = "TabPage_output"
        Me.TabPage_output.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_output.TabIndex = 2
        Me.TabPage_output.UseVisualStyleBackColor = True
        '
        'CheckBox_ext0_in_active
        '
        Me.CheckBox_ext0_in_active.AutoSize = True
        Me.CheckBox_ext0_in_active.Location = New System.Drawing.Point(261, 8)
        Me.CheckBox_ext0_in_active.Name = "CheckBox_ext0_in_active"
        Me.CheckBox_ext0_in_active.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox_ext0_in_active.TabIndex = 153
        Me.CheckBox_ext0_in_active.Text = "вход вместо выхода"
        Me.CheckBox_ext0_in_active.UseVisualStyleBackColor = True
        '
        'ComboBox_output_timetable
        '
        Me.ComboBox_output_timetable.FormattingEnabled = True
        Me.ComboBox_output_timetable.Items.AddRange(New Object() {"выключено", "Расписание-1", "Расписание-2", "Расписание-3", "Расписание-4", "Расписание-5", "Расписание-6", "Расписание-7", "Расписание-8"})
        Me.ComboBox_output_timetable.Location = New System.Drawing.Point(172, 124)
        Me.ComboBox_output_timetable.Name = "ComboBox_output_timetable"
        Me.ComboBox_output_timetable.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox_output_timetable.TabIndex = 145
        '
        'Label_output_timetable
        '
        Me.Label_output_timetable.AutoSize = True
        Me.Label_output_timetable.Location = New System.Drawing.Point(40, 127)
        Me.Label_output_timetable.Name = "Label_output_timetable"
        Me.Label_output_timetable.Size = New System.Drawing.Size(126, 13)
        Me.Label_output_timetable.TabIndex = 144
        Me.Label_output_timetable.Text = "Работа по расписанию:"
        Me.Label_output_timetable.UseMnemonic = False
        '
        'Label_tx_code
        '
        Me.Label_tx_code.AutoSize = True
        Me.Label_tx_code.Location = New System.Drawing.Point(41, 158)
        Me.Label_tx_code.Name = "Label_tx_code"
        Me.Label_tx_code.Size = New System.Drawing.Size(139, 13)
        Me.Label_tx_code.TabIndex = 117
        Me.Label_tx_code.Text = "Код радиорозетки Expert: "
        Me.Label_tx_code.Visible = False
        '
        'TextBox_tx_code
        '
        Me.TextBox_tx_code.Location = New System.Drawing.Point(186, 155)
        Me.TextBox_tx_code.Name = "TextBox_tx_code"
        Me.TextBox_tx_code.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_tx_code.TabIndex = 116
        Me.TextBox_tx_code.Visible = False
        '
        'Label_wired_vxod
        '
        Me.Label_wired_vxod.AutoSize = True
        Me.Label_wired_vxod.Location = New System.Drawing.Point(40, 85)
        Me.Label_wired_vxod.Name = "Label_wired_vxod"
        Me.Label_wired_vxod.Size = New System.Drawing.Size(146, 13)
        Me.Label_wired_vxod.TabIndex = 115
        Me.Label_wired_vxod.Text = "Укажите проводные входа:"
        '
        'CheckBox_invert_output
        '
        Me.CheckBox_invert_output.AutoSize = True
        Me.CheckBox_invert_output.Location = New System.Drawing.Point(511, 33)
        Me.CheckBox_invert_output.Name = "CheckBox_invert_output"
        Me.CheckBox_invert_output.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox_invert_output.TabIndex = 114
        Me.CheckBox_invert_output.Text = "инверсия"
        Me.CheckBox_invert_output.UseVisualStyleBackColor = True
        '
        'Label_check_group
        '
        Me.Label_check_group.AutoSize = True
        Me.Label_check_group.Location = New System.Drawing.Point(41, 85)
        Me.Label_check_group.Name = "Label_check_group"
        Me.Label_check_group.Size = New System.Drawing.Size(94, 13)
        Me.Label_check_group.TabIndex = 113
        Me.Label_check_group.Text = "Укажите группы:"
        '
        'Label_output_group_armed
        '
        Me.Label_output_group_armed.AutoSize = True
        Me.Label_output_group_armed.Location = New System.Drawing.Point(41, 85)
        Me.Label_output_group_armed.Name = "Label_output_group_armed"
        Me.Label_output_group_armed.Size = New System.Drawing.Size(182, 13)
        Me.Label_output_group_armed.TabIndex = 112
        Me.Label_output_group_armed.Text = "Включение, если в охране группы:"
        '
        'CheckBox_output_gr8
        '
        Me.CheckBox_output_gr8.AutoSize = True
        Me.CheckBox_output_gr8.Location = New System.Drawing.Point(310, 101)
        Me.CheckBox_output_gr8.Name = "CheckBox_output_gr8"
        Me.CheckBox_output_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr8.TabIndex = 111
        Me.CheckBox_output_gr8.Text = "8"
        Me.CheckBox_output_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr7
        '
        Me.CheckBox_output_gr7.AutoSize = True
        Me.CheckBox_output_gr7.Location = New System.Drawing.Point(272, 101)
        Me.CheckBox_output_gr7.Name = "CheckBox_output_gr7"
        Me.CheckBox_output_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr7.TabIndex = 110
        Me.CheckBox_output_gr7.Text = "7"
        Me.CheckBox_output_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr6
        '
        Me.CheckBox_output_gr6.AutoSize = True
        Me.CheckBox_output_gr6.Location = New System.Drawing.Point(234, 101)
        Me.CheckBox_output_gr6.Name = "CheckBox_output_gr6"
        Me.CheckBox_output_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr6.TabIndex = 109
        Me.CheckBox_output_gr6.Text = "6"
        Me.CheckBox_output_gr6.UseVisualStyleBackColor = True
    End Sub

End Class
