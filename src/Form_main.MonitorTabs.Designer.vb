Partial Class Form_main
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_main))
        Me.Label_tcp_server.Size = New System.Drawing.Size(46, 13)
        Me.Label_tcp_server.TabIndex = 48
        Me.Label_tcp_server.Text = "сервер:"
        '
        'TextBox_tcp_server
        '
        Me.TextBox_tcp_server.Location = New System.Drawing.Point(786, 9)
        Me.TextBox_tcp_server.Name = "TextBox_tcp_server"
        Me.TextBox_tcp_server.Size = New System.Drawing.Size(81, 20)
        Me.TextBox_tcp_server.TabIndex = 47
        Me.TextBox_tcp_server.Text = "tcp-server.example"
        '
        'Label_sockets
        '
        Me.Label_sockets.AutoSize = True
        Me.Label_sockets.Location = New System.Drawing.Point(568, 55)
        Me.Label_sockets.Name = "Label_sockets"
        Me.Label_sockets.Size = New System.Drawing.Size(168, 13)
        Me.Label_sockets.TabIndex = 46
        Me.Label_sockets.Text = "СОСТОЯНИЕ РАДИОРОЗЕТОК"
        '
        'DataGridView_sockets
        '
        Me.DataGridView_sockets.AllowUserToAddRows = False
        Me.DataGridView_sockets.AllowUserToDeleteRows = False
        Me.DataGridView_sockets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_sockets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.socket_blk1, Me.socket_blk2, Me.socket_blk3, Me.socket_blk4})
        Me.DataGridView_sockets.Location = New System.Drawing.Point(453, 71)
        Me.DataGridView_sockets.Name = "DataGridView_sockets"
        Me.DataGridView_sockets.ReadOnly = True
        Me.DataGridView_sockets.RowHeadersVisible = False
        Me.DataGridView_sockets.Size = New System.Drawing.Size(414, 205)
        Me.DataGridView_sockets.TabIndex = 45
        '
        'socket_blk1
        '
        Me.socket_blk1.HeaderText = "блок-1"
        Me.socket_blk1.Name = "socket_blk1"
        Me.socket_blk1.ReadOnly = True
        '
        'socket_blk2
        '
        Me.socket_blk2.HeaderText = "блок-2"
        Me.socket_blk2.Name = "socket_blk2"
        Me.socket_blk2.ReadOnly = True
        '
        'socket_blk3
        '
        Me.socket_blk3.HeaderText = "блок-3"
        Me.socket_blk3.Name = "socket_blk3"
        Me.socket_blk3.ReadOnly = True
        '
        'socket_blk4
        '
        Me.socket_blk4.HeaderText = "блок-4"
        Me.socket_blk4.Name = "socket_blk4"
        Me.socket_blk4.ReadOnly = True
        '
        'Label_adc3
        '
        Me.Label_adc3.AutoSize = True
        Me.Label_adc3.Location = New System.Drawing.Point(12, 310)
        Me.Label_adc3.Name = "Label_adc3"
        Me.Label_adc3.Size = New System.Drawing.Size(38, 13)
        Me.Label_adc3.TabIndex = 44
        Me.Label_adc3.Text = "ADC3:"
        '
        'Label_adc2
        '
        Me.Label_adc2.AutoSize = True
        Me.Label_adc2.Location = New System.Drawing.Point(12, 288)
        Me.Label_adc2.Name = "Label_adc2"
        Me.Label_adc2.Size = New System.Drawing.Size(38, 13)
        Me.Label_adc2.TabIndex = 43
        Me.Label_adc2.Text = "ADC2:"
        '
        'Label_adc1
        '
        Me.Label_adc1.AutoSize = True
        Me.Label_adc1.Location = New System.Drawing.Point(12, 266)
        Me.Label_adc1.Name = "Label_adc1"
        Me.Label_adc1.Size = New System.Drawing.Size(38, 13)
        Me.Label_adc1.TabIndex = 41
        Me.Label_adc1.Text = "ADC1:"
        '
        'Label_ext_board_state
        '
        Me.Label_ext_board_state.AutoSize = True
        Me.Label_ext_board_state.Location = New System.Drawing.Point(265, 320)
        Me.Label_ext_board_state.Name = "Label_ext_board_state"
        Me.Label_ext_board_state.Size = New System.Drawing.Size(242, 13)
        Me.Label_ext_board_state.TabIndex = 40
        Me.Label_ext_board_state.Text = "СОСТОЯНИЕ ПЛАТ РАСШИРЕНИЯ ПО RS485"
        Me.Label_ext_board_state.Visible = False
        '
        'DataGridView_ext_board
        '
        Me.DataGridView_ext_board.AllowUserToAddRows = False
        Me.DataGridView_ext_board.AllowUserToDeleteRows = False
        Me.DataGridView_ext_board.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_ext_board.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ext1_input, Me.ext1_output, Me.ext2_input, Me.ext2_output, Me.ext3_input, Me.ext3_output, Me.ext4_input, Me.ext4_output})
        Me.DataGridView_ext_board.Location = New System.Drawing.Point(5, 336)
        Me.DataGridView_ext_board.Name = "DataGridView_ext_board"
        Me.DataGridView_ext_board.ReadOnly = True
        Me.DataGridView_ext_board.RowHeadersVisible = False
        Me.DataGridView_ext_board.RowTemplate.ReadOnly = True
        Me.DataGridView_ext_board.Size = New System.Drawing.Size(862, 212)
        Me.DataGridView_ext_board.TabIndex = 39
        '
        'ext1_input
        '
        Me.ext1_input.HeaderText = "зоны платы-1"
        Me.ext1_input.Name = "ext1_input"
        Me.ext1_input.ReadOnly = True
        '
        'ext1_output
        '
        Me.ext1_output.HeaderText = "выходы платы-1"
        Me.ext1_output.Name = "ext1_output"
        Me.ext1_output.ReadOnly = True
        '
        'ext2_input
        '
        Me.ext2_input.HeaderText = "зоны платы-2"
        Me.ext2_input.Name = "ext2_input"
        Me.ext2_input.ReadOnly = True
        '
        'ext2_output
        '
        Me.ext2_output.HeaderText = "выходы платы-2"
        Me.ext2_output.Name = "ext2_output"
        Me.ext2_output.ReadOnly = True
        '
        'ext3_input
        '
        Me.ext3_input.HeaderText = "зоны платы-3"
        Me.ext3_input.Name = "ext3_input"
        Me.ext3_input.ReadOnly = True
        '
        'ext3_output
        '
        Me.ext3_output.HeaderText = "выходы платы-3"
        Me.ext3_output.Name = "ext3_output"
        Me.ext3_output.ReadOnly = True
        '
        'ext4_input
        '
        Me.ext4_input.HeaderText = "зоны платы-4"
        Me.ext4_input.Name = "ext4_input"
        Me.ext4_input.ReadOnly = True
        '
        'ext4_output
        '
        Me.ext4_output.HeaderText = "выходы платы-4"
        Me.ext4_output.Name = "ext4_output"
        Me.ext4_output.ReadOnly = True
        '
        'Label_code_
        '
        Me.Label_code_.AutoSize = True
        Me.Label_code_.Location = New System.Drawing.Point(657, 12)
        Me.Label_code_.Name = "Label_code_"
        Me.Label_code_.Size = New System.Drawing.Size(28, 13)
        Me.Label_code_.TabIndex = 38
        Me.Label_code_.Text = "код:"
        '
        'TextBox_code_
        '
        Me.TextBox_code_.Location = New System.Drawing.Point(691, 9)
        Me.TextBox_code_.Name = "TextBox_code_"
        Me.TextBox_code_.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_code_.TabIndex = 37
        Me.TextBox_code_.Text = "1234"
        Me.TextBox_code_.UseSystemPasswordChar = True
        '
        'Label_connection
        '
        Me.Label_connection.AutoSize = True
        Me.Label_connection.Location = New System.Drawing.Point(464, 34)
        Me.Label_connection.Name = "Label_connection"
        Me.Label_connection.Size = New System.Drawing.Size(13, 13)
        Me.Label_connection.TabIndex = 36
        Me.Label_connection.Text = "_"
        '
        'Button_server
        '
        Me.Button_server.Location = New System.Drawing.Point(401, 6)
        Me.Button_server.Name = "Button_server"
        Me.Button_server.Size = New System.Drawing.Size(93, 25)
        Me.Button_server.TabIndex = 35
        Me.Button_server.Text = "Соединиться"
        Me.Button_server.UseVisualStyleBackColor = True
        '
        'Label_imei
        '
        Me.Label_imei.AutoSize = True
        Me.Label_imei.Location = New System.Drawing.Point(500, 12)
        Me.Label_imei.Name = "Label_imei"
        Me.Label_imei.Size = New System.Drawing.Size(32, 13)
        Me.Label_imei.TabIndex = 34
        Me.Label_imei.Text = "IMEI:"
        '
        'TextBox_imei
        '
        Me.TextBox_imei.Location = New System.Drawing.Point(538, 9)
        Me.TextBox_imei.Name = "TextBox_imei"
        Me.TextBox_imei.Size = New System.Drawing.Size(113, 20)
        Me.TextBox_imei.TabIndex = 33
        '
        'Label_rf_data
        '
        Me.Label_rf_data.AutoSize = True
        Me.Label_rf_data.Location = New System.Drawing.Point(154, 288)
        Me.Label_rf_data.Name = "Label_rf_data"
        Me.Label_rf_data.Size = New System.Drawing.Size(91, 13)
        Me.Label_rf_data.TabIndex = 32
        Me.Label_rf_data.Text = "Радиоприемник:"
        '
        'Label_power
        '
        Me.Label_power.AutoSize = True
        Me.Label_power.Location = New System.Drawing.Point(244, 34)
        Me.Label_power.Name = "Label_power"
        Me.Label_power.Size = New System.Drawing.Size(111, 13)
        Me.Label_power.TabIndex = 31
        Me.Label_power.Text = "Питание прибора, В:"
        '
        'Label_tamper_state
        '
        Me.Label_tamper_state.AutoSize = True
        Me.Label_tamper_state.Location = New System.Drawing.Point(12, 244)
        Me.Label_tamper_state.Name = "Label_tamper_state"
        Me.Label_tamper_state.Size = New System.Drawing.Size(49, 13)
        Me.Label_tamper_state.TabIndex = 30
        Me.Label_tamper_state.Text = "Тампер:"
        '
        'Label_220_state
        '
        Me.Label_220_state.AutoSize = True
        Me.Label_220_state.Location = New System.Drawing.Point(244, 12)
        Me.Label_220_state.Name = "Label_220_state"
        Me.Label_220_state.Size = New System.Drawing.Size(35, 13)
        Me.Label_220_state.TabIndex = 29
        Me.Label_220_state.Text = "220В:"
        '
        'Label_termo_8_state
        '
        Me.Label_termo_8_state.AutoSize = True
        Me.Label_termo_8_state.Location = New System.Drawing.Point(264, 220)
        Me.Label_termo_8_state.Name = "Label_termo_8_state"
        Me.Label_termo_8_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_8_state.TabIndex = 28
        Me.Label_termo_8_state.Text = "Термо-8:"
        '
        'Label_termo_7_state
        '
        Me.Label_termo_7_state.AutoSize = True
        Me.Label_termo_7_state.Location = New System.Drawing.Point(264, 198)
        Me.Label_termo_7_state.Name = "Label_termo_7_state"
        Me.Label_termo_7_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_7_state.TabIndex = 27
        Me.Label_termo_7_state.Text = "Термо-7:"
        '
        'Label_termo_6_state
        '
        Me.Label_termo_6_state.AutoSize = True
        Me.Label_termo_6_state.Location = New System.Drawing.Point(264, 176)
        Me.Label_termo_6_state.Name = "Label_termo_6_state"
        Me.Label_termo_6_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_6_state.TabIndex = 26
        Me.Label_termo_6_state.Text = "Термо-6:"
        '
        'Label_termo_5_state
        '
        Me.Label_termo_5_state.AutoSize = True
        Me.Label_termo_5_state.Location = New System.Drawing.Point(264, 154)
        Me.Label_termo_5_state.Name = "Label_termo_5_state"
        Me.Label_termo_5_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_5_state.TabIndex = 25
        Me.Label_termo_5_state.Text = "Термо-5:"
        '
        'Label_termo_4_state
        '
        Me.Label_termo_4_state.AutoSize = True
        Me.Label_termo_4_state.Location = New System.Drawing.Point(264, 131)
        Me.Label_termo_4_state.Name = "Label_termo_4_state"
        Me.Label_termo_4_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_4_state.TabIndex = 24
        Me.Label_termo_4_state.Text = "Термо-4:"
        '
        'Label_termo_3_state
        '
        Me.Label_termo_3_state.AutoSize = True
        Me.Label_termo_3_state.Location = New System.Drawing.Point(264, 109)
        Me.Label_termo_3_state.Name = "Label_termo_3_state"
        Me.Label_termo_3_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_3_state.TabIndex = 23
        Me.Label_termo_3_state.Text = "Термо-3:"
        '
        'Label_termo_2_state
        '
        Me.Label_termo_2_state.AutoSize = True
        Me.Label_termo_2_state.Location = New System.Drawing.Point(264, 87)
        Me.Label_termo_2_state.Name = "Label_termo_2_state"
        Me.Label_termo_2_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_2_state.TabIndex = 22
        Me.Label_termo_2_state.Text = "Термо-2:"
        '
        'Label_termo_1_state
        '
        Me.Label_termo_1_state.AutoSize = True
        Me.Label_termo_1_state.Location = New System.Drawing.Point(264, 65)
        Me.Label_termo_1_state.Name = "Label_termo_1_state"
        Me.Label_termo_1_state.Size = New System.Drawing.Size(52, 13)
        Me.Label_termo_1_state.TabIndex = 21
        Me.Label_termo_1_state.Text = "Термо-1:"
        '
        'Label_output_8_state
        '
        Me.Label_output_8_state.AutoSize = True
        Me.Label_output_8_state.Location = New System.Drawing.Point(154, 220)
        Me.Label_output_8_state.Name = "Label_output_8_state"
        Me.Label_output_8_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_8_state.TabIndex = 20
        Me.Label_output_8_state.Text = "Выход-8:"
        '
        'Label_output_7_state
        '
        Me.Label_output_7_state.AutoSize = True
        Me.Label_output_7_state.Location = New System.Drawing.Point(154, 198)
        Me.Label_output_7_state.Name = "Label_output_7_state"
        Me.Label_output_7_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_7_state.TabIndex = 19
        Me.Label_output_7_state.Text = "Выход-7:"
        '
        'Label_output_6_state
        '
        Me.Label_output_6_state.AutoSize = True
        Me.Label_output_6_state.Location = New System.Drawing.Point(154, 176)
        Me.Label_output_6_state.Name = "Label_output_6_state"
        Me.Label_output_6_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_6_state.TabIndex = 18
        Me.Label_output_6_state.Text = "Выход-6:"
        '
        'Label_output_5_state
        '
        Me.Label_output_5_state.AutoSize = True
        Me.Label_output_5_state.Location = New System.Drawing.Point(154, 154)
        Me.Label_output_5_state.Name = "Label_output_5_state"
        Me.Label_output_5_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_5_state.TabIndex = 17
        Me.Label_output_5_state.Text = "Выход-5:"
        '
        'Label_output_4_state
        '
        Me.Label_output_4_state.AutoSize = True
        Me.Label_output_4_state.Location = New System.Drawing.Point(154, 131)
        Me.Label_output_4_state.Name = "Label_output_4_state"
        Me.Label_output_4_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_4_state.TabIndex = 16
        Me.Label_output_4_state.Text = "Выход-4:"
        '
        'Label_output_3_state
        '
        Me.Label_output_3_state.AutoSize = True
        Me.Label_output_3_state.Location = New System.Drawing.Point(154, 109)
        Me.Label_output_3_state.Name = "Label_output_3_state"
        Me.Label_output_3_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_3_state.TabIndex = 15
        Me.Label_output_3_state.Text = "Выход-3:"
        '
        'Label_output_2_state
        '
        Me.Label_output_2_state.AutoSize = True
        Me.Label_output_2_state.Location = New System.Drawing.Point(154, 87)
        Me.Label_output_2_state.Name = "Label_output_2_state"
        Me.Label_output_2_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_2_state.TabIndex = 14
        Me.Label_output_2_state.Text = "Выход-2:"
        '
        'Label_output_1_state
        '
        Me.Label_output_1_state.AutoSize = True
        Me.Label_output_1_state.Location = New System.Drawing.Point(154, 65)
        Me.Label_output_1_state.Name = "Label_output_1_state"
        Me.Label_output_1_state.Size = New System.Drawing.Size(51, 13)
        Me.Label_output_1_state.TabIndex = 13
        Me.Label_output_1_state.Text = "Выход-1:"
        '
        'Label_GSM_level
        '
        Me.Label_GSM_level.AutoSize = True
        Me.Label_GSM_level.Location = New System.Drawing.Point(154, 266)
        Me.Label_GSM_level.Name = "Label_GSM_level"
        Me.Label_GSM_level.Size = New System.Drawing.Size(81, 13)
        Me.Label_GSM_level.TabIndex = 12
        Me.Label_GSM_level.Text = "Уровень GSM:"
        '
        'Button_stop_state
        '
        Me.Button_stop_state.Enabled = False
        Me.Button_stop_state.Location = New System.Drawing.Point(89, 6)
        Me.Button_stop_state.Name = "Button_stop_state"
        Me.Button_stop_state.Size = New System.Drawing.Size(73, 25)
        Me.Button_stop_state.TabIndex = 11
        Me.Button_stop_state.Text = "Стоп"
        Me.Button_stop_state.UseVisualStyleBackColor = True
        '
        'Label_input_8_state
        '
        Me.Label_input_8_state.AutoSize = True
        Me.Label_input_8_state.Location = New System.Drawing.Point(15, 220)
        Me.Label_input_8_state.Name = "Label_input_8_state"
        Me.Label_input_8_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_8_state.TabIndex = 10
        Me.Label_input_8_state.Text = "Вход-8:"
        '
        'Label_input_7_state
        '
        Me.Label_input_7_state.AutoSize = True
        Me.Label_input_7_state.Location = New System.Drawing.Point(15, 198)
        Me.Label_input_7_state.Name = "Label_input_7_state"
        Me.Label_input_7_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_7_state.TabIndex = 9
        Me.Label_input_7_state.Text = "Вход-7:"
        '
        'Label_input_6_state
        '
        Me.Label_input_6_state.AutoSize = True
        Me.Label_input_6_state.Location = New System.Drawing.Point(15, 176)
        Me.Label_input_6_state.Name = "Label_input_6_state"
        Me.Label_input_6_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_6_state.TabIndex = 8
        Me.Label_input_6_state.Text = "Вход-6:"
        '
        'Label_input_5_state
        '
        Me.Label_input_5_state.AutoSize = True
        Me.Label_input_5_state.Location = New System.Drawing.Point(15, 154)
        Me.Label_input_5_state.Name = "Label_input_5_state"
        Me.Label_input_5_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_5_state.TabIndex = 7
        Me.Label_input_5_state.Text = "Вход-5:"
        '
        'Label_input_4_state
        '
        Me.Label_input_4_state.AutoSize = True
        Me.Label_input_4_state.Location = New System.Drawing.Point(15, 131)
        Me.Label_input_4_state.Name = "Label_input_4_state"
        Me.Label_input_4_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_4_state.TabIndex = 6
        Me.Label_input_4_state.Text = "Вход-4:"
        '
        'Label_input_3_state
        '
        Me.Label_input_3_state.AutoSize = True
        Me.Label_input_3_state.Location = New System.Drawing.Point(15, 109)
        Me.Label_input_3_state.Name = "Label_input_3_state"
        Me.Label_input_3_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_3_state.TabIndex = 5
        Me.Label_input_3_state.Text = "Вход-3:"
        '
        'Label_input_2_state
        '
        Me.Label_input_2_state.AutoSize = True
        Me.Label_input_2_state.Location = New System.Drawing.Point(15, 87)
        Me.Label_input_2_state.Name = "Label_input_2_state"
        Me.Label_input_2_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_2_state.TabIndex = 4
        Me.Label_input_2_state.Text = "Вход-2:"
        '
        'Label_input_1_state
        '
        Me.Label_input_1_state.AutoSize = True
        Me.Label_input_1_state.Location = New System.Drawing.Point(15, 65)
        Me.Label_input_1_state.Name = "Label_input_1_state"
        Me.Label_input_1_state.Size = New System.Drawing.Size(43, 13)
        Me.Label_input_1_state.TabIndex = 3
        Me.Label_input_1_state.Text = "Вход-1:"
        '
        'Label_current_data
        '
        Me.Label_current_data.AutoSize = True
        Me.Label_current_data.Location = New System.Drawing.Point(154, 244)
        Me.Label_current_data.Name = "Label_current_data"
        Me.Label_current_data.Size = New System.Drawing.Size(16, 13)
        Me.Label_current_data.TabIndex = 2
        Me.Label_current_data.Text = "..."
        Me.Label_current_data.Visible = False
        '
        'Label_ohrana_state
        '
        Me.Label_ohrana_state.AutoSize = True
        Me.Label_ohrana_state.Location = New System.Drawing.Point(15, 43)
        Me.Label_ohrana_state.Name = "Label_ohrana_state"
        Me.Label_ohrana_state.Size = New System.Drawing.Size(47, 13)
        Me.Label_ohrana_state.TabIndex = 1
        Me.Label_ohrana_state.Text = "Охрана:"
        '
        'Button_start_state
        '
        Me.Button_start_state.Enabled = False
        Me.Button_start_state.Location = New System.Drawing.Point(15, 6)
        Me.Button_start_state.Name = "Button_start_state"
        Me.Button_start_state.Size = New System.Drawing.Size(68, 25)
        Me.Button_start_state.TabIndex = 0
        Me.Button_start_state.Text = "Старт"
        Me.Button_start_state.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label_path)
        Me.TabPage3.Controls.Add(Me.Button_stop)
        Me.TabPage3.Controls.Add(Me.Button_start)
        Me.TabPage3.Controls.Add(Me.RichTextBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(873, 554)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Логирование"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label_path
        '
        Me.Label_path.AutoSize = True
        Me.Label_path.Location = New System.Drawing.Point(181, 20)
        Me.Label_path.Name = "Label_path"
        Me.Label_path.Size = New System.Drawing.Size(29, 13)
        Me.Label_path.TabIndex = 6
        Me.Label_path.Text = "Path"
        Me.Label_path.Visible = False
        '
        'Button_stop
        '
        Me.Button_stop.Enabled = False
        Me.Button_stop.Location = New System.Drawing.Point(94, 14)
        Me.Button_stop.Name = "Button_stop"
        Me.Button_stop.Size = New System.Drawing.Size(73, 25)
        Me.Button_stop.TabIndex = 2
        Me.Button_stop.Text = "Стоп"
        Me.Button_stop.UseVisualStyleBackColor = True
        '
        'Button_start
        '
        Me.Button_start.Enabled = False
        Me.Button_start.Location = New System.Drawing.Point(15, 14)
        Me.Button_start.Name = "Button_start"
        Me.Button_start.Size = New System.Drawing.Size(73, 25)
        Me.Button_start.TabIndex = 1
        Me.Button_start.Text = "Старт"
        Me.Button_start.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(5, 45)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(861, 499)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RichTextBox2)
        Me.TabPage4.Controls.Add(Me.Label_server_file_name)
        Me.TabPage4.Controls.Add(Me.TextBox_server_file_name)
        Me.TabPage4.Controls.Add(Me.Button_server_delete_file)
        Me.TabPage4.Controls.Add(Me.Button_server_download_file)
        Me.TabPage4.Controls.Add(Me.Button_server_upload_file)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(873, 554)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Удаленное конфигурирование"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(244, 14)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(622, 530)
        Me.RichTextBox2.TabIndex = 115
        Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
        '
        'Label_server_file_name
        '
        Me.Label_server_file_name.AutoSize = True
        Me.Label_server_file_name.Location = New System.Drawing.Point(8, 30)
        Me.Label_server_file_name.Name = "Label_server_file_name"
        Me.Label_server_file_name.Size = New System.Drawing.Size(98, 13)
        Me.Label_server_file_name.TabIndex = 113
        Me.Label_server_file_name.Text = "Название файла: "
        '
        'TextBox_server_file_name
        '
        Me.TextBox_server_file_name.Location = New System.Drawing.Point(112, 27)
        Me.TextBox_server_file_name.Name = "TextBox_server_file_name"
        Me.TextBox_server_file_name.Size = New System.Drawing.Size(123, 20)
        Me.TextBox_server_file_name.TabIndex = 31
        '
        'Button_server_delete_file
        '
        Me.Button_server_delete_file.Location = New System.Drawing.Point(11, 117)
        Me.Button_server_delete_file.Name = "Button_server_delete_file"
        Me.Button_server_delete_file.Size = New System.Drawing.Size(224, 26)
        Me.Button_server_delete_file.TabIndex = 5
        Me.Button_server_delete_file.Text = "Удалить файл с сервера"
        Me.Button_server_delete_file.UseVisualStyleBackColor = True
        '
        'Button_server_download_file
        '
        Me.Button_server_download_file.Location = New System.Drawing.Point(11, 85)
        Me.Button_server_download_file.Name = "Button_server_download_file"
        Me.Button_server_download_file.Size = New System.Drawing.Size(224, 26)
        Me.Button_server_download_file.TabIndex = 4
        Me.Button_server_download_file.Text = "Скачать файл с сервера"
        Me.Button_server_download_file.UseVisualStyleBackColor = True
        '
        'Button_server_upload_file
        '
        Me.Button_server_upload_file.Location = New System.Drawing.Point(11, 53)
        Me.Button_server_upload_file.Name = "Button_server_upload_file"
        Me.Button_server_upload_file.Size = New System.Drawing.Size(224, 26)
        Me.Button_server_upload_file.TabIndex = 3
        Me.Button_server_upload_file.Text = "Загрузить файл на сервер"
        Me.Button_server_upload_file.UseVisualStyleBackColor = True
        '
        'LinkLabel_server_midalio
        '
        Me.LinkLabel_server_midalio.AutoSize = True
        Me.LinkLabel_server_midalio.Location = New System.Drawing.Point(736, 9)
        Me.LinkLabel_server_midalio.Name = "LinkLabel_server_midalio"
        Me.LinkLabel_server_midalio.Size = New System.Drawing.Size(45, 13)
        Me.LinkLabel_server_midalio.TabIndex = 71
        Me.LinkLabel_server_midalio.TabStop = True
        Me.LinkLabel_server_midalio.Text = "site.example"
        '
        'Button_exit
        '
        Me.Button_exit.Location = New System.Drawing.Point(787, 3)
        Me.Button_exit.Name = "Button_exit"
        Me.Button_exit.Size = New System.Drawing.Size(93, 25)
        Me.Button_exit.TabIndex = 3
        Me.Button_exit.Text = "Выход"
        Me.Button_exit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Выберите СОМ-порт прибора: "
        '
        'Label_version
        '
        Me.Label_version.AutoSize = True
        Me.Label_version.Location = New System.Drawing.Point(248, 33)
        Me.Label_version.Name = "Label_version"
        Me.Label_version.Size = New System.Drawing.Size(16, 13)
        Me.Label_version.TabIndex = 5
        Me.Label_version.Text = "..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Выберите тип прибора: "
        '
        'ComboBox_device_type
        '
        Me.ComboBox_device_type.FormattingEnabled = True
        Me.ComboBox_device_type.Items.AddRange(New Object() {"MIDALIO-PRO", "MIDALIO-U2", "MIDALIO-7S", "MIDALIO-PRO-X", "MIDALIO-BL", "MIDALIO-EX"})
        Me.ComboBox_device_type.Location = New System.Drawing.Point(149, 30)
        Me.ComboBox_device_type.Name = "ComboBox_device_type"
        Me.ComboBox_device_type.Size = New System.Drawing.Size(93, 21)
        Me.ComboBox_device_type.TabIndex = 7
        '
        'Timer_rf_data
        '
        Me.Timer_rf_data.Interval = 10000
        '
        'Timer_check_data
        '
        Me.Timer_check_data.Enabled = True
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(885, 635)
        Me.Controls.Add(Me.ComboBox_device_type)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label_version)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button_exit)
        Me.Controls.Add(Me.TabControl_main)
        Me.Controls.Add(Me.Button_open_port)
        Me.Controls.Add(Me.ComboBox_port)
        Me.Controls.Add(Me.LinkLabel_server_midalio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_main"
        Me.Text = "Конфигуратор для MIDALIO-PRO/U2/7S"
        Me.TabControl_main.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl_config.ResumeLayout(False)
        Me.TabPage_input.ResumeLayout(False)
        Me.TabPage_input.PerformLayout()
        Me.GroupBox_acc.ResumeLayout(False)
        Me.GroupBox_acc.PerformLayout()
        Me.TabPage_owner.ResumeLayout(False)
        Me.TabPage_owner.PerformLayout()
        Me.TabPage_output.ResumeLayout(False)
        Me.TabPage_output.PerformLayout()
        Me.TabPage_IButton.ResumeLayout(False)
        Me.TabPage_IButton.PerformLayout()
        Me.TabPage_radio.ResumeLayout(False)
        Me.TabPage_radio.PerformLayout()
        Me.TabPage_DS1820.ResumeLayout(False)
        Me.TabPage_DS1820.PerformLayout()
        Me.TabPage_GPRS.ResumeLayout(False)
        Me.TabPage_GPRS.PerformLayout()
        Me.GroupBox_wifi.ResumeLayout(False)
        Me.GroupBox_wifi.PerformLayout()
        Me.GroupBox_GPRS.ResumeLayout(False)
        Me.GroupBox_GPRS.PerformLayout()
        Me.GroupBox_clock.ResumeLayout(False)
        Me.GroupBox_clock.PerformLayout()
        Me.TabPage_start.ResumeLayout(False)
        Me.TabPage_start.PerformLayout()
        Me.TabPage_common.ResumeLayout(False)
        Me.TabPage_common.PerformLayout()
        Me.GroupBox_sirena.ResumeLayout(False)
        Me.GroupBox_sirena.PerformLayout()
        Me.GroupBox_kbm.ResumeLayout(False)
        Me.GroupBox_kbm.PerformLayout()
        Me.GroupBox_1w1.ResumeLayout(False)
        Me.GroupBox_1w1.PerformLayout()
        Me.TabPage_ext_type.ResumeLayout(False)
        Me.TabPage_ext_type.PerformLayout()
        Me.TabPage_ext_input.ResumeLayout(False)
        Me.TabPage_ext_input.PerformLayout()
        Me.TabPage_ext_output.ResumeLayout(False)
        Me.TabPage_ext_output.PerformLayout()
        Me.TabPage_timetable.ResumeLayout(False)
        Me.TabPage_timetable.PerformLayout()
        CType(Me.DataGridView_timetable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_adc.ResumeLayout(False)
        Me.TabPage_adc.PerformLayout()
        Me.TabPage_expert.ResumeLayout(False)
        Me.TabPage_expert.PerformLayout()
        Me.GroupBox_expert_number.ResumeLayout(False)
        Me.GroupBox_expert_number.PerformLayout()
        Me.GroupBox_expert_code.ResumeLayout(False)
        Me.GroupBox_expert_code.PerformLayout()
        Me.TabPage_ext0_input.ResumeLayout(False)
        Me.TabPage_ext0_input.PerformLayout()
        Me.TabPage_ext0_output.ResumeLayout(False)
        Me.TabPage_ext0_output.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView_sockets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_ext_board, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
