Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'CheckBox_adc_group6
        '
        Me.CheckBox_adc_group6.AutoSize = True
        Me.CheckBox_adc_group6.Location = New System.Drawing.Point(236, 134)
        Me.CheckBox_adc_group6.Name = "CheckBox_adc_group6"
        Me.CheckBox_adc_group6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group6.TabIndex = 156
        Me.CheckBox_adc_group6.Text = "6"
        Me.CheckBox_adc_group6.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group5
        '
        Me.CheckBox_adc_group5.AutoSize = True
        Me.CheckBox_adc_group5.Location = New System.Drawing.Point(198, 134)
        Me.CheckBox_adc_group5.Name = "CheckBox_adc_group5"
        Me.CheckBox_adc_group5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group5.TabIndex = 155
        Me.CheckBox_adc_group5.Text = "5"
        Me.CheckBox_adc_group5.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group4
        '
        Me.CheckBox_adc_group4.AutoSize = True
        Me.CheckBox_adc_group4.Location = New System.Drawing.Point(160, 134)
        Me.CheckBox_adc_group4.Name = "CheckBox_adc_group4"
        Me.CheckBox_adc_group4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group4.TabIndex = 154
        Me.CheckBox_adc_group4.Text = "4"
        Me.CheckBox_adc_group4.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group3
        '
        Me.CheckBox_adc_group3.AutoSize = True
        Me.CheckBox_adc_group3.Location = New System.Drawing.Point(122, 134)
        Me.CheckBox_adc_group3.Name = "CheckBox_adc_group3"
        Me.CheckBox_adc_group3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group3.TabIndex = 153
        Me.CheckBox_adc_group3.Text = "3"
        Me.CheckBox_adc_group3.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group2
        '
        Me.CheckBox_adc_group2.AutoSize = True
        Me.CheckBox_adc_group2.Location = New System.Drawing.Point(84, 134)
        Me.CheckBox_adc_group2.Name = "CheckBox_adc_group2"
        Me.CheckBox_adc_group2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group2.TabIndex = 152
        Me.CheckBox_adc_group2.Text = "2"
        Me.CheckBox_adc_group2.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group1
        '
        Me.CheckBox_adc_group1.AutoSize = True
        Me.CheckBox_adc_group1.Location = New System.Drawing.Point(46, 134)
        Me.CheckBox_adc_group1.Name = "CheckBox_adc_group1"
        Me.CheckBox_adc_group1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_adc_group1.TabIndex = 151
        Me.CheckBox_adc_group1.Text = "1"
        Me.CheckBox_adc_group1.UseVisualStyleBackColor = True
        '
        'Label_adc_group
        '
        Me.Label_adc_group.AutoSize = True
        Me.Label_adc_group.Location = New System.Drawing.Point(43, 118)
        Me.Label_adc_group.Name = "Label_adc_group"
        Me.Label_adc_group.Size = New System.Drawing.Size(202, 13)
        Me.Label_adc_group.TabIndex = 150
        Me.Label_adc_group.Text = "Принадлежность к охранным группам"
        '
        'TextBox_adc_Vmax
        '
        Me.TextBox_adc_Vmax.Location = New System.Drawing.Point(201, 85)
        Me.TextBox_adc_Vmax.Name = "TextBox_adc_Vmax"
        Me.TextBox_adc_Vmax.Size = New System.Drawing.Size(38, 20)
        Me.TextBox_adc_Vmax.TabIndex = 149
        '
        'Label_adc_Vmax
        '
        Me.Label_adc_Vmax.AutoSize = True
        Me.Label_adc_Vmax.Location = New System.Drawing.Point(43, 88)
        Me.Label_adc_Vmax.Name = "Label_adc_Vmax"
        Me.Label_adc_Vmax.Size = New System.Drawing.Size(155, 13)
        Me.Label_adc_Vmax.TabIndex = 148
        Me.Label_adc_Vmax.Text = "Напряжение Vmax  (*100 мВ):"
        '
        'TextBox_adc_Vmin
        '
        Me.TextBox_adc_Vmin.Location = New System.Drawing.Point(201, 55)
        Me.TextBox_adc_Vmin.Name = "TextBox_adc_Vmin"
        Me.TextBox_adc_Vmin.Size = New System.Drawing.Size(38, 20)
        Me.TextBox_adc_Vmin.TabIndex = 147
        '
        'Label_adc_Vmin
        '
        Me.Label_adc_Vmin.AutoSize = True
        Me.Label_adc_Vmin.Location = New System.Drawing.Point(43, 58)
        Me.Label_adc_Vmin.Name = "Label_adc_Vmin"
        Me.Label_adc_Vmin.Size = New System.Drawing.Size(152, 13)
        Me.Label_adc_Vmin.TabIndex = 146
        Me.Label_adc_Vmin.Text = "Напряжение Vmin  (*100 мВ):"
        '
        'CheckBox_tamper
        '
        Me.CheckBox_tamper.AutoSize = True
        Me.CheckBox_tamper.Location = New System.Drawing.Point(236, 8)
        Me.CheckBox_tamper.Name = "CheckBox_tamper"
        Me.CheckBox_tamper.Size = New System.Drawing.Size(211, 17)
        Me.CheckBox_tamper.TabIndex = 145
        Me.CheckBox_tamper.Text = "тампер вместо аналогового входа-1"
        Me.CheckBox_tamper.UseVisualStyleBackColor = True
        '
        'Label_adc
        '
        Me.Label_adc.AutoSize = True
        Me.Label_adc.Location = New System.Drawing.Point(59, 9)
        Me.Label_adc.Name = "Label_adc"
        Me.Label_adc.Size = New System.Drawing.Size(95, 13)
        Me.Label_adc.TabIndex = 1
        Me.Label_adc.Text = "Аналоговый вход"
        '
        'TabPage_expert
        '
        Me.TabPage_expert.Controls.Add(Me.ComboBox_socket_timetable)
        Me.TabPage_expert.Controls.Add(Me.Label_socket_timetable)
        Me.TabPage_expert.Controls.Add(Me.GroupBox_expert_number)
        Me.TabPage_expert.Controls.Add(Me.GroupBox_expert_code)
        Me.TabPage_expert.Controls.Add(Me.Label_expert_dip)
        Me.TabPage_expert.Controls.Add(Me.CheckBox_expert_sync_out)
        Me.TabPage_expert.Controls.Add(Me.Label_expert)
        Me.TabPage_expert.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_expert.Name = "TabPage_expert"
        Me.TabPage_expert.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_expert.TabIndex = 14
        Me.TabPage_expert.Text = "expert"
        Me.TabPage_expert.UseVisualStyleBackColor = True
        '
        'ComboBox_socket_timetable
        '
        Me.ComboBox_socket_timetable.FormattingEnabled = True
        Me.ComboBox_socket_timetable.Items.AddRange(New Object() {"выключено", "Расписание-1", "Расписание-2", "Расписание-3", "Расписание-4", "Расписание-5", "Расписание-6", "Расписание-7", "Расписание-8"})
        Me.ComboBox_socket_timetable.Location = New System.Drawing.Point(180, 155)
        Me.ComboBox_socket_timetable.Name = "ComboBox_socket_timetable"
        Me.ComboBox_socket_timetable.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox_socket_timetable.TabIndex = 163
        '
        'Label_socket_timetable
        '
        Me.Label_socket_timetable.AutoSize = True
        Me.Label_socket_timetable.Location = New System.Drawing.Point(48, 158)
        Me.Label_socket_timetable.Name = "Label_socket_timetable"
        Me.Label_socket_timetable.Size = New System.Drawing.Size(126, 13)
        Me.Label_socket_timetable.TabIndex = 162
        Me.Label_socket_timetable.Text = "Работа по расписанию:"
        Me.Label_socket_timetable.UseMnemonic = False
        '
        'GroupBox_expert_number
        '
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_9)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_6)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_7)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_8)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_10)
        Me.GroupBox_expert_number.Location = New System.Drawing.Point(162, 99)
        Me.GroupBox_expert_number.Name = "GroupBox_expert_number"
        Me.GroupBox_expert_number.Size = New System.Drawing.Size(110, 36)
        Me.GroupBox_expert_number.TabIndex = 161
        Me.GroupBox_expert_number.TabStop = False
        Me.GroupBox_expert_number.Text = "номер розетки"
        '
        'CheckBox_expert_9
        '
        Me.CheckBox_expert_9.AutoSize = True
        Me.CheckBox_expert_9.Enabled = False
        Me.CheckBox_expert_9.Location = New System.Drawing.Point(67, 16)
        Me.CheckBox_expert_9.Name = "CheckBox_expert_9"
        Me.CheckBox_expert_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_9.TabIndex = 156
        Me.CheckBox_expert_9.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_6
        '
        Me.CheckBox_expert_6.AutoSize = True
        Me.CheckBox_expert_6.Enabled = False
        Me.CheckBox_expert_6.Location = New System.Drawing.Point(4, 16)
        Me.CheckBox_expert_6.Name = "CheckBox_expert_6"
        Me.CheckBox_expert_6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_6.TabIndex = 153
        Me.CheckBox_expert_6.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_7
        '
        Me.CheckBox_expert_7.AutoSize = True
        Me.CheckBox_expert_7.Enabled = False
        Me.CheckBox_expert_7.Location = New System.Drawing.Point(25, 16)
        Me.CheckBox_expert_7.Name = "CheckBox_expert_7"
        Me.CheckBox_expert_7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_7.TabIndex = 154
        Me.CheckBox_expert_7.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_8
        '
        Me.CheckBox_expert_8.AutoSize = True
        Me.CheckBox_expert_8.Enabled = False
        Me.CheckBox_expert_8.Location = New System.Drawing.Point(46, 16)
        Me.CheckBox_expert_8.Name = "CheckBox_expert_8"
        Me.CheckBox_expert_8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_8.TabIndex = 155
        Me.CheckBox_expert_8.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_10
        '
        Me.CheckBox_expert_10.AutoSize = True
        Me.CheckBox_expert_10.Enabled = False
        Me.CheckBox_expert_10.Location = New System.Drawing.Point(88, 16)
        Me.CheckBox_expert_10.Name = "CheckBox_expert_10"
        Me.CheckBox_expert_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_10.TabIndex = 157
        Me.CheckBox_expert_10.UseVisualStyleBackColor = True
        '
        'GroupBox_expert_code
        '
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_3)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_1)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_2)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_4)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_5)
        Me.GroupBox_expert_code.Location = New System.Drawing.Point(51, 99)
        Me.GroupBox_expert_code.Name = "GroupBox_expert_code"
        Me.GroupBox_expert_code.Size = New System.Drawing.Size(110, 36)
        Me.GroupBox_expert_code.TabIndex = 160
        Me.GroupBox_expert_code.TabStop = False
        Me.GroupBox_expert_code.Text = "код пульта"
        '
        'CheckBox_expert_3
        '
        Me.CheckBox_expert_3.AutoSize = True
        Me.CheckBox_expert_3.Location = New System.Drawing.Point(48, 16)
        Me.CheckBox_expert_3.Name = "CheckBox_expert_3"
        Me.CheckBox_expert_3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_3.TabIndex = 150
        Me.CheckBox_expert_3.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_1
        '
        Me.CheckBox_expert_1.AutoSize = True
        Me.CheckBox_expert_1.Location = New System.Drawing.Point(6, 16)
        Me.CheckBox_expert_1.Name = "CheckBox_expert_1"
        Me.CheckBox_expert_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_1.TabIndex = 148
        Me.CheckBox_expert_1.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_2
        '
        Me.CheckBox_expert_2.AutoSize = True
        Me.CheckBox_expert_2.Location = New System.Drawing.Point(27, 16)
        Me.CheckBox_expert_2.Name = "CheckBox_expert_2"
        Me.CheckBox_expert_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_2.TabIndex = 149
        Me.CheckBox_expert_2.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_4
        '
        Me.CheckBox_expert_4.AutoSize = True
        Me.CheckBox_expert_4.Location = New System.Drawing.Point(69, 16)
        Me.CheckBox_expert_4.Name = "CheckBox_expert_4"
        Me.CheckBox_expert_4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_4.TabIndex = 151
        Me.CheckBox_expert_4.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_5
        '
        Me.CheckBox_expert_5.AutoSize = True
        Me.CheckBox_expert_5.Location = New System.Drawing.Point(90, 16)
        Me.CheckBox_expert_5.Name = "CheckBox_expert_5"
        Me.CheckBox_expert_5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_expert_5.TabIndex = 152
        Me.CheckBox_expert_5.UseVisualStyleBackColor = True
        '
        'Label_expert_dip
        '
        Me.Label_expert_dip.AutoSize = True
        Me.Label_expert_dip.Location = New System.Drawing.Point(62, 83)
        Me.Label_expert_dip.Name = "Label_expert_dip"
        Me.Label_expert_dip.Size = New System.Drawing.Size(196, 13)
        Me.Label_expert_dip.TabIndex = 158
        Me.Label_expert_dip.Text = "Положение переключателей розетки"
        '
        'CheckBox_expert_sync_out
        '
        Me.CheckBox_expert_sync_out.AutoSize = True
        Me.CheckBox_expert_sync_out.Location = New System.Drawing.Point(51, 36)
        Me.CheckBox_expert_sync_out.Name = "CheckBox_expert_sync_out"
        Me.CheckBox_expert_sync_out.Size = New System.Drawing.Size(163, 17)
        Me.CheckBox_expert_sync_out.TabIndex = 147
        Me.CheckBox_expert_sync_out.Text = "синхронизация с выходом-"
        Me.CheckBox_expert_sync_out.UseVisualStyleBackColor = True
        '
        'Label_expert
        '
        Me.Label_expert.AutoSize = True
        Me.Label_expert.Location = New System.Drawing.Point(62, 11)
        Me.Label_expert.Name = "Label_expert"
        Me.Label_expert.Size = New System.Drawing.Size(88, 13)
        Me.Label_expert.TabIndex = 146
        Me.Label_expert.Text = "Блок- , розетка-"
        '
        'TabPage_ext0_input
        '
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_out_active)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_delay_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_proxodnoi_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_kz_obriv_24h_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_mode_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_vxod_mode_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_vxod_type_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_type_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_ring_vxod_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_sms_vxod_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_norma_event_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_invert_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_invert_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_timeout_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_timeout_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_filtr_len_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_filtr_len_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_no_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_ok_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_no_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_ok_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_delay_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_24h_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_silent_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr8_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr7_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr6_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr5_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr4_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr3_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr2_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr1_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_gr_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_input_ext0)
        Me.TabPage_ext0_input.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_ext0_input.Name = "TabPage_ext0_input"
        Me.TabPage_ext0_input.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_ext0_input.TabIndex = 15
        Me.TabPage_ext0_input.Text = "e0_i"
        Me.TabPage_ext0_input.UseVisualStyleBackColor = True
        '
        'CheckBox_out_active
        '
        Me.CheckBox_out_active.AutoSize = True
        Me.CheckBox_out_active.Location = New System.Drawing.Point(261, 11)
        Me.CheckBox_out_active.Name = "CheckBox_out_active"
        Me.CheckBox_out_active.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox_out_active.TabIndex = 211
        Me.CheckBox_out_active.Text = "выход вместо входа"
        Me.CheckBox_out_active.UseVisualStyleBackColor = True
        '
        'TextBox_vxod_delay_ext0
        '
        Me.TextBox_vxod_delay_ext0.Location = New System.Drawing.Point(108, 282)
        Me.TextBox_vxod_delay_ext0.Name = "TextBox_vxod_delay_ext0"
        Me.TextBox_vxod_delay_ext0.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_vxod_delay_ext0.TabIndex = 210
        '
        'CheckBox_vxod_proxodnoi_ext0
        '
        Me.CheckBox_vxod_proxodnoi_ext0.AutoSize = True
        Me.CheckBox_vxod_proxodnoi_ext0.Location = New System.Drawing.Point(318, 240)
        Me.CheckBox_vxod_proxodnoi_ext0.Name = "CheckBox_vxod_proxodnoi_ext0"
        Me.CheckBox_vxod_proxodnoi_ext0.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox_vxod_proxodnoi_ext0.TabIndex = 209
        Me.CheckBox_vxod_proxodnoi_ext0.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_vxod_proxodnoi_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_kz_obriv_24h_ext0
        '
        Me.CheckBox_kz_obriv_24h_ext0.AutoSize = True
        Me.CheckBox_kz_obriv_24h_ext0.Location = New System.Drawing.Point(98, 61)
        Me.CheckBox_kz_obriv_24h_ext0.Name = "CheckBox_kz_obriv_24h_ext0"
        Me.CheckBox_kz_obriv_24h_ext0.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox_kz_obriv_24h_ext0.TabIndex = 208
        Me.CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
        Me.CheckBox_kz_obriv_24h_ext0.UseVisualStyleBackColor = True
        Me.CheckBox_kz_obriv_24h_ext0.Visible = False
        '
        'Label_vxod_mode_ext0
        '
        Me.Label_vxod_mode_ext0.AutoSize = True
        Me.Label_vxod_mode_ext0.Location = New System.Drawing.Point(17, 179)
        Me.Label_vxod_mode_ext0.Name = "Label_vxod_mode_ext0"
        Me.Label_vxod_mode_ext0.Size = New System.Drawing.Size(80, 13)
        Me.Label_vxod_mode_ext0.TabIndex = 207
        Me.Label_vxod_mode_ext0.Text = "Режим входа: "
        Me.Label_vxod_mode_ext0.Visible = False
        '
        'ComboBox_vxod_mode_ext0
        '
        Me.ComboBox_vxod_mode_ext0.FormattingEnabled = True
        Me.ComboBox_vxod_mode_ext0.Items.AddRange(New Object() {"охранный", "резерв", "вкл/выкл охраны - постановка при переходе входа в НОРМА", "вкл/выкл охраны - постановка при переходе входа в НАРУШЕНО", "вкл/выкл охраны - импульсный режим"})
        Me.ComboBox_vxod_mode_ext0.Location = New System.Drawing.Point(103, 176)
        Me.ComboBox_vxod_mode_ext0.Name = "ComboBox_vxod_mode_ext0"
        Me.ComboBox_vxod_mode_ext0.Size = New System.Drawing.Size(424, 21)
        Me.ComboBox_vxod_mode_ext0.TabIndex = 206
        Me.ComboBox_vxod_mode_ext0.Visible = False
        '
        'ComboBox_vxod_type_ext0
        '
        Me.ComboBox_vxod_type_ext0.FormattingEnabled = True
        Me.ComboBox_vxod_type_ext0.Items.AddRange(New Object() {"простой (без резистора)", "классический охранный (резистор 3кОм)", "параметрический охранный (резисторы 3кОм и 2кОм)", "резерв"})
        Me.ComboBox_vxod_type_ext0.Location = New System.Drawing.Point(98, 34)
        Me.ComboBox_vxod_type_ext0.Name = "ComboBox_vxod_type_ext0"
        Me.ComboBox_vxod_type_ext0.Size = New System.Drawing.Size(429, 21)
        Me.ComboBox_vxod_type_ext0.TabIndex = 205
        '
        'Label_vxod_type_ext0
        '
        Me.Label_vxod_type_ext0.AutoSize = True
        Me.Label_vxod_type_ext0.Location = New System.Drawing.Point(17, 37)
        Me.Label_vxod_type_ext0.Name = "Label_vxod_type_ext0"
        Me.Label_vxod_type_ext0.Size = New System.Drawing.Size(75, 13)
        Me.Label_vxod_type_ext0.TabIndex = 204
        Me.Label_vxod_type_ext0.Text = "Тип шлейфа: "
        '
        'CheckBox_ring_vxod_ext0
        '
        Me.CheckBox_ring_vxod_ext0.AutoSize = True
        Me.CheckBox_ring_vxod_ext0.Location = New System.Drawing.Point(286, 127)
        Me.CheckBox_ring_vxod_ext0.Name = "CheckBox_ring_vxod_ext0"
        Me.CheckBox_ring_vxod_ext0.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_ring_vxod_ext0.TabIndex = 203
        Me.CheckBox_ring_vxod_ext0.Text = "Звонок"
        Me.CheckBox_ring_vxod_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_vxod_ext0
        '
        Me.CheckBox_sms_vxod_ext0.AutoSize = True
        Me.CheckBox_sms_vxod_ext0.Location = New System.Drawing.Point(231, 127)
        Me.CheckBox_sms_vxod_ext0.Name = "CheckBox_sms_vxod_ext0"
        Me.CheckBox_sms_vxod_ext0.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox_sms_vxod_ext0.TabIndex = 202
        Me.CheckBox_sms_vxod_ext0.Text = "SMS"
        Me.CheckBox_sms_vxod_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_norma_event_ext0
        '
        Me.CheckBox_vxod_norma_event_ext0.AutoSize = True
        Me.CheckBox_vxod_norma_event_ext0.Location = New System.Drawing.Point(231, 104)
        Me.CheckBox_vxod_norma_event_ext0.Name = "CheckBox_vxod_norma_event_ext0"
        Me.CheckBox_vxod_norma_event_ext0.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox_vxod_norma_event_ext0.TabIndex = 201
        Me.CheckBox_vxod_norma_event_ext0.Text = "оповещение при восстановлении"
        Me.CheckBox_vxod_norma_event_ext0.UseVisualStyleBackColor = True
        '
        'Label_invert_ext0
        '
        Me.Label_invert_ext0.AutoSize = True
        Me.Label_invert_ext0.Location = New System.Drawing.Point(223, 153)
        Me.Label_invert_ext0.Name = "Label_invert_ext0"
        Me.Label_invert_ext0.Size = New System.Drawing.Size(83, 13)
        Me.Label_invert_ext0.TabIndex = 200
        Me.Label_invert_ext0.Text = "ТРЕВОГА при: "
        '
        'ComboBox_invert_ext0
        '
        Me.ComboBox_invert_ext0.FormattingEnabled = True
        Me.ComboBox_invert_ext0.Items.AddRange(New Object() {"замыкании контактов датчика", "размыкании контактов датчика"})
        Me.ComboBox_invert_ext0.Location = New System.Drawing.Point(312, 150)
        Me.ComboBox_invert_ext0.Name = "ComboBox_invert_ext0"
        Me.ComboBox_invert_ext0.Size = New System.Drawing.Size(215, 21)
        Me.ComboBox_invert_ext0.TabIndex = 199
        '
        'TextBox_vxod_timeout_ext0
        '
        Me.TextBox_vxod_timeout_ext0.Location = New System.Drawing.Point(88, 332)
        Me.TextBox_vxod_timeout_ext0.Name = "TextBox_vxod_timeout_ext0"
        Me.TextBox_vxod_timeout_ext0.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_vxod_timeout_ext0.TabIndex = 198
        '
        'Label_vxod_timeout_ext0
        '
        Me.Label_vxod_timeout_ext0.AutoSize = True
        Me.Label_vxod_timeout_ext0.Location = New System.Drawing.Point(17, 335)
        Me.Label_vxod_timeout_ext0.Name = "Label_vxod_timeout_ext0"
        Me.Label_vxod_timeout_ext0.Size = New System.Drawing.Size(65, 13)
        Me.Label_vxod_timeout_ext0.TabIndex = 197
        Me.Label_vxod_timeout_ext0.Text = "Пауза ( с ): "
        '
        'TextBox_filtr_len_ext0
        '
        Me.TextBox_filtr_len_ext0.Location = New System.Drawing.Point(130, 306)
        Me.TextBox_filtr_len_ext0.Name = "TextBox_filtr_len_ext0"
        Me.TextBox_filtr_len_ext0.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_filtr_len_ext0.TabIndex = 196
        '
        'Label_filtr_len_ext0
        '
        Me.Label_filtr_len_ext0.AutoSize = True
        Me.Label_filtr_len_ext0.Location = New System.Drawing.Point(17, 309)
        Me.Label_filtr_len_ext0.Name = "Label_filtr_len_ext0"
        Me.Label_filtr_len_ext0.Size = New System.Drawing.Size(101, 13)
        Me.Label_filtr_len_ext0.TabIndex = 195
        Me.Label_filtr_len_ext0.Text = "Фильтр ( *10 мс ): "
        '
        'TextBox_vxod_no_ext0
        '
        Me.TextBox_vxod_no_ext0.Location = New System.Drawing.Point(20, 150)
        Me.TextBox_vxod_no_ext0.Name = "TextBox_vxod_no_ext0"
        Me.TextBox_vxod_no_ext0.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_no_ext0.TabIndex = 194
        '
        'TextBox_vxod_ok_ext0
        '
        Me.TextBox_vxod_ok_ext0.Location = New System.Drawing.Point(20, 104)
        Me.TextBox_vxod_ok_ext0.Name = "TextBox_vxod_ok_ext0"
        Me.TextBox_vxod_ok_ext0.Size = New System.Drawing.Size(193, 20)
        Me.TextBox_vxod_ok_ext0.TabIndex = 193
        '
        'Label_vxod_no_ext0
        '
        Me.Label_vxod_no_ext0.AutoSize = True
        Me.Label_vxod_no_ext0.Location = New System.Drawing.Point(17, 134)
        Me.Label_vxod_no_ext0.Name = "Label_vxod_no_ext0"
        Me.Label_vxod_no_ext0.Size = New System.Drawing.Size(196, 13)
        Me.Label_vxod_no_ext0.TabIndex = 192
        Me.Label_vxod_no_ext0.Text = "Текст в sms при состоянии ТРЕВОГА"
        '
        'Label_vxod_ok_ext0
        '
        Me.Label_vxod_ok_ext0.AutoSize = True
        Me.Label_vxod_ok_ext0.Location = New System.Drawing.Point(17, 88)
        Me.Label_vxod_ok_ext0.Name = "Label_vxod_ok_ext0"
        Me.Label_vxod_ok_ext0.Size = New System.Drawing.Size(186, 13)
        Me.Label_vxod_ok_ext0.TabIndex = 191
        Me.Label_vxod_ok_ext0.Text = "Текст в sms при состоянии НОРМА"
        '
        'Label_vxod_delay_ext0
        '
        Me.Label_vxod_delay_ext0.AutoSize = True
        Me.Label_vxod_delay_ext0.Location = New System.Drawing.Point(17, 285)
        Me.Label_vxod_delay_ext0.Name = "Label_vxod_delay_ext0"
        Me.Label_vxod_delay_ext0.Size = New System.Drawing.Size(85, 13)
        Me.Label_vxod_delay_ext0.TabIndex = 190
        Me.Label_vxod_delay_ext0.Text = "Задержка ( с ): "
        '
        'CheckBox_vxod_24h_ext0
        '
        Me.CheckBox_vxod_24h_ext0.AutoSize = True
        Me.CheckBox_vxod_24h_ext0.Location = New System.Drawing.Point(20, 263)
        Me.CheckBox_vxod_24h_ext0.Name = "CheckBox_vxod_24h_ext0"
        Me.CheckBox_vxod_24h_ext0.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox_vxod_24h_ext0.TabIndex = 189
        Me.CheckBox_vxod_24h_ext0.Text = "режим входа ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_vxod_24h_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_silent_ext0
        '
        Me.CheckBox_vxod_silent_ext0.AutoSize = True
        Me.CheckBox_vxod_silent_ext0.Location = New System.Drawing.Point(20, 240)
        Me.CheckBox_vxod_silent_ext0.Name = "CheckBox_vxod_silent_ext0"
        Me.CheckBox_vxod_silent_ext0.Size = New System.Drawing.Size(143, 17)
        Me.CheckBox_vxod_silent_ext0.TabIndex = 188
        Me.CheckBox_vxod_silent_ext0.Text = "режим входа ""ТИХИЙ"""
        Me.CheckBox_vxod_silent_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr8_ext0
        '
        Me.CheckBox_vxod_gr8_ext0.AutoSize = True
        Me.CheckBox_vxod_gr8_ext0.Location = New System.Drawing.Point(286, 217)
        Me.CheckBox_vxod_gr8_ext0.Name = "CheckBox_vxod_gr8_ext0"
        Me.CheckBox_vxod_gr8_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr8_ext0.TabIndex = 187
        Me.CheckBox_vxod_gr8_ext0.Text = "8"
        Me.CheckBox_vxod_gr8_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr7_ext0
        '
        Me.CheckBox_vxod_gr7_ext0.AutoSize = True
        Me.CheckBox_vxod_gr7_ext0.Location = New System.Drawing.Point(248, 217)
        Me.CheckBox_vxod_gr7_ext0.Name = "CheckBox_vxod_gr7_ext0"
        Me.CheckBox_vxod_gr7_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr7_ext0.TabIndex = 186
        Me.CheckBox_vxod_gr7_ext0.Text = "7"
        Me.CheckBox_vxod_gr7_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr6_ext0
        '
        Me.CheckBox_vxod_gr6_ext0.AutoSize = True
        Me.CheckBox_vxod_gr6_ext0.Location = New System.Drawing.Point(210, 217)
        Me.CheckBox_vxod_gr6_ext0.Name = "CheckBox_vxod_gr6_ext0"
        Me.CheckBox_vxod_gr6_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr6_ext0.TabIndex = 185
        Me.CheckBox_vxod_gr6_ext0.Text = "6"
        Me.CheckBox_vxod_gr6_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr5_ext0
        '
        Me.CheckBox_vxod_gr5_ext0.AutoSize = True
        Me.CheckBox_vxod_gr5_ext0.Location = New System.Drawing.Point(172, 217)
        Me.CheckBox_vxod_gr5_ext0.Name = "CheckBox_vxod_gr5_ext0"
        Me.CheckBox_vxod_gr5_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr5_ext0.TabIndex = 184
        Me.CheckBox_vxod_gr5_ext0.Text = "5"
        Me.CheckBox_vxod_gr5_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr4_ext0
        '
        Me.CheckBox_vxod_gr4_ext0.AutoSize = True
        Me.CheckBox_vxod_gr4_ext0.Location = New System.Drawing.Point(134, 217)
        Me.CheckBox_vxod_gr4_ext0.Name = "CheckBox_vxod_gr4_ext0"
        Me.CheckBox_vxod_gr4_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr4_ext0.TabIndex = 183
        Me.CheckBox_vxod_gr4_ext0.Text = "4"
        Me.CheckBox_vxod_gr4_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr3_ext0
        '
        Me.CheckBox_vxod_gr3_ext0.AutoSize = True
        Me.CheckBox_vxod_gr3_ext0.Location = New System.Drawing.Point(96, 217)
        Me.CheckBox_vxod_gr3_ext0.Name = "CheckBox_vxod_gr3_ext0"
        Me.CheckBox_vxod_gr3_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr3_ext0.TabIndex = 182
        Me.CheckBox_vxod_gr3_ext0.Text = "3"
        Me.CheckBox_vxod_gr3_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr2_ext0
        '
        Me.CheckBox_vxod_gr2_ext0.AutoSize = True
        Me.CheckBox_vxod_gr2_ext0.Location = New System.Drawing.Point(58, 217)
        Me.CheckBox_vxod_gr2_ext0.Name = "CheckBox_vxod_gr2_ext0"
        Me.CheckBox_vxod_gr2_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr2_ext0.TabIndex = 181
        Me.CheckBox_vxod_gr2_ext0.Text = "2"
        Me.CheckBox_vxod_gr2_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr1_ext0
        '
        Me.CheckBox_vxod_gr1_ext0.AutoSize = True
        Me.CheckBox_vxod_gr1_ext0.Location = New System.Drawing.Point(20, 217)
        Me.CheckBox_vxod_gr1_ext0.Name = "CheckBox_vxod_gr1_ext0"
        Me.CheckBox_vxod_gr1_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_vxod_gr1_ext0.TabIndex = 180
        Me.CheckBox_vxod_gr1_ext0.Text = "1"
        Me.CheckBox_vxod_gr1_ext0.UseVisualStyleBackColor = True
        '
        'Label_vxod_gr_ext0
        '
        Me.Label_vxod_gr_ext0.AutoSize = True
        Me.Label_vxod_gr_ext0.Location = New System.Drawing.Point(17, 201)
        Me.Label_vxod_gr_ext0.Name = "Label_vxod_gr_ext0"
        Me.Label_vxod_gr_ext0.Size = New System.Drawing.Size(202, 13)
        Me.Label_vxod_gr_ext0.TabIndex = 179
        Me.Label_vxod_gr_ext0.Text = "Принадлежность к охранным группам"
        '
        'Label_input_ext0
        '
        Me.Label_input_ext0.AutoSize = True
        Me.Label_input_ext0.Location = New System.Drawing.Point(30, 15)
        Me.Label_input_ext0.Name = "Label_input_ext0"
        Me.Label_input_ext0.Size = New System.Drawing.Size(30, 13)
        Me.Label_input_ext0.TabIndex = 178
        Me.Label_input_ext0.Text = "вход"
        '
        'TabPage_ext0_output
        '
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_in_active)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_check_group_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_wired_vxod_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_invert_output_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_group_armed_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr8_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr7_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr6_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr5_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr4_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr3_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr2_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr1_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_group_trevoga_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.TextBox_output_len_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_len_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_function_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.ComboBox_out_function_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_ext0)
        Me.TabPage_ext0_output.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_ext0_output.Name = "TabPage_ext0_output"
        Me.TabPage_ext0_output.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_ext0_output.TabIndex = 16
        Me.TabPage_ext0_output.Text = "e0_o"
        Me.TabPage_ext0_output.UseVisualStyleBackColor = True
        '
        'CheckBox_in_active
        '
        Me.CheckBox_in_active.AutoSize = True
        Me.CheckBox_in_active.Location = New System.Drawing.Point(261, 3)
        Me.CheckBox_in_active.Name = "CheckBox_in_active"
        Me.CheckBox_in_active.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox_in_active.TabIndex = 152
        Me.CheckBox_in_active.Text = "вход вместо выхода"
        Me.CheckBox_in_active.UseVisualStyleBackColor = True
        '
        'Label_check_group_ext0
        '
        Me.Label_check_group_ext0.AutoSize = True
        Me.Label_check_group_ext0.Location = New System.Drawing.Point(16, 102)
        Me.Label_check_group_ext0.Name = "Label_check_group_ext0"
        Me.Label_check_group_ext0.Size = New System.Drawing.Size(94, 13)
        Me.Label_check_group_ext0.TabIndex = 151
        Me.Label_check_group_ext0.Text = "Укажите группы:"
        Me.Label_check_group_ext0.Visible = False
        '
        'Label_wired_vxod_ext0
        '
        Me.Label_wired_vxod_ext0.AutoSize = True
        Me.Label_wired_vxod_ext0.Location = New System.Drawing.Point(16, 102)
        Me.Label_wired_vxod_ext0.Name = "Label_wired_vxod_ext0"
        Me.Label_wired_vxod_ext0.Size = New System.Drawing.Size(146, 13)
        Me.Label_wired_vxod_ext0.TabIndex = 150
        Me.Label_wired_vxod_ext0.Text = "Укажите проводные входа:"
        Me.Label_wired_vxod_ext0.Visible = False
        '
        'CheckBox_invert_output_ext0
        '
        Me.CheckBox_invert_output_ext0.AutoSize = True
        Me.CheckBox_invert_output_ext0.Location = New System.Drawing.Point(454, 50)
        Me.CheckBox_invert_output_ext0.Name = "CheckBox_invert_output_ext0"
        Me.CheckBox_invert_output_ext0.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox_invert_output_ext0.TabIndex = 149
        Me.CheckBox_invert_output_ext0.Text = "инверсия"
        Me.CheckBox_invert_output_ext0.UseVisualStyleBackColor = True
        '
        'Label_output_group_armed_ext0
        '
        Me.Label_output_group_armed_ext0.AutoSize = True
        Me.Label_output_group_armed_ext0.Location = New System.Drawing.Point(16, 102)
        Me.Label_output_group_armed_ext0.Name = "Label_output_group_armed_ext0"
        Me.Label_output_group_armed_ext0.Size = New System.Drawing.Size(182, 13)
        Me.Label_output_group_armed_ext0.TabIndex = 148
        Me.Label_output_group_armed_ext0.Text = "Включение, если в охране группы:"
        Me.Label_output_group_armed_ext0.Visible = False
        '
        'CheckBox_output_gr8_ext0
        '
        Me.CheckBox_output_gr8_ext0.AutoSize = True
        Me.CheckBox_output_gr8_ext0.Location = New System.Drawing.Point(285, 118)
        Me.CheckBox_output_gr8_ext0.Name = "CheckBox_output_gr8_ext0"
        Me.CheckBox_output_gr8_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr8_ext0.TabIndex = 147
        Me.CheckBox_output_gr8_ext0.Text = "8"
        Me.CheckBox_output_gr8_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr7_ext0
        '
        Me.CheckBox_output_gr7_ext0.AutoSize = True
        Me.CheckBox_output_gr7_ext0.Location = New System.Drawing.Point(247, 118)
        Me.CheckBox_output_gr7_ext0.Name = "CheckBox_output_gr7_ext0"
        Me.CheckBox_output_gr7_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr7_ext0.TabIndex = 146
        Me.CheckBox_output_gr7_ext0.Text = "7"
        Me.CheckBox_output_gr7_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr6_ext0
        '
        Me.CheckBox_output_gr6_ext0.AutoSize = True
        Me.CheckBox_output_gr6_ext0.Location = New System.Drawing.Point(209, 118)
        Me.CheckBox_output_gr6_ext0.Name = "CheckBox_output_gr6_ext0"
        Me.CheckBox_output_gr6_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr6_ext0.TabIndex = 145
        Me.CheckBox_output_gr6_ext0.Text = "6"
        Me.CheckBox_output_gr6_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr5_ext0
        '
        Me.CheckBox_output_gr5_ext0.AutoSize = True
        Me.CheckBox_output_gr5_ext0.Location = New System.Drawing.Point(171, 118)
        Me.CheckBox_output_gr5_ext0.Name = "CheckBox_output_gr5_ext0"
        Me.CheckBox_output_gr5_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr5_ext0.TabIndex = 144
        Me.CheckBox_output_gr5_ext0.Text = "5"
        Me.CheckBox_output_gr5_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr4_ext0
        '
        Me.CheckBox_output_gr4_ext0.AutoSize = True
        Me.CheckBox_output_gr4_ext0.Location = New System.Drawing.Point(133, 118)
        Me.CheckBox_output_gr4_ext0.Name = "CheckBox_output_gr4_ext0"
        Me.CheckBox_output_gr4_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr4_ext0.TabIndex = 143
        Me.CheckBox_output_gr4_ext0.Text = "4"
        Me.CheckBox_output_gr4_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr3_ext0
        '
        Me.CheckBox_output_gr3_ext0.AutoSize = True
        Me.CheckBox_output_gr3_ext0.Location = New System.Drawing.Point(95, 118)
        Me.CheckBox_output_gr3_ext0.Name = "CheckBox_output_gr3_ext0"
        Me.CheckBox_output_gr3_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr3_ext0.TabIndex = 142
        Me.CheckBox_output_gr3_ext0.Text = "3"
        Me.CheckBox_output_gr3_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr2_ext0
        '
        Me.CheckBox_output_gr2_ext0.AutoSize = True
        Me.CheckBox_output_gr2_ext0.Location = New System.Drawing.Point(57, 118)
        Me.CheckBox_output_gr2_ext0.Name = "CheckBox_output_gr2_ext0"
        Me.CheckBox_output_gr2_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr2_ext0.TabIndex = 141
        Me.CheckBox_output_gr2_ext0.Text = "2"
        Me.CheckBox_output_gr2_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr1_ext0
        '
        Me.CheckBox_output_gr1_ext0.AutoSize = True
        Me.CheckBox_output_gr1_ext0.Location = New System.Drawing.Point(19, 118)
        Me.CheckBox_output_gr1_ext0.Name = "CheckBox_output_gr1_ext0"
        Me.CheckBox_output_gr1_ext0.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr1_ext0.TabIndex = 140
        Me.CheckBox_output_gr1_ext0.Text = "1"
        Me.CheckBox_output_gr1_ext0.UseVisualStyleBackColor = True
        '
        'Label_output_group_trevoga_ext0
        '
        Me.Label_output_group_trevoga_ext0.AutoSize = True
        Me.Label_output_group_trevoga_ext0.Location = New System.Drawing.Point(15, 102)
        Me.Label_output_group_trevoga_ext0.Name = "Label_output_group_trevoga_ext0"
        Me.Label_output_group_trevoga_ext0.Size = New System.Drawing.Size(227, 13)
        Me.Label_output_group_trevoga_ext0.TabIndex = 139
        Me.Label_output_group_trevoga_ext0.Text = "Включение при тревоге датчика из группы:"
        '
        'TextBox_output_len_ext0
        '
        Me.TextBox_output_len_ext0.Location = New System.Drawing.Point(173, 72)
        Me.TextBox_output_len_ext0.Name = "TextBox_output_len_ext0"
        Me.TextBox_output_len_ext0.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_output_len_ext0.TabIndex = 138
        '
        'Label_output_len_ext0
        '
        Me.Label_output_len_ext0.AutoSize = True
        Me.Label_output_len_ext0.Location = New System.Drawing.Point(15, 75)
        Me.Label_output_len_ext0.Name = "Label_output_len_ext0"
        Me.Label_output_len_ext0.Size = New System.Drawing.Size(152, 13)
        Me.Label_output_len_ext0.TabIndex = 137
        Me.Label_output_len_ext0.Text = "Длина импульса ( *100 мс ): "
        '
        'Label_output_function_ext0
        '
        Me.Label_output_function_ext0.AutoSize = True
        Me.Label_output_function_ext0.Location = New System.Drawing.Point(15, 51)
        Me.Label_output_function_ext0.Name = "Label_output_function_ext0"
        Me.Label_output_function_ext0.Size = New System.Drawing.Size(114, 13)
        Me.Label_output_function_ext0.TabIndex = 136
        Me.Label_output_function_ext0.Text = "Назначение выхода: "
        '
        'ComboBox_out_function_ext0
        '
        Me.ComboBox_out_function_ext0.FormattingEnabled = True
        Me.ComboBox_out_function_ext0.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "резерв", "СИРЕНА", "СВЕТОДИОД", "резерв"})
        Me.ComboBox_out_function_ext0.Location = New System.Drawing.Point(133, 48)
        Me.ComboBox_out_function_ext0.Name = "ComboBox_out_function_ext0"
        Me.ComboBox_out_function_ext0.Size = New System.Drawing.Size(315, 21)
        Me.ComboBox_out_function_ext0.TabIndex = 135
        '
        'Label_output_ext0
        '
        Me.Label_output_ext0.AutoSize = True
        Me.Label_output_ext0.Location = New System.Drawing.Point(32, 17)
        Me.Label_output_ext0.Name = "Label_output_ext0"
        Me.Label_output_ext0.Size = New System.Drawing.Size(38, 13)
        Me.Label_output_ext0.TabIndex = 134
        Me.Label_output_ext0.Text = "выход"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label_tcp_server)
        Me.TabPage2.Controls.Add(Me.TextBox_tcp_server)
        Me.TabPage2.Controls.Add(Me.Label_sockets)
        Me.TabPage2.Controls.Add(Me.DataGridView_sockets)
        Me.TabPage2.Controls.Add(Me.Label_adc3)
        Me.TabPage2.Controls.Add(Me.Label_adc2)
        Me.TabPage2.Controls.Add(Me.Label_adc1)
        Me.TabPage2.Controls.Add(Me.Label_ext_board_state)
        Me.TabPage2.Controls.Add(Me.DataGridView_ext_board)
        Me.TabPage2.Controls.Add(Me.Label_code_)
        Me.TabPage2.Controls.Add(Me.TextBox_code_)
        Me.TabPage2.Controls.Add(Me.Label_connection)
        Me.TabPage2.Controls.Add(Me.Button_server)
        Me.TabPage2.Controls.Add(Me.Label_imei)
        Me.TabPage2.Controls.Add(Me.TextBox_imei)
        Me.TabPage2.Controls.Add(Me.Label_rf_data)
        Me.TabPage2.Controls.Add(Me.Label_power)
        Me.TabPage2.Controls.Add(Me.Label_tamper_state)
        Me.TabPage2.Controls.Add(Me.Label_220_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_8_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_7_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_6_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_5_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_4_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_3_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_2_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_1_state)
        Me.TabPage2.Controls.Add(Me.Label_output_8_state)
        Me.TabPage2.Controls.Add(Me.Label_output_7_state)
        Me.TabPage2.Controls.Add(Me.Label_output_6_state)
        Me.TabPage2.Controls.Add(Me.Label_output_5_state)
        Me.TabPage2.Controls.Add(Me.Label_output_4_state)
        Me.TabPage2.Controls.Add(Me.Label_output_3_state)
        Me.TabPage2.Controls.Add(Me.Label_output_2_state)
        Me.TabPage2.Controls.Add(Me.Label_output_1_state)
        Me.TabPage2.Controls.Add(Me.Label_GSM_level)
        Me.TabPage2.Controls.Add(Me.Button_stop_state)
        Me.TabPage2.Controls.Add(Me.Label_input_8_state)
        Me.TabPage2.Controls.Add(Me.Label_input_7_state)
        Me.TabPage2.Controls.Add(Me.Label_input_6_state)
        Me.TabPage2.Controls.Add(Me.Label_input_5_state)
        Me.TabPage2.Controls.Add(Me.Label_input_4_state)
        Me.TabPage2.Controls.Add(Me.Label_input_3_state)
        Me.TabPage2.Controls.Add(Me.Label_input_2_state)
        Me.TabPage2.Controls.Add(Me.Label_input_1_state)
        Me.TabPage2.Controls.Add(Me.Label_current_data)
        Me.TabPage2.Controls.Add(Me.Label_ohrana_state)
        Me.TabPage2.Controls.Add(Me.Button_start_state)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(873, 554)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Мониторинг"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label_tcp_server
        '
        Me.Label_tcp_server.AutoSize = True
        Me.Label_tcp_server.Location = New System.Drawing.Point(734, 12)
        Me.Label_tcp_server.Name = "Label_tcp_server"
    End Sub

End Class
