Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_silent)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_Tn)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_Tn)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_Tmax)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_Tmax)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_Tmin)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_Tmin)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_code)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_code)
        Me.TabPage_DS1820.Controls.Add(Me.TextBox_termo_name)
        Me.TabPage_DS1820.Controls.Add(Me.Label_termo_name)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr8)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr7)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr6)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr5)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr4)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr3)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr2)
        Me.TabPage_DS1820.Controls.Add(Me.CheckBox_termo_gr1)
        Me.TabPage_DS1820.Controls.Add(Me.Label10)
        Me.TabPage_DS1820.Controls.Add(Me.Label_DS1820)
        Me.TabPage_DS1820.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_DS1820.Name = "TabPage_DS1820"
        Me.TabPage_DS1820.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_DS1820.TabIndex = 5
        Me.TabPage_DS1820.UseVisualStyleBackColor = True
        '
        'ComboBox_ds1820_ohlazhdenie
        '
        Me.ComboBox_ds1820_ohlazhdenie.FormattingEnabled = True
        Me.ComboBox_ds1820_ohlazhdenie.Items.AddRange(New Object() {"нагрев", "охлаждение"})
        Me.ComboBox_ds1820_ohlazhdenie.Location = New System.Drawing.Point(532, 204)
        Me.ComboBox_ds1820_ohlazhdenie.Name = "ComboBox_ds1820_ohlazhdenie"
        Me.ComboBox_ds1820_ohlazhdenie.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox_ds1820_ohlazhdenie.TabIndex = 144
        '
        'ComboBox_ds1820_out
        '
        Me.ComboBox_ds1820_out.FormattingEnabled = True
        Me.ComboBox_ds1820_out.Items.AddRange(New Object() {"авто", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        Me.ComboBox_ds1820_out.Location = New System.Drawing.Point(440, 204)
        Me.ComboBox_ds1820_out.Name = "ComboBox_ds1820_out"
        Me.ComboBox_ds1820_out.Size = New System.Drawing.Size(86, 21)
        Me.ComboBox_ds1820_out.TabIndex = 115
        '
        'Label_ds1820_out
        '
        Me.Label_ds1820_out.AutoSize = True
        Me.Label_ds1820_out.Location = New System.Drawing.Point(288, 207)
        Me.Label_ds1820_out.Name = "Label_ds1820_out"
        Me.Label_ds1820_out.Size = New System.Drawing.Size(146, 13)
        Me.Label_ds1820_out.TabIndex = 114
        Me.Label_ds1820_out.Text = "Выход термостатирования:"
        Me.Label_ds1820_out.UseMnemonic = False
        '
        'TextBox_termo_hyst
        '
        Me.TextBox_termo_hyst.Location = New System.Drawing.Point(185, 275)
        Me.TextBox_termo_hyst.Name = "TextBox_termo_hyst"
        Me.TextBox_termo_hyst.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_termo_hyst.TabIndex = 113
        '
        'Label_termo_hyst
        '
        Me.Label_termo_hyst.AutoSize = True
        Me.Label_termo_hyst.Location = New System.Drawing.Point(40, 278)
        Me.Label_termo_hyst.Name = "Label_termo_hyst"
        Me.Label_termo_hyst.Size = New System.Drawing.Size(139, 13)
        Me.Label_termo_hyst.TabIndex = 112
        Me.Label_termo_hyst.Text = "Гистерезис температуры:"
        Me.Label_termo_hyst.UseMnemonic = False
        '
        'CheckBox_termo_24h
        '
        Me.CheckBox_termo_24h.AutoSize = True
        Me.CheckBox_termo_24h.Location = New System.Drawing.Point(43, 258)
        Me.CheckBox_termo_24h.Name = "CheckBox_termo_24h"
        Me.CheckBox_termo_24h.Size = New System.Drawing.Size(181, 17)
        Me.CheckBox_termo_24h.TabIndex = 75
        Me.CheckBox_termo_24h.Text = """КРУГЛОСУТОЧНЫЙ"" режим"
        Me.CheckBox_termo_24h.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_silent
        '
        Me.CheckBox_termo_silent.AutoSize = True
        Me.CheckBox_termo_silent.Location = New System.Drawing.Point(43, 235)
        Me.CheckBox_termo_silent.Name = "CheckBox_termo_silent"
        Me.CheckBox_termo_silent.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox_termo_silent.TabIndex = 74
        Me.CheckBox_termo_silent.Text = """ТИХИЙ"" режим"
        Me.CheckBox_termo_silent.UseVisualStyleBackColor = True
        '
        'TextBox_termo_Tn
        '
        Me.TextBox_termo_Tn.Location = New System.Drawing.Point(243, 204)
        Me.TextBox_termo_Tn.Name = "TextBox_termo_Tn"
        Me.TextBox_termo_Tn.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_termo_Tn.TabIndex = 73
        '
        'Label_termo_Tn
        '
        Me.Label_termo_Tn.AutoSize = True
        Me.Label_termo_Tn.Location = New System.Drawing.Point(40, 207)
        Me.Label_termo_Tn.Name = "Label_termo_Tn"
        Me.Label_termo_Tn.Size = New System.Drawing.Size(197, 13)
        Me.Label_termo_Tn.TabIndex = 72
        Me.Label_termo_Tn.Text = "Температура термостатирования Тн:"
        Me.Label_termo_Tn.UseMnemonic = False
        '
        'TextBox_termo_Tmax
        '
        Me.TextBox_termo_Tmax.Location = New System.Drawing.Point(225, 178)
        Me.TextBox_termo_Tmax.Name = "TextBox_termo_Tmax"
        Me.TextBox_termo_Tmax.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_termo_Tmax.TabIndex = 71
        '
        'Label_termo_Tmax
        '
        Me.Label_termo_Tmax.AutoSize = True
        Me.Label_termo_Tmax.Location = New System.Drawing.Point(40, 181)
        Me.Label_termo_Tmax.Name = "Label_termo_Tmax"
        Me.Label_termo_Tmax.Size = New System.Drawing.Size(179, 13)
        Me.Label_termo_Tmax.TabIndex = 70
        Me.Label_termo_Tmax.Text = "Температура оповещения Тмакс:"
        Me.Label_termo_Tmax.UseMnemonic = False
        '
        'TextBox_termo_Tmin
        '
        Me.TextBox_termo_Tmin.Location = New System.Drawing.Point(225, 152)
        Me.TextBox_termo_Tmin.Name = "TextBox_termo_Tmin"
        Me.TextBox_termo_Tmin.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_termo_Tmin.TabIndex = 69
        '
        'Label_termo_Tmin
        '
        Me.Label_termo_Tmin.AutoSize = True
        Me.Label_termo_Tmin.Location = New System.Drawing.Point(40, 155)
        Me.Label_termo_Tmin.Name = "Label_termo_Tmin"
        Me.Label_termo_Tmin.Size = New System.Drawing.Size(173, 13)
        Me.Label_termo_Tmin.TabIndex = 68
        Me.Label_termo_Tmin.Text = "Температура оповещения Тмин:"
        Me.Label_termo_Tmin.UseMnemonic = False
        '
        'TextBox_termo_code
        '
        Me.TextBox_termo_code.Location = New System.Drawing.Point(174, 27)
        Me.TextBox_termo_code.Name = "TextBox_termo_code"
        Me.TextBox_termo_code.Size = New System.Drawing.Size(122, 20)
        Me.TextBox_termo_code.TabIndex = 67
        '
        'Label_termo_code
        '
        Me.Label_termo_code.AutoSize = True
        Me.Label_termo_code.Location = New System.Drawing.Point(40, 30)
        Me.Label_termo_code.Name = "Label_termo_code"
        Me.Label_termo_code.Size = New System.Drawing.Size(128, 13)
        Me.Label_termo_code.TabIndex = 66
        Me.Label_termo_code.Text = "Код адресного датчика:"
        '
        'TextBox_termo_name
        '
        Me.TextBox_termo_name.Location = New System.Drawing.Point(43, 75)
        Me.TextBox_termo_name.Name = "TextBox_termo_name"
        Me.TextBox_termo_name.Size = New System.Drawing.Size(227, 20)
        Me.TextBox_termo_name.TabIndex = 65
        '
        'Label_termo_name
        '
        Me.Label_termo_name.AutoSize = True
        Me.Label_termo_name.Location = New System.Drawing.Point(40, 59)
        Me.Label_termo_name.Name = "Label_termo_name"
        Me.Label_termo_name.Size = New System.Drawing.Size(227, 13)
        Me.Label_termo_name.TabIndex = 64
        Me.Label_termo_name.Text = "Названия термодатчика в sms-оповещении"
        '
        'CheckBox_termo_gr8
        '
        Me.CheckBox_termo_gr8.AutoSize = True
        Me.CheckBox_termo_gr8.Location = New System.Drawing.Point(309, 122)
        Me.CheckBox_termo_gr8.Name = "CheckBox_termo_gr8"
        Me.CheckBox_termo_gr8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr8.TabIndex = 63
        Me.CheckBox_termo_gr8.Text = "8"
        Me.CheckBox_termo_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr7
        '
        Me.CheckBox_termo_gr7.AutoSize = True
        Me.CheckBox_termo_gr7.Location = New System.Drawing.Point(271, 122)
        Me.CheckBox_termo_gr7.Name = "CheckBox_termo_gr7"
        Me.CheckBox_termo_gr7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr7.TabIndex = 62
        Me.CheckBox_termo_gr7.Text = "7"
        Me.CheckBox_termo_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr6
        '
        Me.CheckBox_termo_gr6.AutoSize = True
        Me.CheckBox_termo_gr6.Location = New System.Drawing.Point(233, 122)
        Me.CheckBox_termo_gr6.Name = "CheckBox_termo_gr6"
        Me.CheckBox_termo_gr6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr6.TabIndex = 61
        Me.CheckBox_termo_gr6.Text = "6"
        Me.CheckBox_termo_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr5
        '
        Me.CheckBox_termo_gr5.AutoSize = True
        Me.CheckBox_termo_gr5.Location = New System.Drawing.Point(195, 122)
        Me.CheckBox_termo_gr5.Name = "CheckBox_termo_gr5"
        Me.CheckBox_termo_gr5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr5.TabIndex = 60
        Me.CheckBox_termo_gr5.Text = "5"
        Me.CheckBox_termo_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr4
        '
        Me.CheckBox_termo_gr4.AutoSize = True
        Me.CheckBox_termo_gr4.Location = New System.Drawing.Point(157, 122)
        Me.CheckBox_termo_gr4.Name = "CheckBox_termo_gr4"
        Me.CheckBox_termo_gr4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr4.TabIndex = 59
        Me.CheckBox_termo_gr4.Text = "4"
        Me.CheckBox_termo_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr3
        '
        Me.CheckBox_termo_gr3.AutoSize = True
        Me.CheckBox_termo_gr3.Location = New System.Drawing.Point(119, 122)
        Me.CheckBox_termo_gr3.Name = "CheckBox_termo_gr3"
        Me.CheckBox_termo_gr3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr3.TabIndex = 58
        Me.CheckBox_termo_gr3.Text = "3"
        Me.CheckBox_termo_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr2
        '
        Me.CheckBox_termo_gr2.AutoSize = True
        Me.CheckBox_termo_gr2.Location = New System.Drawing.Point(81, 122)
        Me.CheckBox_termo_gr2.Name = "CheckBox_termo_gr2"
        Me.CheckBox_termo_gr2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr2.TabIndex = 57
        Me.CheckBox_termo_gr2.Text = "2"
        Me.CheckBox_termo_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_gr1
        '
        Me.CheckBox_termo_gr1.AutoSize = True
        Me.CheckBox_termo_gr1.Location = New System.Drawing.Point(43, 122)
        Me.CheckBox_termo_gr1.Name = "CheckBox_termo_gr1"
        Me.CheckBox_termo_gr1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_termo_gr1.TabIndex = 56
        Me.CheckBox_termo_gr1.Text = "1"
        Me.CheckBox_termo_gr1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(202, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Принадлежность к охранным группам"
        '
        'Label_DS1820
        '
        Me.Label_DS1820.AutoSize = True
        Me.Label_DS1820.Location = New System.Drawing.Point(57, 0)
        Me.Label_DS1820.Name = "Label_DS1820"
        Me.Label_DS1820.Size = New System.Drawing.Size(38, 13)
        Me.Label_DS1820.TabIndex = 0
        Me.Label_DS1820.Text = "термо"
        '
        'TabPage_GPRS
        '
        Me.TabPage_GPRS.Controls.Add(Me.GroupBox_wifi)
        Me.TabPage_GPRS.Controls.Add(Me.GroupBox_GPRS)
        Me.TabPage_GPRS.Controls.Add(Me.GroupBox_clock)
        Me.TabPage_GPRS.Controls.Add(Me.LinkLabel_tcp_server_midalio)
        Me.TabPage_GPRS.Controls.Add(Me.Label_ID)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_ID)
        Me.TabPage_GPRS.Controls.Add(Me.Label_port2)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Port2)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Server2)
        Me.TabPage_GPRS.Controls.Add(Me.Label_server2)
        Me.TabPage_GPRS.Controls.Add(Me.Label_protocol)
        Me.TabPage_GPRS.Controls.Add(Me.ComboBox_protocol)
        Me.TabPage_GPRS.Controls.Add(Me.Label_port1)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Port1)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Server1)
        Me.TabPage_GPRS.Controls.Add(Me.Label_server1)
        Me.TabPage_GPRS.Controls.Add(Me.Label_gprs_period)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_gprs_period)
        Me.TabPage_GPRS.Controls.Add(Me.CheckBox_gprs_on)
        Me.TabPage_GPRS.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_GPRS.Name = "TabPage_GPRS"
        Me.TabPage_GPRS.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_GPRS.TabIndex = 6
        Me.TabPage_GPRS.UseVisualStyleBackColor = True
        '
        'GroupBox_wifi
        '
        Me.GroupBox_wifi.Controls.Add(Me.Label_wifi_password)
        Me.GroupBox_wifi.Controls.Add(Me.TextBox_SSID)
        Me.GroupBox_wifi.Controls.Add(Me.Label_wifi_ssid)
        Me.GroupBox_wifi.Controls.Add(Me.TextBox_wifi_password)
        Me.GroupBox_wifi.Location = New System.Drawing.Point(43, 284)
        Me.GroupBox_wifi.Name = "GroupBox_wifi"
        Me.GroupBox_wifi.Size = New System.Drawing.Size(553, 88)
        Me.GroupBox_wifi.TabIndex = 143
        Me.GroupBox_wifi.TabStop = False
        Me.GroupBox_wifi.Text = "настройки WI-FI"
        '
        'Label_wifi_password
        '
        Me.Label_wifi_password.AutoSize = True
        Me.Label_wifi_password.Location = New System.Drawing.Point(6, 53)
        Me.Label_wifi_password.Name = "Label_wifi_password"
        Me.Label_wifi_password.Size = New System.Drawing.Size(74, 13)
        Me.Label_wifi_password.TabIndex = 140
        Me.Label_wifi_password.Text = "Пароль сети:"
        '
        'TextBox_SSID
        '
        Me.TextBox_SSID.Location = New System.Drawing.Point(132, 22)
        Me.TextBox_SSID.Name = "TextBox_SSID"
        Me.TextBox_SSID.Size = New System.Drawing.Size(162, 20)
        Me.TextBox_SSID.TabIndex = 137
        '
        'Label_wifi_ssid
        '
        Me.Label_wifi_ssid.AutoSize = True
        Me.Label_wifi_ssid.Location = New System.Drawing.Point(6, 25)
        Me.Label_wifi_ssid.Name = "Label_wifi_ssid"
        Me.Label_wifi_ssid.Size = New System.Drawing.Size(120, 13)
        Me.Label_wifi_ssid.TabIndex = 139
        Me.Label_wifi_ssid.Text = "Название сети (SSID):"
        '
        'TextBox_wifi_password
        '
        Me.TextBox_wifi_password.Location = New System.Drawing.Point(86, 50)
        Me.TextBox_wifi_password.Name = "TextBox_wifi_password"
        Me.TextBox_wifi_password.Size = New System.Drawing.Size(208, 20)
        Me.TextBox_wifi_password.TabIndex = 138
        '
        'GroupBox_GPRS
        '
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_APN)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_APN)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_gprs_password)
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_gprs_username)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_gprs_username)
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_gprs_password)
        Me.GroupBox_GPRS.Location = New System.Drawing.Point(43, 206)
        Me.GroupBox_GPRS.Name = "GroupBox_GPRS"
        Me.GroupBox_GPRS.Size = New System.Drawing.Size(553, 72)
        Me.GroupBox_GPRS.TabIndex = 142
        Me.GroupBox_GPRS.TabStop = False
        Me.GroupBox_GPRS.Text = "настройки GPRS"
        '
        'TextBox_APN
        '
        Me.TextBox_APN.Location = New System.Drawing.Point(6, 38)
        Me.TextBox_APN.Name = "TextBox_APN"
        Me.TextBox_APN.Size = New System.Drawing.Size(221, 20)
        Me.TextBox_APN.TabIndex = 69
        '
        'Label_APN
        '
        Me.Label_APN.AutoSize = True
        Me.Label_APN.Location = New System.Drawing.Point(3, 22)
        Me.Label_APN.Name = "Label_APN"
        Me.Label_APN.Size = New System.Drawing.Size(271, 13)
        Me.Label_APN.TabIndex = 68
        Me.Label_APN.Text = "Точка доступа в интернет (APN) сим-карты прибора"
        '
        'Label_gprs_password
        '
        Me.Label_gprs_password.AutoSize = True
        Me.Label_gprs_password.Location = New System.Drawing.Point(407, 22)
        Me.Label_gprs_password.Name = "Label_gprs_password"
        Me.Label_gprs_password.Size = New System.Drawing.Size(85, 13)
        Me.Label_gprs_password.TabIndex = 136
        Me.Label_gprs_password.Text = "GPRS password"
        '
        'TextBox_gprs_username
        '
        Me.TextBox_gprs_username.Location = New System.Drawing.Point(295, 38)
        Me.TextBox_gprs_username.Name = "TextBox_gprs_username"
        Me.TextBox_gprs_username.Size = New System.Drawing.Size(93, 20)
        Me.TextBox_gprs_username.TabIndex = 133
        '
        'Label_gprs_username
        '
        Me.Label_gprs_username.AutoSize = True
        Me.Label_gprs_username.Location = New System.Drawing.Point(292, 22)
        Me.Label_gprs_username.Name = "Label_gprs_username"
        Me.Label_gprs_username.Size = New System.Drawing.Size(83, 13)
        Me.Label_gprs_username.TabIndex = 135
        Me.Label_gprs_username.Text = "GPRS usename"
        '
        'TextBox_gprs_password
        '
        Me.TextBox_gprs_password.Location = New System.Drawing.Point(404, 38)
        Me.TextBox_gprs_password.Name = "TextBox_gprs_password"
        Me.TextBox_gprs_password.Size = New System.Drawing.Size(93, 20)
        Me.TextBox_gprs_password.TabIndex = 134
        '
        'GroupBox_clock
        '
        Me.GroupBox_clock.Controls.Add(Me.CheckBox_time_sync)
        Me.GroupBox_clock.Controls.Add(Me.CheckBox_timezone_summer)
        Me.GroupBox_clock.Controls.Add(Me.Label_timezone)
        Me.GroupBox_clock.Controls.Add(Me.ComboBox_timezone)
        Me.GroupBox_clock.Location = New System.Drawing.Point(43, 389)
        Me.GroupBox_clock.Name = "GroupBox_clock"
        Me.GroupBox_clock.Size = New System.Drawing.Size(553, 101)
        Me.GroupBox_clock.TabIndex = 141
        Me.GroupBox_clock.TabStop = False
        Me.GroupBox_clock.Text = "Внутренние часы прибора"
        '
        'CheckBox_time_sync
        '
        Me.CheckBox_time_sync.AutoSize = True
        Me.CheckBox_time_sync.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_time_sync.Name = "CheckBox_time_sync"
        Me.CheckBox_time_sync.Size = New System.Drawing.Size(414, 17)
        Me.CheckBox_time_sync.TabIndex = 137
        Me.CheckBox_time_sync.Text = "синхронизация внутренних часов прибора с NTP-сервером (через интернет)"
        Me.CheckBox_time_sync.UseVisualStyleBackColor = True
        '
        'CheckBox_timezone_summer
        '
        Me.CheckBox_timezone_summer.AutoSize = True
        Me.CheckBox_timezone_summer.Location = New System.Drawing.Point(6, 72)
        Me.CheckBox_timezone_summer.Name = "CheckBox_timezone_summer"
        Me.CheckBox_timezone_summer.Size = New System.Drawing.Size(284, 17)
        Me.CheckBox_timezone_summer.TabIndex = 140
        Me.CheckBox_timezone_summer.Text = "автоматический переход на летнее/зимнее время"
        Me.CheckBox_timezone_summer.UseVisualStyleBackColor = True
        '
        'Label_timezone
        '
        Me.Label_timezone.AutoSize = True
        Me.Label_timezone.Location = New System.Drawing.Point(6, 48)
        Me.Label_timezone.Name = "Label_timezone"
        Me.Label_timezone.Size = New System.Drawing.Size(81, 13)
        Me.Label_timezone.TabIndex = 139
        Me.Label_timezone.Text = "Часовой пояс:"
        '
        'ComboBox_timezone
        '
        Me.ComboBox_timezone.FormattingEnabled = True
        Me.ComboBox_timezone.Items.AddRange(New Object() {"GMT+12ч", "GMT+11ч", "GMT+10ч", "GMT+09ч", "GMT+08ч", "GMT+07ч", "GMT+06ч", "GMT+05ч", "GMT+04ч", "GMT+03ч", "GMT+02ч", "GMT+01ч", "GMT+00ч", "GMT-01ч", "GMT-02ч", "GMT-03ч", "GMT-04ч", "GMT-05ч", "GMT-06ч", "GMT-07ч", "GMT-08ч", "GMT-09ч", "GMT-10ч", "GMT-11ч", "GMT-12ч"})
        Me.ComboBox_timezone.Location = New System.Drawing.Point(93, 45)
        Me.ComboBox_timezone.Name = "ComboBox_timezone"
        Me.ComboBox_timezone.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox_timezone.TabIndex = 138
        '
        'LinkLabel_tcp_server_midalio
        '
        Me.LinkLabel_tcp_server_midalio.AutoSize = True
        Me.LinkLabel_tcp_server_midalio.Location = New System.Drawing.Point(540, 9)
        Me.LinkLabel_tcp_server_midalio.Name = "LinkLabel_tcp_server_midalio"
        Me.LinkLabel_tcp_server_midalio.Size = New System.Drawing.Size(93, 13)
        Me.LinkLabel_tcp_server_midalio.TabIndex = 132
        Me.LinkLabel_tcp_server_midalio.TabStop = True
        Me.LinkLabel_tcp_server_midalio.Text = "TCP-сервер ОКО"
        '
        'Label_ID
        '
        Me.Label_ID.AutoSize = True
        Me.Label_ID.Location = New System.Drawing.Point(289, 165)
        Me.Label_ID.Name = "Label_ID"
        Me.Label_ID.Size = New System.Drawing.Size(21, 13)
        Me.Label_ID.TabIndex = 131
        Me.Label_ID.Text = "ID:"
        '
        'TextBox_ID
        '
        Me.TextBox_ID.Location = New System.Drawing.Point(316, 162)
        Me.TextBox_ID.Name = "TextBox_ID"
        Me.TextBox_ID.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_ID.TabIndex = 130
        '
        'Label_port2
        '
        Me.Label_port2.AutoSize = True
        Me.Label_port2.Location = New System.Drawing.Point(300, 116)
        Me.Label_port2.Name = "Label_port2"
        Me.Label_port2.Size = New System.Drawing.Size(41, 13)
        Me.Label_port2.TabIndex = 83
        Me.Label_port2.Text = "Порт 2"
        '
        'TextBox_Port2
        '
        Me.TextBox_Port2.Location = New System.Drawing.Point(294, 132)
        Me.TextBox_Port2.Name = "TextBox_Port2"
        Me.TextBox_Port2.Size = New System.Drawing.Size(77, 20)
        Me.TextBox_Port2.TabIndex = 82
        '
        'TextBox_Server2
        '
        Me.TextBox_Server2.Location = New System.Drawing.Point(45, 132)
        Me.TextBox_Server2.Name = "TextBox_Server2"
        Me.TextBox_Server2.Size = New System.Drawing.Size(228, 20)
        Me.TextBox_Server2.TabIndex = 81
        '
        'Label_server2
        '
        Me.Label_server2.AutoSize = True
        Me.Label_server2.Location = New System.Drawing.Point(42, 116)
        Me.Label_server2.Name = "Label_server2"
        Me.Label_server2.Size = New System.Drawing.Size(231, 13)
        Me.Label_server2.TabIndex = 80
        Me.Label_server2.Text = "Второй IP-адрес или доменное имя сервера"
        '
        'Label_protocol
        '
        Me.Label_protocol.AutoSize = True
        Me.Label_protocol.Location = New System.Drawing.Point(42, 165)
        Me.Label_protocol.Name = "Label_protocol"
        Me.Label_protocol.Size = New System.Drawing.Size(109, 13)
        Me.Label_protocol.TabIndex = 79
        Me.Label_protocol.Text = "Протокол передачи:"
        '
        'ComboBox_protocol
        '
        Me.ComboBox_protocol.FormattingEnabled = True
        Me.ComboBox_protocol.Items.AddRange(New Object() {"HTTP MIDALIO", "TCP MIDALIO", "TCP SurGard", "TCP internet Лунь-7Т", "UDP VPN Лунь-7Т"})
        Me.ComboBox_protocol.Location = New System.Drawing.Point(157, 162)
        Me.ComboBox_protocol.Name = "ComboBox_protocol"
        Me.ComboBox_protocol.Size = New System.Drawing.Size(126, 21)
        Me.ComboBox_protocol.TabIndex = 78
        '
        'Label_port1
        '
        Me.Label_port1.AutoSize = True
        Me.Label_port1.Location = New System.Drawing.Point(300, 69)
        Me.Label_port1.Name = "Label_port1"
        Me.Label_port1.Size = New System.Drawing.Size(41, 13)
        Me.Label_port1.TabIndex = 77
        Me.Label_port1.Text = "Порт 1"
        '
        'TextBox_Port1
        '
        Me.TextBox_Port1.Location = New System.Drawing.Point(294, 85)
        Me.TextBox_Port1.Name = "TextBox_Port1"
        Me.TextBox_Port1.Size = New System.Drawing.Size(77, 20)
        Me.TextBox_Port1.TabIndex = 76
        '
        'TextBox_Server1
        '
        Me.TextBox_Server1.Location = New System.Drawing.Point(45, 85)
        Me.TextBox_Server1.Name = "TextBox_Server1"
        Me.TextBox_Server1.Size = New System.Drawing.Size(228, 20)
        Me.TextBox_Server1.TabIndex = 75
        '
        'Label_server1
        '
        Me.Label_server1.AutoSize = True
        Me.Label_server1.Location = New System.Drawing.Point(42, 69)
        Me.Label_server1.Name = "Label_server1"
        Me.Label_server1.Size = New System.Drawing.Size(235, 13)
        Me.Label_server1.TabIndex = 74
        Me.Label_server1.Text = "Первый IP-адрес или доменное имя сервера"
        '
        'Label_gprs_period
        '
        Me.Label_gprs_period.AutoSize = True
        Me.Label_gprs_period.Location = New System.Drawing.Point(42, 41)
        Me.Label_gprs_period.Name = "Label_gprs_period"
        Me.Label_gprs_period.Size = New System.Drawing.Size(267, 13)
        Me.Label_gprs_period.TabIndex = 73
        Me.Label_gprs_period.Text = "Периодичность передачи данных на сервер ( мин ):"
        '
        'TextBox_gprs_period
        '
        Me.TextBox_gprs_period.Location = New System.Drawing.Point(315, 38)
        Me.TextBox_gprs_period.Name = "TextBox_gprs_period"
        Me.TextBox_gprs_period.Size = New System.Drawing.Size(56, 20)
        Me.TextBox_gprs_period.TabIndex = 72
        '
        'CheckBox_gprs_on
        '
        Me.CheckBox_gprs_on.AutoSize = True
        Me.CheckBox_gprs_on.Location = New System.Drawing.Point(43, 9)
        Me.CheckBox_gprs_on.Name = "CheckBox_gprs_on"
        Me.CheckBox_gprs_on.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox_gprs_on.TabIndex = 70
        Me.CheckBox_gprs_on.Text = "передача данных на сервер"
        Me.CheckBox_gprs_on.UseVisualStyleBackColor = True
        '
        'TabPage_start
        '
        Me.TabPage_start.Controls.Add(Me.Label3)
        Me.TabPage_start.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_start.Name = "TabPage_start"
        Me.TabPage_start.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_start.TabIndex = 7
        Me.TabPage_start.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Выберите элемент для настроек"
        '
        'TabPage_common
        '
        Me.TabPage_common.Controls.Add(Me.GroupBox_sirena)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_silent)
        Me.TabPage_common.Controls.Add(Me.GroupBox_kbm)
        Me.TabPage_common.Controls.Add(Me.GroupBox_1w1)
        Me.TabPage_common.Controls.Add(Me.Label_midalio_kb_code)
        Me.TabPage_common.Controls.Add(Me.TextBox_midalio_kb_code)
        Me.TabPage_common.Controls.Add(Me.CheckBox_block_arm)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_wireless_control)
        Me.TabPage_common.Controls.Add(Me.TextBox_force_code)
        Me.TabPage_common.Controls.Add(Me.Label_force_code)
        Me.TabPage_common.Controls.Add(Me.Label_balance_ussd)
        Me.TabPage_common.Controls.Add(Me.Label_balance_level)
        Me.TabPage_common.Controls.Add(Me.CheckBox_dtmf_not_owner_denied)
        Me.TabPage_common.Controls.Add(Me.CheckBox_sms_not_owner_denied)
        Me.TabPage_common.Controls.Add(Me.TextBox_balance_ussd)
        Me.TabPage_common.Controls.Add(Me.TextBox_balance_level)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr8)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr7)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr6)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr5)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr4)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr3)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr2)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr1)
        Me.TabPage_common.Controls.Add(Me.Label_armed_gr)
        Me.TabPage_common.Controls.Add(Me.CheckBox_clear_buffer)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_wire_control)
        Me.TabPage_common.Controls.Add(Me.TextBox_code)
        Me.TabPage_common.Controls.Add(Me.Label_code)
        Me.TabPage_common.Controls.Add(Me.Label2)
        Me.TabPage_common.Location = New System.Drawing.Point(42, 4)
        Me.TabPage_common.Name = "TabPage_common"
        Me.TabPage_common.Size = New System.Drawing.Size(640, 512)
        Me.TabPage_common.TabIndex = 8
        Me.TabPage_common.UseVisualStyleBackColor = True
        '
        'GroupBox_sirena
        '
        Me.GroupBox_sirena.Controls.Add(Me.Label_jumming_beep)
        Me.GroupBox_sirena.Controls.Add(Me.Label_sirena_len)
        Me.GroupBox_sirena.Controls.Add(Me.TextBox_Sirena_Len)
        Me.GroupBox_sirena.Controls.Add(Me.TextBox_jumming_beep)
        Me.GroupBox_sirena.Location = New System.Drawing.Point(30, 220)
        Me.GroupBox_sirena.Name = "GroupBox_sirena"
        Me.GroupBox_sirena.Size = New System.Drawing.Size(525, 59)
        Me.GroupBox_sirena.TabIndex = 133
        Me.GroupBox_sirena.TabStop = False
        '
        'Label_jumming_beep
        '
        Me.Label_jumming_beep.AutoSize = True
        Me.Label_jumming_beep.Location = New System.Drawing.Point(4, 36)
        Me.Label_jumming_beep.Name = "Label_jumming_beep"
        Me.Label_jumming_beep.Size = New System.Drawing.Size(399, 13)
        Me.Label_jumming_beep.TabIndex = 104
        Me.Label_jumming_beep.Text = "Количество коротких сигналов Сирены при попытке глушения GSM-сигнала:"
        '
        'Label_sirena_len
        '
        Me.Label_sirena_len.AutoSize = True
        Me.Label_sirena_len.Location = New System.Drawing.Point(4, 16)
        Me.Label_sirena_len.Name = "Label_sirena_len"
        Me.Label_sirena_len.Size = New System.Drawing.Size(253, 13)
        Me.Label_sirena_len.TabIndex = 96
        Me.Label_sirena_len.Text = "Длительность тревожного сигнала Сирены ( с ):"
        '
        'TextBox_Sirena_Len
        '
        Me.TextBox_Sirena_Len.Location = New System.Drawing.Point(263, 13)
        Me.TextBox_Sirena_Len.Name = "TextBox_Sirena_Len"
        Me.TextBox_Sirena_Len.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_Sirena_Len.TabIndex = 97
        '
        'TextBox_jumming_beep
        '
        Me.TextBox_jumming_beep.Location = New System.Drawing.Point(409, 33)
        Me.TextBox_jumming_beep.Name = "TextBox_jumming_beep"
        Me.TextBox_jumming_beep.Size = New System.Drawing.Size(66, 20)
        Me.TextBox_jumming_beep.TabIndex = 105
        '
        'CheckBox_arm_silent
        '
        Me.CheckBox_arm_silent.AutoSize = True
        Me.CheckBox_arm_silent.Location = New System.Drawing.Point(37, 280)
        Me.CheckBox_arm_silent.Name = "CheckBox_arm_silent"
        Me.CheckBox_arm_silent.Size = New System.Drawing.Size(241, 17)
        Me.CheckBox_arm_silent.TabIndex = 91
        Me.CheckBox_arm_silent.Text = "пост/снятие охраны без сигналов сирены"
        Me.CheckBox_arm_silent.UseVisualStyleBackColor = True
        '
        'GroupBox_kbm
        '
        Me.GroupBox_kbm.Controls.Add(Me.Label_KB_group)
        Me.GroupBox_kbm.Controls.Add(Me.ComboBox_485_arm_delay)
        Me.GroupBox_kbm.Controls.Add(Me.Label_485_arm_delay)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group1)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group2)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group3)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group4)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group5)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group8)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group6)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group7)
        Me.GroupBox_kbm.Location = New System.Drawing.Point(30, 149)
        Me.GroupBox_kbm.Name = "GroupBox_kbm"
        Me.GroupBox_kbm.Size = New System.Drawing.Size(525, 65)
        Me.GroupBox_kbm.TabIndex = 132
        Me.GroupBox_kbm.TabStop = False
        '
        'Label_KB_group
        '
        Me.Label_KB_group.AutoSize = True
        Me.Label_KB_group.Location = New System.Drawing.Point(6, 43)
        Me.Label_KB_group.Name = "Label_KB_group"
        Me.Label_KB_group.Size = New System.Drawing.Size(175, 13)
        Me.Label_KB_group.TabIndex = 106
        Me.Label_KB_group.Text = "Доступ к Группам для ОКО-КВМ:"
        '
        'ComboBox_485_arm_delay
        '
        Me.ComboBox_485_arm_delay.FormattingEnabled = True
        Me.ComboBox_485_arm_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_485_arm_delay.Location = New System.Drawing.Point(304, 16)
        Me.ComboBox_485_arm_delay.Name = "ComboBox_485_arm_delay"
        Me.ComboBox_485_arm_delay.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_485_arm_delay.TabIndex = 94
        '
        'Label_485_arm_delay
        '
        Me.Label_485_arm_delay.AutoSize = True
        Me.Label_485_arm_delay.Location = New System.Drawing.Point(5, 19)
        Me.Label_485_arm_delay.Name = "Label_485_arm_delay"
        Me.Label_485_arm_delay.Size = New System.Drawing.Size(293, 13)
        Me.Label_485_arm_delay.TabIndex = 95
        Me.Label_485_arm_delay.Text = "Задержка постановки на охрану клавиатуры ОКО-КВМ: "
        '
        'CheckBox_KB_group1
        '
        Me.CheckBox_KB_group1.AutoSize = True
        Me.CheckBox_KB_group1.Location = New System.Drawing.Point(197, 42)
        Me.CheckBox_KB_group1.Name = "CheckBox_KB_group1"
        Me.CheckBox_KB_group1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group1.TabIndex = 107
        Me.CheckBox_KB_group1.Text = "1"
        Me.CheckBox_KB_group1.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group2
        '
        Me.CheckBox_KB_group2.AutoSize = True
        Me.CheckBox_KB_group2.Location = New System.Drawing.Point(235, 42)
        Me.CheckBox_KB_group2.Name = "CheckBox_KB_group2"
        Me.CheckBox_KB_group2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group2.TabIndex = 108
        Me.CheckBox_KB_group2.Text = "2"
        Me.CheckBox_KB_group2.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group3
        '
        Me.CheckBox_KB_group3.AutoSize = True
        Me.CheckBox_KB_group3.Location = New System.Drawing.Point(273, 42)
        Me.CheckBox_KB_group3.Name = "CheckBox_KB_group3"
        Me.CheckBox_KB_group3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group3.TabIndex = 109
        Me.CheckBox_KB_group3.Text = "3"
        Me.CheckBox_KB_group3.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group4
        '
        Me.CheckBox_KB_group4.AutoSize = True
        Me.CheckBox_KB_group4.Location = New System.Drawing.Point(311, 42)
        Me.CheckBox_KB_group4.Name = "CheckBox_KB_group4"
        Me.CheckBox_KB_group4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group4.TabIndex = 110
        Me.CheckBox_KB_group4.Text = "4"
        Me.CheckBox_KB_group4.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group5
        '
        Me.CheckBox_KB_group5.AutoSize = True
        Me.CheckBox_KB_group5.Location = New System.Drawing.Point(349, 42)
        Me.CheckBox_KB_group5.Name = "CheckBox_KB_group5"
        Me.CheckBox_KB_group5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group5.TabIndex = 111
        Me.CheckBox_KB_group5.Text = "5"
        Me.CheckBox_KB_group5.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group8
        '
        Me.CheckBox_KB_group8.AutoSize = True
        Me.CheckBox_KB_group8.Location = New System.Drawing.Point(463, 42)
        Me.CheckBox_KB_group8.Name = "CheckBox_KB_group8"
        Me.CheckBox_KB_group8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group8.TabIndex = 114
        Me.CheckBox_KB_group8.Text = "8"
        Me.CheckBox_KB_group8.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group6
        '
        Me.CheckBox_KB_group6.AutoSize = True
        Me.CheckBox_KB_group6.Location = New System.Drawing.Point(387, 42)
        Me.CheckBox_KB_group6.Name = "CheckBox_KB_group6"
        Me.CheckBox_KB_group6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group6.TabIndex = 112
        Me.CheckBox_KB_group6.Text = "6"
        Me.CheckBox_KB_group6.UseVisualStyleBackColor = True
        '
        'CheckBox_KB_group7
        '
        Me.CheckBox_KB_group7.AutoSize = True
        Me.CheckBox_KB_group7.Location = New System.Drawing.Point(425, 42)
        Me.CheckBox_KB_group7.Name = "CheckBox_KB_group7"
        Me.CheckBox_KB_group7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_KB_group7.TabIndex = 113
        Me.CheckBox_KB_group7.Text = "7"
        Me.CheckBox_KB_group7.UseVisualStyleBackColor = True
        '
        'GroupBox_1w1
        '
        Me.GroupBox_1w1.Controls.Add(Me.Label_1W_arm_delay)
        Me.GroupBox_1w1.Controls.Add(Me.ComboBox_oxr_vxod_type)
        Me.GroupBox_1w1.Controls.Add(Me.ComboBox_1W_arm_delay)
        Me.GroupBox_1w1.Controls.Add(Me.Label_input_group)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group1)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group2)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group3)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group4)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group5)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group8)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group6)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group7)
        Me.GroupBox_1w1.Location = New System.Drawing.Point(30, 85)
        Me.GroupBox_1w1.Name = "GroupBox_1w1"
        Me.GroupBox_1w1.Size = New System.Drawing.Size(525, 61)
        Me.GroupBox_1w1.TabIndex = 131
        Me.GroupBox_1w1.TabStop = False
        '
        'Label_1W_arm_delay
        '
        Me.Label_1W_arm_delay.AutoSize = True
        Me.Label_1W_arm_delay.Location = New System.Drawing.Point(6, 16)
        Me.Label_1W_arm_delay.Name = "Label_1W_arm_delay"
        Me.Label_1W_arm_delay.Size = New System.Drawing.Size(224, 13)
        Me.Label_1W_arm_delay.TabIndex = 93
        Me.Label_1W_arm_delay.Text = "Задержка постановки на охрану по входу: "
        '
        'ComboBox_oxr_vxod_type
        '
        Me.ComboBox_oxr_vxod_type.FormattingEnabled = True
        Me.ComboBox_oxr_vxod_type.Items.AddRange(New Object() {"постановка при появлении минуса", "постановка при обрыве минуса", "импульсный режим"})
        Me.ComboBox_oxr_vxod_type.Location = New System.Drawing.Point(298, 13)
        Me.ComboBox_oxr_vxod_type.Name = "ComboBox_oxr_vxod_type"
        Me.ComboBox_oxr_vxod_type.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox_oxr_vxod_type.TabIndex = 130
        '
        'ComboBox_1W_arm_delay
        '
        Me.ComboBox_1W_arm_delay.FormattingEnabled = True
        Me.ComboBox_1W_arm_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_1W_arm_delay.Location = New System.Drawing.Point(236, 13)
        Me.ComboBox_1W_arm_delay.Name = "ComboBox_1W_arm_delay"
        Me.ComboBox_1W_arm_delay.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_1W_arm_delay.TabIndex = 92
        '
        'Label_input_group
        '
        Me.Label_input_group.AutoSize = True
        Me.Label_input_group.Location = New System.Drawing.Point(7, 42)
        Me.Label_input_group.Name = "Label_input_group"
        Me.Label_input_group.Size = New System.Drawing.Size(148, 13)
        Me.Label_input_group.TabIndex = 115
        Me.Label_input_group.Text = "Доступ к Группам по входу:"
        '
        'CheckBox_input_group1
        '
        Me.CheckBox_input_group1.AutoSize = True
        Me.CheckBox_input_group1.Location = New System.Drawing.Point(198, 41)
        Me.CheckBox_input_group1.Name = "CheckBox_input_group1"
        Me.CheckBox_input_group1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group1.TabIndex = 116
        Me.CheckBox_input_group1.Text = "1"
        Me.CheckBox_input_group1.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group2
        '
        Me.CheckBox_input_group2.AutoSize = True
        Me.CheckBox_input_group2.Location = New System.Drawing.Point(236, 41)
        Me.CheckBox_input_group2.Name = "CheckBox_input_group2"
        Me.CheckBox_input_group2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group2.TabIndex = 117
        Me.CheckBox_input_group2.Text = "2"
        Me.CheckBox_input_group2.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group3
        '
        Me.CheckBox_input_group3.AutoSize = True
        Me.CheckBox_input_group3.Location = New System.Drawing.Point(274, 41)
        Me.CheckBox_input_group3.Name = "CheckBox_input_group3"
        Me.CheckBox_input_group3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group3.TabIndex = 118
        Me.CheckBox_input_group3.Text = "3"
        Me.CheckBox_input_group3.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group4
        '
        Me.CheckBox_input_group4.AutoSize = True
        Me.CheckBox_input_group4.Location = New System.Drawing.Point(312, 41)
        Me.CheckBox_input_group4.Name = "CheckBox_input_group4"
        Me.CheckBox_input_group4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group4.TabIndex = 119
        Me.CheckBox_input_group4.Text = "4"
        Me.CheckBox_input_group4.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group5
        '
        Me.CheckBox_input_group5.AutoSize = True
        Me.CheckBox_input_group5.Location = New System.Drawing.Point(350, 41)
        Me.CheckBox_input_group5.Name = "CheckBox_input_group5"
        Me.CheckBox_input_group5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group5.TabIndex = 120
        Me.CheckBox_input_group5.Text = "5"
        Me.CheckBox_input_group5.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group8
        '
        Me.CheckBox_input_group8.AutoSize = True
        Me.CheckBox_input_group8.Location = New System.Drawing.Point(464, 41)
        Me.CheckBox_input_group8.Name = "CheckBox_input_group8"
        Me.CheckBox_input_group8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group8.TabIndex = 123
        Me.CheckBox_input_group8.Text = "8"
        Me.CheckBox_input_group8.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group6
        '
        Me.CheckBox_input_group6.AutoSize = True
        Me.CheckBox_input_group6.Location = New System.Drawing.Point(388, 41)
        Me.CheckBox_input_group6.Name = "CheckBox_input_group6"
        Me.CheckBox_input_group6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group6.TabIndex = 121
        Me.CheckBox_input_group6.Text = "6"
        Me.CheckBox_input_group6.UseVisualStyleBackColor = True
        '
        'CheckBox_input_group7
        '
        Me.CheckBox_input_group7.AutoSize = True
        Me.CheckBox_input_group7.Location = New System.Drawing.Point(426, 41)
        Me.CheckBox_input_group7.Name = "CheckBox_input_group7"
        Me.CheckBox_input_group7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_input_group7.TabIndex = 122
        Me.CheckBox_input_group7.Text = "7"
        Me.CheckBox_input_group7.UseVisualStyleBackColor = True
        '
        'Label_midalio_kb_code
        '
        Me.Label_midalio_kb_code.AutoSize = True
    End Sub
End Class
