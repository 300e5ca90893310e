Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'CheckBox_output_gr5
        '
        Me.CheckBox_output_gr5.AutoSize = True
        Me.CheckBox_output_gr5.Location = New System.Drawing.Point(196, 101)
        Me.CheckBox_output_gr5.Name = "CheckBox_output_gr5"
        Me.CheckBox_output_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr5.TabIndex = 108
        Me.CheckBox_output_gr5.Text = "5"
        Me.CheckBox_output_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr4
        '
        Me.CheckBox_output_gr4.AutoSize = True
        Me.CheckBox_output_gr4.Location = New System.Drawing.Point(158, 101)
        Me.CheckBox_output_gr4.Name = "CheckBox_output_gr4"
        Me.CheckBox_output_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr4.TabIndex = 107
        Me.CheckBox_output_gr4.Text = "4"
        Me.CheckBox_output_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr3
        '
        Me.CheckBox_output_gr3.AutoSize = True
        Me.CheckBox_output_gr3.Location = New System.Drawing.Point(120, 101)
        Me.CheckBox_output_gr3.Name = "CheckBox_output_gr3"
        Me.CheckBox_output_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr3.TabIndex = 106
        Me.CheckBox_output_gr3.Text = "3"
        Me.CheckBox_output_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr2
        '
        Me.CheckBox_output_gr2.AutoSize = True
        Me.CheckBox_output_gr2.Location = New System.Drawing.Point(82, 101)
        Me.CheckBox_output_gr2.Name = "CheckBox_output_gr2"
        Me.CheckBox_output_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr2.TabIndex = 105
        Me.CheckBox_output_gr2.Text = "2"
        Me.CheckBox_output_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr1
        '
        Me.CheckBox_output_gr1.AutoSize = True
        Me.CheckBox_output_gr1.Location = New System.Drawing.Point(44, 101)
        Me.CheckBox_output_gr1.Name = "CheckBox_output_gr1"
        Me.CheckBox_output_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_output_gr1.TabIndex = 104
        Me.CheckBox_output_gr1.Text = "1"
        Me.CheckBox_output_gr1.UseVisualStyleBackColor = True
        '
        'Label_output_group_trevoga
        '
        Me.Label_output_group_trevoga.AutoSize = True
        Me.Label_output_group_trevoga.Location = New System.Drawing.Point(40, 85)
        Me.Label_output_group_trevoga.Name = "Label_output_group_trevoga"
        Me.Label_output_group_trevoga.Size = New System.Drawing.Size(223, 13)
        Me.Label_output_group_trevoga.TabIndex = 103
        Me.Label_output_group_trevoga.Text = "Включение при тревоге датчика из группы:"
        '
        'TextBox_output_len
        '
        Me.TextBox_output_len.Location = New System.Drawing.Point(198, 55)
        Me.TextBox_output_len.Name = "TextBox_output_len"
        Me.TextBox_output_len.Size = New System.Drawing.Size(140, 20)
        Me.TextBox_output_len.TabIndex = 102
        '
        'Label_output_len
        '
        Me.Label_output_len.AutoSize = True
        Me.Label_output_len.Location = New System.Drawing.Point(40, 58)
        Me.Label_output_len.Name = "Label_output_len"
        Me.Label_output_len.Size = New System.Drawing.Size(152, 13)
        Me.Label_output_len.TabIndex = 101
        Me.Label_output_len.Text = "Длина импульса ( *100 мс ): "
        '
        'CheckBox_output_state
        '
        Me.CheckBox_output_state.AutoSize = True
        Me.CheckBox_output_state.Location = New System.Drawing.Point(559, 57)
        Me.CheckBox_output_state.Name = "CheckBox_output_state"
        Me.CheckBox_output_state.Size = New System.Drawing.Size(141, 17)
        Me.CheckBox_output_state.TabIndex = 31
        Me.CheckBox_output_state.Text = "активен"
        Me.CheckBox_output_state.UseVisualStyleBackColor = True
        Me.CheckBox_output_state.Visible = False
        '
        'Label_output_state
        '
        Me.Label_output_state.AutoSize = True
        Me.Label_output_state.Location = New System.Drawing.Point(402, 58)
        Me.Label_output_state.Name = "Label_output_state"
        Me.Label_output_state.Size = New System.Drawing.Size(151, 13)
        Me.Label_output_state.TabIndex = 30
        Me.Label_output_state.Text = "Текущее состояние выхода:"
        Me.Label_output_state.Visible = False
        '
        'Label_output_function
        '
        Me.Label_output_function.AutoSize = True
        Me.Label_output_function.Location = New System.Drawing.Point(40, 34)
        Me.Label_output_function.Name = "Label_output_function"
        Me.Label_output_function.Size = New System.Drawing.Size(114, 13)
        Me.Label_output_function.TabIndex = 29
        Me.Label_output_function.Text = "Назначение выхода: "
        '
        'ComboBox_out_function
        '
        Me.ComboBox_out_function.FormattingEnabled = True
        Me.ComboBox_out_function.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "индикация текущего состояния проводных входов", "СИРЕНА", "СВЕТОДИОД", "имитация присутствия при включенной охране ГРУПП", "индикация задержки тревоги и/или постановки на охрану"})
        Me.ComboBox_out_function.Location = New System.Drawing.Point(158, 31)
        Me.ComboBox_out_function.Name = "ComboBox_out_function"
        Me.ComboBox_out_function.Size = New System.Drawing.Size(347, 21)
        Me.ComboBox_out_function.TabIndex = 28
        '
        'Label_output
        '
        Me.Label_output.AutoSize = True
        Me.Label_output.Location = New System.Drawing.Point(57, 0)
        Me.Label_output.Name = "Label_output"
        Me.Label_output.Size = New System.Drawing.Size(38, 13)
        Me.Label_output.TabIndex = 0
        Me.Label_output.Text = "выход"
        '
        'TabPage_IButton
        '
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_ibutton_multimode)
        Me.TabPage_IButton.Controls.Add(Me.ComboBox_ibutton_out)
        Me.TabPage_IButton.Controls.Add(Me.Label_ibutton_out)
        Me.TabPage_IButton.Controls.Add(Me.TextBox_ibutton_name)
        Me.TabPage_IButton.Controls.Add(Me.Label_ibutton_name)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr8)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr7)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr6)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr5)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr4)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr3)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr2)
        Me.TabPage_IButton.Controls.Add(Me.CheckBox_IButton_gr1)
        Me.TabPage_IButton.Controls.Add(Me.Label_IButton_gr)
        Me.TabPage_IButton.Controls.Add(Me.TextBox_IButton_code)
        Me.TabPage_IButton.Controls.Add(Me.Label_IButton_code)
        Me.TabPage_IButton.Controls.Add(Me.Label_IButton)
        Me.TabPage_IButton.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_IButton.Name = "TabPage_IButton"
        Me.TabPage_IButton.Size = New System.Drawing.Size(588, 285)
        Me.TabPage_IButton.TabIndex = 3
        Me.TabPage_IButton.UseVisualStyleBackColor = True
        '
        'CheckBox_ibutton_multimode
        '
        Me.CheckBox_ibutton_multimode.AutoSize = True
        Me.CheckBox_ibutton_multimode.Location = New System.Drawing.Point(43, 167)
        Me.CheckBox_ibutton_multimode.Name = "CheckBox_ibutton_multimode"
        Me.CheckBox_ibutton_multimode.Size = New System.Drawing.Size(249, 17)
        Me.CheckBox_ibutton_multimode.TabIndex = 144
        Me.CheckBox_ibutton_multimode.Text = "раздельное управление охраной и выходом"
        Me.CheckBox_ibutton_multimode.UseVisualStyleBackColor = True
        '
        'ComboBox_ibutton_out
        '
        Me.ComboBox_ibutton_out.FormattingEnabled = True
        Me.ComboBox_ibutton_out.Items.AddRange(New Object() {"выключено", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        Me.ComboBox_ibutton_out.Location = New System.Drawing.Point(166, 136)
        Me.ComboBox_ibutton_out.Name = "ComboBox_ibutton_out"
        Me.ComboBox_ibutton_out.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox_ibutton_out.TabIndex = 143
        '
        'Label_ibutton_out
        '
        Me.Label_ibutton_out.AutoSize = True
        Me.Label_ibutton_out.Location = New System.Drawing.Point(40, 139)
        Me.Label_ibutton_out.Name = "Label_ibutton_out"
        Me.Label_ibutton_out.Size = New System.Drawing.Size(120, 13)
        Me.Label_ibutton_out.TabIndex = 142
        Me.Label_ibutton_out.Text = "Управление выходом:"
        Me.Label_ibutton_out.UseMnemonic = False
        '
        'TextBox_ibutton_name
        '
        Me.TextBox_ibutton_name.Location = New System.Drawing.Point(233, 47)
        Me.TextBox_ibutton_name.Name = "TextBox_ibutton_name"
        Me.TextBox_ibutton_name.Size = New System.Drawing.Size(223, 20)
        Me.TextBox_ibutton_name.TabIndex = 141
        '
        'Label_ibutton_name
        '
        Me.Label_ibutton_name.AutoSize = True
        Me.Label_ibutton_name.Location = New System.Drawing.Point(230, 31)
        Me.Label_ibutton_name.Name = "Label_ibutton_name"
        Me.Label_ibutton_name.Size = New System.Drawing.Size(310, 13)
        Me.Label_ibutton_name.TabIndex = 140
        Me.Label_ibutton_name.Text = "Названия ключа в sms-оповещении при ВКЛ/ВЫКЛ охраны"
        '
        'CheckBox_IButton_gr8
        '
        Me.CheckBox_IButton_gr8.AutoSize = True
        Me.CheckBox_IButton_gr8.Location = New System.Drawing.Point(309, 103)
        Me.CheckBox_IButton_gr8.Name = "CheckBox_IButton_gr8"
        Me.CheckBox_IButton_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr8.TabIndex = 22
        Me.CheckBox_IButton_gr8.Text = "8"
        Me.CheckBox_IButton_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr7
        '
        Me.CheckBox_IButton_gr7.AutoSize = True
        Me.CheckBox_IButton_gr7.Location = New System.Drawing.Point(271, 103)
        Me.CheckBox_IButton_gr7.Name = "CheckBox_IButton_gr7"
        Me.CheckBox_IButton_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr7.TabIndex = 21
        Me.CheckBox_IButton_gr7.Text = "7"
        Me.CheckBox_IButton_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr6
        '
        Me.CheckBox_IButton_gr6.AutoSize = True
        Me.CheckBox_IButton_gr6.Location = New System.Drawing.Point(233, 103)
        Me.CheckBox_IButton_gr6.Name = "CheckBox_IButton_gr6"
        Me.CheckBox_IButton_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr6.TabIndex = 20
        Me.CheckBox_IButton_gr6.Text = "6"
        Me.CheckBox_IButton_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr5
        '
        Me.CheckBox_IButton_gr5.AutoSize = True
        Me.CheckBox_IButton_gr5.Location = New System.Drawing.Point(195, 103)
        Me.CheckBox_IButton_gr5.Name = "CheckBox_IButton_gr5"
        Me.CheckBox_IButton_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr5.TabIndex = 19
        Me.CheckBox_IButton_gr5.Text = "5"
        Me.CheckBox_IButton_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr4
        '
        Me.CheckBox_IButton_gr4.AutoSize = True
        Me.CheckBox_IButton_gr4.Location = New System.Drawing.Point(157, 103)
        Me.CheckBox_IButton_gr4.Name = "CheckBox_IButton_gr4"
        Me.CheckBox_IButton_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr4.TabIndex = 18
        Me.CheckBox_IButton_gr4.Text = "4"
        Me.CheckBox_IButton_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr3
        '
        Me.CheckBox_IButton_gr3.AutoSize = True
        Me.CheckBox_IButton_gr3.Location = New System.Drawing.Point(119, 103)
        Me.CheckBox_IButton_gr3.Name = "CheckBox_IButton_gr3"
        Me.CheckBox_IButton_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr3.TabIndex = 17
        Me.CheckBox_IButton_gr3.Text = "3"
        Me.CheckBox_IButton_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr2
        '
        Me.CheckBox_IButton_gr2.AutoSize = True
        Me.CheckBox_IButton_gr2.Location = New System.Drawing.Point(81, 103)
        Me.CheckBox_IButton_gr2.Name = "CheckBox_IButton_gr2"
        Me.CheckBox_IButton_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr2.TabIndex = 16
        Me.CheckBox_IButton_gr2.Text = "2"
        Me.CheckBox_IButton_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr1
        '
        Me.CheckBox_IButton_gr1.AutoSize = True
        Me.CheckBox_IButton_gr1.Location = New System.Drawing.Point(43, 103)
        Me.CheckBox_IButton_gr1.Name = "CheckBox_IButton_gr1"
        Me.CheckBox_IButton_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_IButton_gr1.TabIndex = 15
        Me.CheckBox_IButton_gr1.Text = "1"
        Me.CheckBox_IButton_gr1.UseVisualStyleBackColor = True
        '
        'Label_IButton_gr
        '
        Me.Label_IButton_gr.AutoSize = True
        Me.Label_IButton_gr.Location = New System.Drawing.Point(40, 87)
        Me.Label_IButton_gr.Name = "Label_IButton_gr"
        Me.Label_IButton_gr.Size = New System.Drawing.Size(303, 13)
        Me.Label_IButton_gr.TabIndex = 14
        Me.Label_IButton_gr.Text = "Доступ к охранным группам ( постановка/снятие охраны)"
        '
        'TextBox_IButton_code
        '
        Me.TextBox_IButton_code.Location = New System.Drawing.Point(43, 47)
        Me.TextBox_IButton_code.Name = "TextBox_IButton_code"
        Me.TextBox_IButton_code.Size = New System.Drawing.Size(153, 20)
        Me.TextBox_IButton_code.TabIndex = 13
        '
        'Label_IButton_code
        '
        Me.Label_IButton_code.AutoSize = True
        Me.Label_IButton_code.Location = New System.Drawing.Point(40, 31)
        Me.Label_IButton_code.Name = "Label_IButton_code"
        Me.Label_IButton_code.Size = New System.Drawing.Size(60, 13)
        Me.Label_IButton_code.TabIndex = 12
        Me.Label_IButton_code.Text = "Код ключа"
        '
        'Label_IButton
        '
        Me.Label_IButton.AutoSize = True
        Me.Label_IButton.Location = New System.Drawing.Point(57, 0)
        Me.Label_IButton.Name = "Label_IButton"
        Me.Label_IButton.Size = New System.Drawing.Size(219, 13)
        Me.Label_IButton.TabIndex = 0
        Me.Label_IButton.Text = "Настройки ключей IButton (Touch-Memory)"
        '
        'TabPage_radio
        '
        Me.TabPage_radio.Controls.Add(Me.ComboBox_radio_ohlazhdenie)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_proxodnoi)
        Me.TabPage_radio.Controls.Add(Me.ComboBox_radio_out)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_out)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr8)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr7)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr6)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr5)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr4)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr3)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr2)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_home_gr1)
        Me.TabPage_radio.Controls.Add(Me.Label_brelok_home)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr8)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr7)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr6)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr5)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr4)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr3)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr2)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_disarm_gr1)
        Me.TabPage_radio.Controls.Add(Me.Label_brelok_Disarm)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr8)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr7)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr6)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr5)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr4)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr3)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr2)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_brelok_arm_gr1)
        Me.TabPage_radio.Controls.Add(Me.Label_brelok_Arm)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_type)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_hyst)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_hyst)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_ring_radio)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_sms_radio)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_timeout)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_timeout)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_Tn)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_Tn)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_Tmax)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_Tmax)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_Tmin)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_Tmin)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_code)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_code)
        Me.TabPage_radio.Controls.Add(Me.TextBox_radio_name)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_name)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_delay)
        Me.TabPage_radio.Controls.Add(Me.ComboBox_radio_delay)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_24h)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_silent)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr8)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr7)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr6)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr5)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr4)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr3)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr2)
        Me.TabPage_radio.Controls.Add(Me.CheckBox_radio_gr1)
        Me.TabPage_radio.Controls.Add(Me.Label_radio_gr)
        Me.TabPage_radio.Controls.Add(Me.Label_radio)
        Me.TabPage_radio.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_radio.Name = "TabPage_radio"
        Me.TabPage_radio.Size = New System.Drawing.Size(588, 285)
        Me.TabPage_radio.TabIndex = 4
        Me.TabPage_radio.UseVisualStyleBackColor = True
        '
        'ComboBox_radio_ohlazhdenie
        '
        Me.ComboBox_radio_ohlazhdenie.FormattingEnabled = True
        Me.ComboBox_radio_ohlazhdenie.Items.AddRange(New Object() {"нагрев", "охлаждение"})
        Me.ComboBox_radio_ohlazhdenie.Location = New System.Drawing.Point(529, 271)
        Me.ComboBox_radio_ohlazhdenie.Name = "ComboBox_radio_ohlazhdenie"
        Me.ComboBox_radio_ohlazhdenie.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox_radio_ohlazhdenie.TabIndex = 143
        '
        'CheckBox_radio_proxodnoi
        '
        Me.CheckBox_radio_proxodnoi.AutoSize = True
        Me.CheckBox_radio_proxodnoi.Location = New System.Drawing.Point(295, 143)
        Me.CheckBox_radio_proxodnoi.Name = "CheckBox_radio_proxodnoi"
        Me.CheckBox_radio_proxodnoi.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox_radio_proxodnoi.TabIndex = 142
        Me.CheckBox_radio_proxodnoi.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_radio_proxodnoi.UseVisualStyleBackColor = True
        '
        'ComboBox_radio_out
        '
        Me.ComboBox_radio_out.FormattingEnabled = True
        Me.ComboBox_radio_out.Items.AddRange(New Object() {"авто", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        Me.ComboBox_radio_out.Location = New System.Drawing.Point(435, 271)
        Me.ComboBox_radio_out.Name = "ComboBox_radio_out"
        Me.ComboBox_radio_out.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox_radio_out.TabIndex = 141
        '
        'Label_radio_out
        '
        Me.Label_radio_out.AutoSize = True
        Me.Label_radio_out.Location = New System.Drawing.Point(283, 274)
        Me.Label_radio_out.Name = "Label_radio_out"
        Me.Label_radio_out.Size = New System.Drawing.Size(146, 13)
        Me.Label_radio_out.TabIndex = 140
        Me.Label_radio_out.Text = "Выход термостатирования:"
        Me.Label_radio_out.UseMnemonic = False
        '
        'CheckBox_brelok_home_gr8
        '
        Me.CheckBox_brelok_home_gr8.AutoSize = True
        Me.CheckBox_brelok_home_gr8.Location = New System.Drawing.Point(309, 409)
        Me.CheckBox_brelok_home_gr8.Name = "CheckBox_brelok_home_gr8"
        Me.CheckBox_brelok_home_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr8.TabIndex = 139
        Me.CheckBox_brelok_home_gr8.Text = "8"
        Me.CheckBox_brelok_home_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr7
        '
        Me.CheckBox_brelok_home_gr7.AutoSize = True
        Me.CheckBox_brelok_home_gr7.Location = New System.Drawing.Point(271, 409)
        Me.CheckBox_brelok_home_gr7.Name = "CheckBox_brelok_home_gr7"
        Me.CheckBox_brelok_home_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr7.TabIndex = 138
        Me.CheckBox_brelok_home_gr7.Text = "7"
        Me.CheckBox_brelok_home_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr6
        '
        Me.CheckBox_brelok_home_gr6.AutoSize = True
        Me.CheckBox_brelok_home_gr6.Location = New System.Drawing.Point(233, 409)
        Me.CheckBox_brelok_home_gr6.Name = "CheckBox_brelok_home_gr6"
        Me.CheckBox_brelok_home_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr6.TabIndex = 137
        Me.CheckBox_brelok_home_gr6.Text = "6"
        Me.CheckBox_brelok_home_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr5
        '
        Me.CheckBox_brelok_home_gr5.AutoSize = True
        Me.CheckBox_brelok_home_gr5.Location = New System.Drawing.Point(195, 409)
        Me.CheckBox_brelok_home_gr5.Name = "CheckBox_brelok_home_gr5"
        Me.CheckBox_brelok_home_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr5.TabIndex = 136
        Me.CheckBox_brelok_home_gr5.Text = "5"
        Me.CheckBox_brelok_home_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr4
        '
        Me.CheckBox_brelok_home_gr4.AutoSize = True
        Me.CheckBox_brelok_home_gr4.Location = New System.Drawing.Point(157, 409)
        Me.CheckBox_brelok_home_gr4.Name = "CheckBox_brelok_home_gr4"
        Me.CheckBox_brelok_home_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr4.TabIndex = 135
        Me.CheckBox_brelok_home_gr4.Text = "4"
        Me.CheckBox_brelok_home_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr3
        '
        Me.CheckBox_brelok_home_gr3.AutoSize = True
        Me.CheckBox_brelok_home_gr3.Location = New System.Drawing.Point(119, 409)
        Me.CheckBox_brelok_home_gr3.Name = "CheckBox_brelok_home_gr3"
        Me.CheckBox_brelok_home_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr3.TabIndex = 134
        Me.CheckBox_brelok_home_gr3.Text = "3"
        Me.CheckBox_brelok_home_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr2
        '
        Me.CheckBox_brelok_home_gr2.AutoSize = True
        Me.CheckBox_brelok_home_gr2.Location = New System.Drawing.Point(81, 409)
        Me.CheckBox_brelok_home_gr2.Name = "CheckBox_brelok_home_gr2"
        Me.CheckBox_brelok_home_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr2.TabIndex = 133
        Me.CheckBox_brelok_home_gr2.Text = "2"
        Me.CheckBox_brelok_home_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr1
        '
        Me.CheckBox_brelok_home_gr1.AutoSize = True
        Me.CheckBox_brelok_home_gr1.Location = New System.Drawing.Point(43, 409)
        Me.CheckBox_brelok_home_gr1.Name = "CheckBox_brelok_home_gr1"
        Me.CheckBox_brelok_home_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_home_gr1.TabIndex = 132
        Me.CheckBox_brelok_home_gr1.Text = "1"
        Me.CheckBox_brelok_home_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_home
        '
        Me.Label_brelok_home.AutoSize = True
        Me.Label_brelok_home.Location = New System.Drawing.Point(40, 393)
        Me.Label_brelok_home.Name = "Label_brelok_home"
        Me.Label_brelok_home.Size = New System.Drawing.Size(317, 13)
        Me.Label_brelok_home.TabIndex = 131
        Me.Label_brelok_home.Text = "Группы для постановки на охрану кнопкой брелока ""Домик"""
        '
        'CheckBox_brelok_disarm_gr8
        '
        Me.CheckBox_brelok_disarm_gr8.AutoSize = True
        Me.CheckBox_brelok_disarm_gr8.Location = New System.Drawing.Point(309, 372)
        Me.CheckBox_brelok_disarm_gr8.Name = "CheckBox_brelok_disarm_gr8"
        Me.CheckBox_brelok_disarm_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr8.TabIndex = 130
        Me.CheckBox_brelok_disarm_gr8.Text = "8"
        Me.CheckBox_brelok_disarm_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr7
        '
        Me.CheckBox_brelok_disarm_gr7.AutoSize = True
        Me.CheckBox_brelok_disarm_gr7.Location = New System.Drawing.Point(271, 372)
        Me.CheckBox_brelok_disarm_gr7.Name = "CheckBox_brelok_disarm_gr7"
        Me.CheckBox_brelok_disarm_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr7.TabIndex = 129
        Me.CheckBox_brelok_disarm_gr7.Text = "7"
        Me.CheckBox_brelok_disarm_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr6
        '
        Me.CheckBox_brelok_disarm_gr6.AutoSize = True
        Me.CheckBox_brelok_disarm_gr6.Location = New System.Drawing.Point(233, 372)
        Me.CheckBox_brelok_disarm_gr6.Name = "CheckBox_brelok_disarm_gr6"
        Me.CheckBox_brelok_disarm_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr6.TabIndex = 128
        Me.CheckBox_brelok_disarm_gr6.Text = "6"
        Me.CheckBox_brelok_disarm_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr5
        '
        Me.CheckBox_brelok_disarm_gr5.AutoSize = True
        Me.CheckBox_brelok_disarm_gr5.Location = New System.Drawing.Point(195, 372)
        Me.CheckBox_brelok_disarm_gr5.Name = "CheckBox_brelok_disarm_gr5"
        Me.CheckBox_brelok_disarm_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr5.TabIndex = 127
        Me.CheckBox_brelok_disarm_gr5.Text = "5"
        Me.CheckBox_brelok_disarm_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr4
        '
        Me.CheckBox_brelok_disarm_gr4.AutoSize = True
        Me.CheckBox_brelok_disarm_gr4.Location = New System.Drawing.Point(157, 372)
        Me.CheckBox_brelok_disarm_gr4.Name = "CheckBox_brelok_disarm_gr4"
        Me.CheckBox_brelok_disarm_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr4.TabIndex = 126
        Me.CheckBox_brelok_disarm_gr4.Text = "4"
        Me.CheckBox_brelok_disarm_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr3
        '
        Me.CheckBox_brelok_disarm_gr3.AutoSize = True
        Me.CheckBox_brelok_disarm_gr3.Location = New System.Drawing.Point(119, 372)
        Me.CheckBox_brelok_disarm_gr3.Name = "CheckBox_brelok_disarm_gr3"
        Me.CheckBox_brelok_disarm_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr3.TabIndex = 125
        Me.CheckBox_brelok_disarm_gr3.Text = "3"
        Me.CheckBox_brelok_disarm_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr2
        '
        Me.CheckBox_brelok_disarm_gr2.AutoSize = True
        Me.CheckBox_brelok_disarm_gr2.Location = New System.Drawing.Point(81, 372)
        Me.CheckBox_brelok_disarm_gr2.Name = "CheckBox_brelok_disarm_gr2"
        Me.CheckBox_brelok_disarm_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr2.TabIndex = 124
        Me.CheckBox_brelok_disarm_gr2.Text = "2"
        Me.CheckBox_brelok_disarm_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr1
        '
        Me.CheckBox_brelok_disarm_gr1.AutoSize = True
        Me.CheckBox_brelok_disarm_gr1.Location = New System.Drawing.Point(43, 372)
        Me.CheckBox_brelok_disarm_gr1.Name = "CheckBox_brelok_disarm_gr1"
        Me.CheckBox_brelok_disarm_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_disarm_gr1.TabIndex = 123
        Me.CheckBox_brelok_disarm_gr1.Text = "1"
        Me.CheckBox_brelok_disarm_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_Disarm
        '
        Me.Label_brelok_Disarm.AutoSize = True
        Me.Label_brelok_Disarm.Location = New System.Drawing.Point(40, 356)
        Me.Label_brelok_Disarm.Name = "Label_brelok_Disarm"
        Me.Label_brelok_Disarm.Size = New System.Drawing.Size(342, 13)
        Me.Label_brelok_Disarm.TabIndex = 122
        Me.Label_brelok_Disarm.Text = "Группы для снятия с охраны кнопкой брелока ""Открытый замок"""
        '
        'CheckBox_brelok_arm_gr8
        '
        Me.CheckBox_brelok_arm_gr8.AutoSize = True
        Me.CheckBox_brelok_arm_gr8.Location = New System.Drawing.Point(309, 338)
        Me.CheckBox_brelok_arm_gr8.Name = "CheckBox_brelok_arm_gr8"
        Me.CheckBox_brelok_arm_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr8.TabIndex = 121
        Me.CheckBox_brelok_arm_gr8.Text = "8"
        Me.CheckBox_brelok_arm_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr7
        '
        Me.CheckBox_brelok_arm_gr7.AutoSize = True
        Me.CheckBox_brelok_arm_gr7.Location = New System.Drawing.Point(271, 338)
        Me.CheckBox_brelok_arm_gr7.Name = "CheckBox_brelok_arm_gr7"
        Me.CheckBox_brelok_arm_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr7.TabIndex = 120
        Me.CheckBox_brelok_arm_gr7.Text = "7"
        Me.CheckBox_brelok_arm_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr6
        '
        Me.CheckBox_brelok_arm_gr6.AutoSize = True
        Me.CheckBox_brelok_arm_gr6.Location = New System.Drawing.Point(233, 338)
        Me.CheckBox_brelok_arm_gr6.Name = "CheckBox_brelok_arm_gr6"
        Me.CheckBox_brelok_arm_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr6.TabIndex = 119
        Me.CheckBox_brelok_arm_gr6.Text = "6"
        Me.CheckBox_brelok_arm_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr5
        '
        Me.CheckBox_brelok_arm_gr5.AutoSize = True
        Me.CheckBox_brelok_arm_gr5.Location = New System.Drawing.Point(195, 338)
        Me.CheckBox_brelok_arm_gr5.Name = "CheckBox_brelok_arm_gr5"
        Me.CheckBox_brelok_arm_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr5.TabIndex = 118
        Me.CheckBox_brelok_arm_gr5.Text = "5"
        Me.CheckBox_brelok_arm_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr4
        '
        Me.CheckBox_brelok_arm_gr4.AutoSize = True
        Me.CheckBox_brelok_arm_gr4.Location = New System.Drawing.Point(157, 338)
        Me.CheckBox_brelok_arm_gr4.Name = "CheckBox_brelok_arm_gr4"
        Me.CheckBox_brelok_arm_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr4.TabIndex = 117
        Me.CheckBox_brelok_arm_gr4.Text = "4"
        Me.CheckBox_brelok_arm_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr3
        '
        Me.CheckBox_brelok_arm_gr3.AutoSize = True
        Me.CheckBox_brelok_arm_gr3.Location = New System.Drawing.Point(119, 338)
        Me.CheckBox_brelok_arm_gr3.Name = "CheckBox_brelok_arm_gr3"
        Me.CheckBox_brelok_arm_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr3.TabIndex = 116
        Me.CheckBox_brelok_arm_gr3.Text = "3"
        Me.CheckBox_brelok_arm_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr2
        '
        Me.CheckBox_brelok_arm_gr2.AutoSize = True
        Me.CheckBox_brelok_arm_gr2.Location = New System.Drawing.Point(81, 338)
        Me.CheckBox_brelok_arm_gr2.Name = "CheckBox_brelok_arm_gr2"
        Me.CheckBox_brelok_arm_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr2.TabIndex = 115
        Me.CheckBox_brelok_arm_gr2.Text = "2"
        Me.CheckBox_brelok_arm_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr1
        '
        Me.CheckBox_brelok_arm_gr1.AutoSize = True
        Me.CheckBox_brelok_arm_gr1.Location = New System.Drawing.Point(43, 338)
        Me.CheckBox_brelok_arm_gr1.Name = "CheckBox_brelok_arm_gr1"
        Me.CheckBox_brelok_arm_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_brelok_arm_gr1.TabIndex = 114
        Me.CheckBox_brelok_arm_gr1.Text = "1"
        Me.CheckBox_brelok_arm_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_Arm
        '
        Me.Label_brelok_Arm.AutoSize = True
        Me.Label_brelok_Arm.Location = New System.Drawing.Point(40, 322)
        Me.Label_brelok_Arm.Name = "Label_brelok_Arm"
        Me.Label_brelok_Arm.Size = New System.Drawing.Size(369, 13)
        Me.Label_brelok_Arm.TabIndex = 113
        Me.Label_brelok_Arm.Text = "Группы для постановки на охрану кнопкой брелока ""Закрытый замок"""
        '
        'Label_radio_type
        '
        Me.Label_radio_type.AutoSize = True
        Me.Label_radio_type.Location = New System.Drawing.Point(258, 27)
        Me.Label_radio_type.Name = "Label_radio_type"
        Me.Label_radio_type.Size = New System.Drawing.Size(70, 13)
        Me.Label_radio_type.TabIndex = 112
        Me.Label_radio_type.Text = "тип датчика:"
        '
        'TextBox_radio_hyst
        '
        Me.TextBox_radio_hyst.Location = New System.Drawing.Point(185, 295)
        Me.TextBox_radio_hyst.Name = "TextBox_radio_hyst"
        Me.TextBox_radio_hyst.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_radio_hyst.TabIndex = 111
        '
        'Label_radio_hyst
        '
        Me.Label_radio_hyst.AutoSize = True
        Me.Label_radio_hyst.Location = New System.Drawing.Point(40, 298)
        Me.Label_radio_hyst.Name = "Label_radio_hyst"
        Me.Label_radio_hyst.Size = New System.Drawing.Size(139, 13)
        Me.Label_radio_hyst.TabIndex = 110
        Me.Label_radio_hyst.Text = "Гистерезис температуры:"
        Me.Label_radio_hyst.UseMnemonic = False
        '
        'CheckBox_ring_radio
        '
        Me.CheckBox_ring_radio.AutoSize = True
        Me.CheckBox_ring_radio.Location = New System.Drawing.Point(364, 74)
        Me.CheckBox_ring_radio.Name = "CheckBox_ring_radio"
        Me.CheckBox_ring_radio.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_ring_radio.TabIndex = 109
        Me.CheckBox_ring_radio.Text = "Звонок"
        Me.CheckBox_ring_radio.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_radio
        '
        Me.CheckBox_sms_radio.AutoSize = True
        Me.CheckBox_sms_radio.Location = New System.Drawing.Point(300, 74)
        Me.CheckBox_sms_radio.Name = "CheckBox_sms_radio"
        Me.CheckBox_sms_radio.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox_sms_radio.TabIndex = 108
        Me.CheckBox_sms_radio.Text = "SMS"
        Me.CheckBox_sms_radio.UseVisualStyleBackColor = True
        '
        'TextBox_radio_timeout
        '
        Me.TextBox_radio_timeout.Location = New System.Drawing.Point(300, 187)
        Me.TextBox_radio_timeout.Name = "TextBox_radio_timeout"
        Me.TextBox_radio_timeout.Size = New System.Drawing.Size(140, 20)
        Me.TextBox_radio_timeout.TabIndex = 102
        '
        'Label_radio_timeout
        '
        Me.Label_radio_timeout.AutoSize = True
        Me.Label_radio_timeout.Location = New System.Drawing.Point(235, 190)
        Me.Label_radio_timeout.Name = "Label_radio_timeout"
        Me.Label_radio_timeout.Size = New System.Drawing.Size(59, 13)
        Me.Label_radio_timeout.TabIndex = 101
        Me.Label_radio_timeout.Text = "Пауза ( с ): "
        '
        'TextBox_radio_Tn
        '
        Me.TextBox_radio_Tn.Location = New System.Drawing.Point(243, 271)
        Me.TextBox_radio_Tn.Name = "TextBox_radio_Tn"
        Me.TextBox_radio_Tn.Size = New System.Drawing.Size(34, 20)
        Me.TextBox_radio_Tn.TabIndex = 54
        '
        'Label_radio_Tn
        '
        Me.Label_radio_Tn.AutoSize = True
        Me.Label_radio_Tn.Location = New System.Drawing.Point(40, 274)
        Me.Label_radio_Tn.Name = "Label_radio_Tn"
        Me.Label_radio_Tn.Size = New System.Drawing.Size(197, 13)
        Me.Label_radio_Tn.TabIndex = 53
        Me.Label_radio_Tn.Text = "Температура термостатирования Тн:"
        Me.Label_radio_Tn.UseMnemonic = False
        '
        'TextBox_radio_Tmax
        '
        Me.TextBox_radio_Tmax.Location = New System.Drawing.Point(221, 245)
        Me.TextBox_radio_Tmax.Name = "TextBox_radio_Tmax"
        Me.TextBox_radio_Tmax.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_radio_Tmax.TabIndex = 52
        '
        'Label_radio_Tmax
        '
        Me.Label_radio_Tmax.AutoSize = True
        Me.Label_radio_Tmax.Location = New System.Drawing.Point(40, 248)
        Me.Label_radio_Tmax.Name = "Label_radio_Tmax"
        Me.Label_radio_Tmax.Size = New System.Drawing.Size(173, 13)
        Me.Label_radio_Tmax.TabIndex = 51
        Me.Label_radio_Tmax.Text = "Температура оповещения Тмакс:"
        Me.Label_radio_Tmax.UseMnemonic = False
        '
        'TextBox_radio_Tmin
        '
        Me.TextBox_radio_Tmin.Location = New System.Drawing.Point(221, 219)
        Me.TextBox_radio_Tmin.Name = "TextBox_radio_Tmin"
        Me.TextBox_radio_Tmin.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_radio_Tmin.TabIndex = 50
        '
        'Label_radio_Tmin
        '
        Me.Label_radio_Tmin.AutoSize = True
        Me.Label_radio_Tmin.Location = New System.Drawing.Point(40, 222)
        Me.Label_radio_Tmin.Name = "Label_radio_Tmin"
        Me.Label_radio_Tmin.Size = New System.Drawing.Size(167, 13)
        Me.Label_radio_Tmin.TabIndex = 49
        Me.Label_radio_Tmin.Text = "Температура оповещения Тмин:"
        Me.Label_radio_Tmin.UseMnemonic = False
        '
        'TextBox_radio_code
        '
        Me.TextBox_radio_code.Location = New System.Drawing.Point(148, 24)
        Me.TextBox_radio_code.Name = "TextBox_radio_code"
        Me.TextBox_radio_code.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_radio_code.TabIndex = 48
        '
        'Label_radio_code
        '
        Me.Label_radio_code.AutoSize = True
        Me.Label_radio_code.Location = New System.Drawing.Point(40, 27)
        Me.Label_radio_code.Name = "Label_radio_code"
        Me.Label_radio_code.Size = New System.Drawing.Size(102, 13)
        Me.Label_radio_code.TabIndex = 47
        Me.Label_radio_code.Text = "Код радиодатчика:"
        '
        'TextBox_radio_name
        '
        Me.TextBox_radio_name.Location = New System.Drawing.Point(43, 72)
        Me.TextBox_radio_name.Name = "TextBox_radio_name"
        Me.TextBox_radio_name.Size = New System.Drawing.Size(223, 20)
        Me.TextBox_radio_name.TabIndex = 46
        '
        'Label_radio_name
        '
        Me.Label_radio_name.AutoSize = True
        Me.Label_radio_name.Location = New System.Drawing.Point(40, 56)
        Me.Label_radio_name.Name = "Label_radio_name"
        Me.Label_radio_name.Size = New System.Drawing.Size(222, 13)
        Me.Label_radio_name.TabIndex = 45
        Me.Label_radio_name.Text = "Названия радиодатчика в sms-оповещении"
        '
        'Label_radio_delay
        '
        Me.Label_radio_delay.AutoSize = True
        Me.Label_radio_delay.Location = New System.Drawing.Point(40, 190)
        Me.Label_radio_delay.Name = "Label_radio_delay"
        Me.Label_radio_delay.Size = New System.Drawing.Size(107, 13)
        Me.Label_radio_delay.TabIndex = 44
        Me.Label_radio_delay.Text = "Задержка тревоги: "
        '
        'ComboBox_radio_delay
        '
        Me.ComboBox_radio_delay.FormattingEnabled = True
        Me.ComboBox_radio_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_radio_delay.Location = New System.Drawing.Point(153, 187)
        Me.ComboBox_radio_delay.Name = "ComboBox_radio_delay"
        Me.ComboBox_radio_delay.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_radio_delay.TabIndex = 43
        '
        'CheckBox_radio_24h
        '
        Me.CheckBox_radio_24h.AutoSize = True
        Me.CheckBox_radio_24h.Location = New System.Drawing.Point(43, 166)
        Me.CheckBox_radio_24h.Name = "CheckBox_radio_24h"
        Me.CheckBox_radio_24h.Size = New System.Drawing.Size(220, 17)
        Me.CheckBox_radio_24h.TabIndex = 42
        Me.CheckBox_radio_24h.Text = "режим датчика ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_radio_24h.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_silent
        '
        Me.CheckBox_radio_silent.AutoSize = True
        Me.CheckBox_radio_silent.Location = New System.Drawing.Point(43, 143)
        Me.CheckBox_radio_silent.Name = "CheckBox_radio_silent"
        Me.CheckBox_radio_silent.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox_radio_silent.TabIndex = 41
        Me.CheckBox_radio_silent.Text = "режим датчика ""ТИХИЙ"""
        Me.CheckBox_radio_silent.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr8
        '
        Me.CheckBox_radio_gr8.AutoSize = True
        Me.CheckBox_radio_gr8.Location = New System.Drawing.Point(309, 119)
        Me.CheckBox_radio_gr8.Name = "CheckBox_radio_gr8"
        Me.CheckBox_radio_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr8.TabIndex = 40
        Me.CheckBox_radio_gr8.Text = "8"
        Me.CheckBox_radio_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr7
        '
        Me.CheckBox_radio_gr7.AutoSize = True
        Me.CheckBox_radio_gr7.Location = New System.Drawing.Point(271, 119)
        Me.CheckBox_radio_gr7.Name = "CheckBox_radio_gr7"
        Me.CheckBox_radio_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr7.TabIndex = 39
        Me.CheckBox_radio_gr7.Text = "7"
        Me.CheckBox_radio_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr6
        '
        Me.CheckBox_radio_gr6.AutoSize = True
        Me.CheckBox_radio_gr6.Location = New System.Drawing.Point(233, 119)
        Me.CheckBox_radio_gr6.Name = "CheckBox_radio_gr6"
        Me.CheckBox_radio_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr6.TabIndex = 38
        Me.CheckBox_radio_gr6.Text = "6"
        Me.CheckBox_radio_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr5
        '
        Me.CheckBox_radio_gr5.AutoSize = True
        Me.CheckBox_radio_gr5.Location = New System.Drawing.Point(195, 119)
        Me.CheckBox_radio_gr5.Name = "CheckBox_radio_gr5"
        Me.CheckBox_radio_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr5.TabIndex = 37
        Me.CheckBox_radio_gr5.Text = "5"
        Me.CheckBox_radio_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr4
        '
        Me.CheckBox_radio_gr4.AutoSize = True
        Me.CheckBox_radio_gr4.Location = New System.Drawing.Point(157, 119)
        Me.CheckBox_radio_gr4.Name = "CheckBox_radio_gr4"
        Me.CheckBox_radio_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr4.TabIndex = 36
        Me.CheckBox_radio_gr4.Text = "4"
        Me.CheckBox_radio_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr3
        '
        Me.CheckBox_radio_gr3.AutoSize = True
        Me.CheckBox_radio_gr3.Location = New System.Drawing.Point(119, 119)
        Me.CheckBox_radio_gr3.Name = "CheckBox_radio_gr3"
        Me.CheckBox_radio_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr3.TabIndex = 35
        Me.CheckBox_radio_gr3.Text = "3"
        Me.CheckBox_radio_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr2
        '
        Me.CheckBox_radio_gr2.AutoSize = True
        Me.CheckBox_radio_gr2.Location = New System.Drawing.Point(81, 119)
        Me.CheckBox_radio_gr2.Name = "CheckBox_radio_gr2"
        Me.CheckBox_radio_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr2.TabIndex = 34
        Me.CheckBox_radio_gr2.Text = "2"
        Me.CheckBox_radio_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr1
        '
        Me.CheckBox_radio_gr1.AutoSize = True
        Me.CheckBox_radio_gr1.Location = New System.Drawing.Point(43, 119)
        Me.CheckBox_radio_gr1.Name = "CheckBox_radio_gr1"
        Me.CheckBox_radio_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_radio_gr1.TabIndex = 33
        Me.CheckBox_radio_gr1.Text = "1"
        Me.CheckBox_radio_gr1.UseVisualStyleBackColor = True
        '
        'Label_radio_gr
        '
        Me.Label_radio_gr.AutoSize = True
        Me.Label_radio_gr.Location = New System.Drawing.Point(40, 103)
        Me.Label_radio_gr.Name = "Label_radio_gr"
        Me.Label_radio_gr.Size = New System.Drawing.Size(202, 13)
        Me.Label_radio_gr.TabIndex = 32
        Me.Label_radio_gr.Text = "Принадлежность к охранным группам"
        '
        'Label_radio
        '
        Me.Label_radio.AutoSize = True
        Me.Label_radio.Location = New System.Drawing.Point(57, 0)
        Me.Label_radio.Name = "Label_radio"
        Me.Label_radio.Size = New System.Drawing.Size(37, 13)
        Me.Label_radio.TabIndex = 0
        Me.Label_radio.Text = "радио"
        '
        'TabPage_DS1820
        '
        Me.TabPage_DS1820.Controls.Add(Me.ComboBox_ds1820_ohlazhdenie)
        Me.TabPage_DS1820.Controls.Add(Me.ComboBox_ds1820_out)
        Me.TabPage_DS1820.Controls.Add(Me.Label_ds1820_out)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_hyst)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_hyst)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_24h)
    End Sub
End Class
