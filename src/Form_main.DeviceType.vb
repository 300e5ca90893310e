' Adapts the configuration form to the device model chosen in the model combo box, and filters two
' server-connection text boxes as the user types. Choosing a model stores its index and a creation
' flag under the user's registry subkey, resets settings through set_default and refresh_config,
' and then applies a baseline of visible controls, black tree items and numbered rows. After the
' baseline, model-specific branches hide, gray or relabel what a given index does not use. The
' branches run in a fixed order and each only overrides earlier ones, so the index 4 block, which
' comes last, wins over everything before it. The server and port handlers rewrite their own Text,
' which raises TextChanged again, so each pass must leave text that the next pass accepts
' unchanged. Exceptions in any handler are shown in a message box and are not passed on.
Option Strict Off
Imports System.Drawing

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of the model selection, including one made from code, and each run
    ''' discards the current settings through set_default. An index of -1 (no selection) is stored
    ''' as it is and takes the same path as models 1 and 5, with the four-output lists and the 3
    ''' kOhm and 13 kOhm fourth input type.
    ''' </summary>
    Private Sub ComboBox_device_type_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_device_type.SelectedIndexChanged
        Try
            ' Both registry values are written before the reset, so the stored model and flag
            ' already hold the new choice even if set_default or refresh_config throws and the
            ' Catch below shows the message.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "device_type", ComboBox_device_type.SelectedIndex)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "creation", True)
            ' set_default must run before refresh_config. Everything after these two calls changes
            ' only the layout and the choice lists, not setting values.
            set_default()
            refresh_config()
            Dim str As String
            ' Baseline: top-level tree items 3, 4, 5, 8 and 10 go back to black and the optional
            ' groups are shown. The Wi-Fi group starts hidden here, and the model branches below
            ' gray out or hide again what they do not use.
            TreeView_Config.Nodes(3).ForeColor = Drawing.Color.Black
            TreeView_Config.Nodes(4).ForeColor = Drawing.Color.Black
            TreeView_Config.Nodes(5).ForeColor = Drawing.Color.Black
            TreeView_Config.Nodes(8).ForeColor = Drawing.Color.Black
            TreeView_Config.Nodes(10).ForeColor = Drawing.Color.Black
            GroupBox_wifi.Visible = False
            CheckBox_expert_sync_out.Visible = True
            GroupBox_1w1.Visible = True
            GroupBox_kbm.Visible = True
            GroupBox_sirena.Visible = True
            CheckBox_arm_wire_control.Visible = True
            GroupBox_acc.Visible = True
            GroupBox_clock.Visible = True
            ' Input rows under tree item 1 get their labels back: 1 to 8, plus the tamper row at
            ' position 8. A model that blanked them on an earlier selection would otherwise keep
            ' empty rows.
            TreeView_Config.Nodes(1).Nodes(0).Text = "1"
            TreeView_Config.Nodes(1).Nodes(1).Text = "2"
            TreeView_Config.Nodes(1).Nodes(2).Text = "3"
            TreeView_Config.Nodes(1).Nodes(3).Text = "4"
            TreeView_Config.Nodes(1).Nodes(4).Text = "5"
            TreeView_Config.Nodes(1).Nodes(5).Text = "6"
            TreeView_Config.Nodes(1).Nodes(6).Text = "7"
            TreeView_Config.Nodes(1).Nodes(7).Text = "8"
            TreeView_Config.Nodes(1).Nodes(8).Text = "Тампер"
            ' Every live-state label is shown first. The later branches hide them by the number of
            ' inputs and outputs the model has, or hide all of them for model 4.
            Label_input_1_state.Visible = True
            Label_input_2_state.Visible = True
            Label_input_3_state.Visible = True
            Label_input_4_state.Visible = True
            Label_input_5_state.Visible = True
            Label_input_6_state.Visible = True
            Label_input_7_state.Visible = True
            Label_input_8_state.Visible = True
            Label_output_1_state.Visible = True
            Label_output_2_state.Visible = True
            Label_output_3_state.Visible = True
            Label_output_4_state.Visible = True
            Label_output_5_state.Visible = True
            Label_output_6_state.Visible = True
            Label_output_7_state.Visible = True
            Label_output_8_state.Visible = True
            Label_termo_1_state.Visible = True
            Label_termo_2_state.Visible = True
            Label_termo_3_state.Visible = True
            Label_termo_4_state.Visible = True
            Label_termo_5_state.Visible = True
            Label_termo_6_state.Visible = True
            Label_termo_7_state.Visible = True
            Label_termo_8_state.Visible = True
            Label_tamper_state.Visible = True
            Label_adc1.Visible = True
            Label_adc2.Visible = True
            Label_adc3.Visible = True
            Label_ext_board_state.Visible = True
            DataGridView_ext_board.Visible = True
            ' Model 0 is the only index that hides the clock group.
            If ComboBox_device_type.SelectedIndex = 0 Then
                GroupBox_clock.Visible = False
            End If
            ' Model 2: tree item 8 is grayed, the extension board grid, the input and keypad group
            ' check boxes and the 485 arm delay are hidden, and the 1-Wire delay label and tooltip
            ' describe key arming only.
            If ComboBox_device_type.SelectedIndex = 2 Then
                TreeView_Config.Nodes(8).ForeColor = Drawing.Color.Gray
                Label_ext_board_state.Visible = False
                DataGridView_ext_board.Visible = False
                Label_1W_arm_delay.Visible = True
                Label_1W_arm_delay.Text = "Задержка постановки на охрану ключами:"
                ComboBox_1W_arm_delay.Visible = True
                str = "Установить задержку постановки на охрану ключами IButton - порт 1Wire"
                ToolTip1.SetToolTip(Label_1W_arm_delay, str)
                ToolTip1.SetToolTip(ComboBox_1W_arm_delay, str)
                ComboBox_oxr_vxod_type.Visible = False
                Label_input_group.Visible = False
                CheckBox_input_group1.Visible = False
                CheckBox_input_group2.Visible = False
                CheckBox_input_group3.Visible = False
                CheckBox_input_group4.Visible = False
                CheckBox_input_group5.Visible = False
                CheckBox_input_group6.Visible = False
                CheckBox_input_group7.Visible = False
                CheckBox_input_group8.Visible = False
                Label_485_arm_delay.Visible = False
                ComboBox_485_arm_delay.Visible = False
                Label_KB_group.Visible = False
                CheckBox_KB_group1.Visible = False
                CheckBox_KB_group2.Visible = False
                CheckBox_KB_group3.Visible = False
                CheckBox_KB_group4.Visible = False
                CheckBox_KB_group5.Visible = False
                CheckBox_KB_group6.Visible = False
                CheckBox_KB_group7.Visible = False
                CheckBox_KB_group8.Visible = False
                ' The output lists hold three real outputs, and "резерв" entries pad them to nine
                ' items, the same length the other models use. Item positions 0 to 8 therefore
                ' exist for each model, with position 0 meaning auto or off.
                ComboBox_ds1820_out.Items.Clear()
                ComboBox_ds1820_out.Items.Add("авто")
                ComboBox_ds1820_out.Items.Add("выход-1")
                ComboBox_ds1820_out.Items.Add("выход-2")
                ComboBox_ds1820_out.Items.Add("выход-3")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Clear()
                ComboBox_radio_out.Items.Add("авто")
                ComboBox_radio_out.Items.Add("выход-1")
                ComboBox_radio_out.Items.Add("выход-2")
                ComboBox_radio_out.Items.Add("выход-3")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Clear()
                ComboBox_ibutton_out.Items.Add("выключено")
                ComboBox_ibutton_out.Items.Add("выход-1")
                ComboBox_ibutton_out.Items.Add("выход-2")
                ComboBox_ibutton_out.Items.Add("выход-3")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_adc_output.Items.Clear()
                ComboBox_adc_output.Items.Add("выключено")
                ComboBox_adc_output.Items.Add("выход-1")
                ComboBox_adc_output.Items.Add("выход-2")
                ComboBox_adc_output.Items.Add("выход-3")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ' Four input types for model 2. The fourth is the two-zone type with two 1 kOhm
                ' resistors and one 2 kOhm resistor.
                ComboBox_vxod_type.Items.Clear()
                ComboBox_vxod_type.Items.Add("простой (без резистора)")
                ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                ComboBox_vxod_type.Items.Add("двухзонный параметрический ОКО (резисторы 1кОм-2шт, 2кОм)")
            Else
                ' Every model other than 2 restores the controls that the model 2 branch hides.
                ' This matters when the user switches away from model 2, because the baseline
                ' above does not show the group check boxes or the 485 delay.
                TreeView_Config.Nodes(8).ForeColor = Drawing.Color.Black
                Label_ext_board_state.Visible = True
                DataGridView_ext_board.Visible = True
                Label_1W_arm_delay.Visible = True
                Label_1W_arm_delay.Text = "Задержка постановки на охрану по входу:"
                ComboBox_1W_arm_delay.Visible = True
                str = "Установить задержку постановки на охрану по входу (ключи IButton или релейная клавиатура) - порт 1Wire"
                ToolTip1.SetToolTip(Label_1W_arm_delay, str)
                ToolTip1.SetToolTip(ComboBox_1W_arm_delay, str)
                ComboBox_oxr_vxod_type.Visible = True
                Label_input_group.Visible = True
                CheckBox_input_group1.Visible = True
                CheckBox_input_group2.Visible = True
                CheckBox_input_group3.Visible = True
                CheckBox_input_group4.Visible = True
                CheckBox_input_group5.Visible = True
                CheckBox_input_group6.Visible = True
                CheckBox_input_group7.Visible = True
                CheckBox_input_group8.Visible = True
                Label_485_arm_delay.Visible = True
                ComboBox_485_arm_delay.Visible = True
                Label_KB_group.Visible = True
                CheckBox_KB_group1.Visible = True
                CheckBox_KB_group2.Visible = True
                CheckBox_KB_group3.Visible = True
                CheckBox_KB_group4.Visible = True
                CheckBox_KB_group5.Visible = True
                CheckBox_KB_group6.Visible = True
                CheckBox_KB_group7.Visible = True
                CheckBox_KB_group8.Visible = True
                ' Models 0 and 3 get eight real outputs in each list. Their fourth input type
                ' differs: model 0 gets the 3 kOhm and 13 kOhm type, while model 3 gets a "резерв"
                ' placeholder so that the list still has four entries.
                If (ComboBox_device_type.SelectedIndex = 0) Or (ComboBox_device_type.SelectedIndex = 3) Then
                    ComboBox_ds1820_out.Items.Clear()
                    ComboBox_ds1820_out.Items.Add("авто")
                    ComboBox_ds1820_out.Items.Add("выход-1")
                    ComboBox_ds1820_out.Items.Add("выход-2")
                    ComboBox_ds1820_out.Items.Add("выход-3")
                    ComboBox_ds1820_out.Items.Add("выход-4")
                    ComboBox_ds1820_out.Items.Add("выход-5")
                    ComboBox_ds1820_out.Items.Add("выход-6")
                    ComboBox_ds1820_out.Items.Add("выход-7")
                    ComboBox_ds1820_out.Items.Add("выход-8")
                    ComboBox_radio_out.Items.Clear()
                    ComboBox_radio_out.Items.Add("авто")
                    ComboBox_radio_out.Items.Add("выход-1")
                    ComboBox_radio_out.Items.Add("выход-2")
                    ComboBox_radio_out.Items.Add("выход-3")
                    ComboBox_radio_out.Items.Add("выход-4")
                    ComboBox_radio_out.Items.Add("выход-5")
                    ComboBox_radio_out.Items.Add("выход-6")
                    ComboBox_radio_out.Items.Add("выход-7")
                    ComboBox_radio_out.Items.Add("выход-8")
                    ComboBox_ibutton_out.Items.Clear()
                    ComboBox_ibutton_out.Items.Add("выключено")
                    ComboBox_ibutton_out.Items.Add("выход-1")
                    ComboBox_ibutton_out.Items.Add("выход-2")
                    ComboBox_ibutton_out.Items.Add("выход-3")
                    ComboBox_ibutton_out.Items.Add("выход-4")
                    ComboBox_ibutton_out.Items.Add("выход-5")
                    ComboBox_ibutton_out.Items.Add("выход-6")
                    ComboBox_ibutton_out.Items.Add("выход-7")
                    ComboBox_ibutton_out.Items.Add("выход-8")
                    ComboBox_adc_output.Items.Clear()
                    ComboBox_adc_output.Items.Add("выключено")
                    ComboBox_adc_output.Items.Add("выход-1")
                    ComboBox_adc_output.Items.Add("выход-2")
                    ComboBox_adc_output.Items.Add("выход-3")
                    ComboBox_adc_output.Items.Add("выход-4")
                    ComboBox_adc_output.Items.Add("выход-5")
                    ComboBox_adc_output.Items.Add("выход-6")
                    ComboBox_adc_output.Items.Add("выход-7")
                    ComboBox_adc_output.Items.Add("выход-8")
                    ComboBox_vxod_type.Items.Clear()
                    ComboBox_vxod_type.Items.Add("простой (без резистора)")
                    ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                    ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                    If (ComboBox_device_type.SelectedIndex = 0) Then
                        ComboBox_vxod_type.Items.Add("параметрический ОКО (резисторы 3кОм и 13кОм)")
                    Else
                        ComboBox_vxod_type.Items.Add("резерв")
                    End If
                Else
                    ' All other indices (1, 4, 5 and any other value) get four real outputs,
                    ' padded with "резерв" entries to nine. Model 4 keeps these lists, except the
                    ' radio list, which its own block reduces further down.
                    ComboBox_ds1820_out.Items.Clear()
                    ComboBox_ds1820_out.Items.Add("авто")
                    ComboBox_ds1820_out.Items.Add("выход-1")
                    ComboBox_ds1820_out.Items.Add("выход-2")
                    ComboBox_ds1820_out.Items.Add("выход-3")
                    ComboBox_ds1820_out.Items.Add("выход-4")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Clear()
                    ComboBox_radio_out.Items.Add("авто")
                    ComboBox_radio_out.Items.Add("выход-1")
                    ComboBox_radio_out.Items.Add("выход-2")
                    ComboBox_radio_out.Items.Add("выход-3")
                    ComboBox_radio_out.Items.Add("выход-4")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Clear()
                    ComboBox_ibutton_out.Items.Add("выключено")
                    ComboBox_ibutton_out.Items.Add("выход-1")
                    ComboBox_ibutton_out.Items.Add("выход-2")
                    ComboBox_ibutton_out.Items.Add("выход-3")
                    ComboBox_ibutton_out.Items.Add("выход-4")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_adc_output.Items.Clear()
                    ComboBox_adc_output.Items.Add("выключено")
                    ComboBox_adc_output.Items.Add("выход-1")
                    ComboBox_adc_output.Items.Add("выход-2")
                    ComboBox_adc_output.Items.Add("выход-3")
                    ComboBox_adc_output.Items.Add("выход-4")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_vxod_type.Items.Clear()
                    ComboBox_vxod_type.Items.Add("простой (без резистора)")
                    ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                    ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                    ' Only model 5 gets the two-zone fourth input type. For example, index 1
                    ' reaches this test and gets the 3 kOhm and 13 kOhm type instead.
                    If (ComboBox_device_type.SelectedIndex = 5) Then
                        ComboBox_vxod_type.Items.Add("двухзонный параметрический ОКО (резисторы 1кОм-2шт, 2кОм)")
                    Else
                        ComboBox_vxod_type.Items.Add("параметрический ОКО (резисторы 3кОм и 13кОм)")
                    End If
                End If
            End If
            ' A second pass sets the row labels and state labels by output count. Models 0 and 3
            ' show inputs 5 to 8 and outputs 4 to 8 under tree items 1 and 5.
            If (ComboBox_device_type.SelectedIndex = 0) Or (ComboBox_device_type.SelectedIndex = 3) Then
                TreeView_Config.Nodes(1).Nodes(4).Text = "5"
                TreeView_Config.Nodes(1).Nodes(5).Text = "6"
                TreeView_Config.Nodes(1).Nodes(6).Text = "7"
                TreeView_Config.Nodes(1).Nodes(7).Text = "8"
                TreeView_Config.Nodes(5).Nodes(3).Text = "4"
                TreeView_Config.Nodes(5).Nodes(4).Text = "5"
                TreeView_Config.Nodes(5).Nodes(5).Text = "6"
                TreeView_Config.Nodes(5).Nodes(6).Text = "7"
                TreeView_Config.Nodes(5).Nodes(7).Text = "8"
                Label_input_5_state.Visible = True
                Label_input_6_state.Visible = True
                Label_input_7_state.Visible = True
                Label_input_8_state.Visible = True
                Label_output_4_state.Visible = True
                Label_output_5_state.Visible = True
                Label_output_6_state.Visible = True
                Label_output_7_state.Visible = True
                Label_output_8_state.Visible = True
            Else
                ' Models without eight outputs blank input rows 5 to 8 and output rows 5 to 8 and
                ' hide their state labels. Output row 4 keeps its label "4" except on model 2,
                ' which has three outputs, so there both the row text and Label_output_4_state are
                ' cleared.
                TreeView_Config.Nodes(1).Nodes(4).Text = ""
                TreeView_Config.Nodes(1).Nodes(5).Text = ""
                TreeView_Config.Nodes(1).Nodes(6).Text = ""
                TreeView_Config.Nodes(1).Nodes(7).Text = ""
                TreeView_Config.Nodes(5).Nodes(3).Text = "4"
                If (ComboBox_device_type.SelectedIndex = 2) Then
                    TreeView_Config.Nodes(5).Nodes(3).Text = ""
                End If
                TreeView_Config.Nodes(5).Nodes(4).Text = ""
                TreeView_Config.Nodes(5).Nodes(5).Text = ""
                TreeView_Config.Nodes(5).Nodes(6).Text = ""
                TreeView_Config.Nodes(5).Nodes(7).Text = ""
                Label_input_5_state.Visible = False
                Label_input_6_state.Visible = False
                Label_input_7_state.Visible = False
                Label_input_8_state.Visible = False
                Label_output_4_state.Visible = True
                If (ComboBox_device_type.SelectedIndex = 2) Then
                    Label_output_4_state.Visible = False
                End If
                Label_output_5_state.Visible = False
                Label_output_6_state.Visible = False
                Label_output_7_state.Visible = False
                Label_output_8_state.Visible = False
            End If
            ' Only model 3 gets these rows in black and shows the acc capacity controls.
            If (ComboBox_device_type.SelectedIndex = 3) Then
                TreeView_Config.Nodes(1).Nodes(10).ForeColor = Drawing.Color.Black
                TreeView_Config.Nodes(5).Nodes(8).ForeColor = Drawing.Color.Black
                Label_acc_capacity.Visible = True
                ComboBox_acc_capacity.Visible = True
            Else
                TreeView_Config.Nodes(1).Nodes(10).ForeColor = Drawing.Color.Gray
                TreeView_Config.Nodes(5).Nodes(8).ForeColor = Drawing.Color.Gray
                Label_acc_capacity.Visible = False
                ComboBox_acc_capacity.Visible = False
            End If
            ' Model 4 runs last and overrides the earlier branches. It grays out tree items 3, 4,
            ' 5, 8 and 10, hides the I/O-related groups, blanks every input row including tamper,
            ' and hides all state labels and the extension board grid.
            If (ComboBox_device_type.SelectedIndex = 4) Then
                TreeView_Config.Nodes(3).ForeColor = Drawing.Color.Gray
                TreeView_Config.Nodes(4).ForeColor = Drawing.Color.Gray
                TreeView_Config.Nodes(5).ForeColor = Drawing.Color.Gray
                TreeView_Config.Nodes(8).ForeColor = Drawing.Color.Gray
                TreeView_Config.Nodes(10).ForeColor = Drawing.Color.Gray
                CheckBox_expert_sync_out.Visible = False
                GroupBox_1w1.Visible = False
                GroupBox_kbm.Visible = False
                GroupBox_sirena.Visible = False
                CheckBox_arm_wire_control.Visible = False
                GroupBox_acc.Visible = False
                ' The radio output list shrinks to the single "авто" entry. The 1-Wire, iButton
                ' and ADC lists keep the nine-entry four-output form built above.
                ComboBox_radio_out.Items.Clear()
                ComboBox_radio_out.Items.Add("авто")
                ' Item texts are set to empty strings and the nodes are not removed, so code that
                ' reaches these rows by position still finds them.
                TreeView_Config.Nodes(1).Nodes(0).Text = ""
                TreeView_Config.Nodes(1).Nodes(1).Text = ""
                TreeView_Config.Nodes(1).Nodes(2).Text = ""
                TreeView_Config.Nodes(1).Nodes(3).Text = ""
                TreeView_Config.Nodes(1).Nodes(4).Text = ""
                TreeView_Config.Nodes(1).Nodes(5).Text = ""
                TreeView_Config.Nodes(1).Nodes(6).Text = ""
                TreeView_Config.Nodes(1).Nodes(7).Text = ""
                TreeView_Config.Nodes(1).Nodes(8).Text = ""
                Label_input_1_state.Visible = False
                Label_input_2_state.Visible = False
                Label_input_3_state.Visible = False
                Label_input_4_state.Visible = False
                Label_input_5_state.Visible = False
                Label_input_6_state.Visible = False
                Label_input_7_state.Visible = False
                Label_input_8_state.Visible = False
                Label_output_1_state.Visible = False
                Label_output_2_state.Visible = False
                Label_output_3_state.Visible = False
                Label_output_4_state.Visible = False
                Label_output_5_state.Visible = False
                Label_output_6_state.Visible = False
                Label_output_7_state.Visible = False
                Label_output_8_state.Visible = False
                Label_termo_1_state.Visible = False
                Label_termo_2_state.Visible = False
                Label_termo_3_state.Visible = False
                Label_termo_4_state.Visible = False
                Label_termo_5_state.Visible = False
                Label_termo_6_state.Visible = False
                Label_termo_7_state.Visible = False
                Label_termo_8_state.Visible = False
                Label_tamper_state.Visible = False
                Label_adc1.Visible = False
                Label_adc2.Visible = False
                Label_adc3.Visible = False
                Label_ext_board_state.Visible = False
                DataGridView_ext_board.Visible = False
            End If
            ' For model 3 the Wi-Fi group is shown but disabled, so its settings can be seen but
            ' not edited. Every other model keeps it hidden from the baseline.
            If (ComboBox_device_type.SelectedIndex = 3) Or (ComboBox_device_type.SelectedIndex = 3) Then
                GroupBox_wifi.Enabled = False
                GroupBox_wifi.Visible = True
            End If
            ' After the layout changes, the view returns to the start tab with the tree collapsed,
            ' so no page chosen under the previous model stays open.
            TabControl_config.SelectedTab = TabPage_start
            TreeView_Config.CollapseAll()
        Catch ex As System.Exception
            ' Registry values written before the failure stay written. The layout may be left
            ' partly updated, because the steps after the failing line do not run.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Factory settings: set_default and refresh_config as the model change runs them, then the
    ''' shown item's page is loaded again from the reset settings.
    ''' </summary>
    Private Sub Button_default_Click(sender As System.Object, e As System.EventArgs) Handles Button_default.Click
        ' Nothing is written to the registry here and the model's layout is left as it is, so only
        ' the setting values return to their defaults.
        Try
            set_default()
            refresh_config()
            show_node(TreeView_Config.SelectedNode)
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Filters the server text: the first character outside printable ASCII cuts the text at that
    ''' position, and the result is then limited to Server_len characters. For example, "host"
    ''' followed by a tab (code 9) and "name" becomes "host".
    ''' </summary>
    Private Sub TextBox_Server1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Server1.TextChanged
        Try
            Dim str As String
            Dim i As Integer, ch As Integer
            str = TextBox_Server1.Text
            ' An empty box needs no filtering. This also ends the re-entrant call raised when a
            ' cut leaves nothing.
            If (str = "") Then
                Exit Sub
            End If
            ' The bound and the scanned characters come from str, the text captured on entry.
            ' Changes made to the box during the loop do not change what is scanned.
            For i = 1 To Len(str) Step 1
                If Len(str) <> 0 Then
                    ' Mid is 1-based, so Mid(str, i, 1) is the i-th character and Asc gives its
                    ' character code.
                    ch = Asc(Mid(str, i, 1))
                    ' Allowed codes form three ranges: 32 up to 64, 65 up to
                    ' &H60, and &H61 to &H7E. Anything else, including control characters below
                    ' 32, ends the text at that point.
                    If ((ch >= 32) And (ch <= 64)) Or ((ch >= 65) And (ch <= &H60)) Or ((ch >= &H61) And (ch <= &H7E)) Then
                    Else
                        ' Mid(Text, 1, i - 1) keeps only the characters before the rejected one,
                        ' and a bad first character (i = 1) empties the box. Assigning Text raises
                        ' TextChanged again, and that inner pass then sees only allowed
                        ' characters.
                        TextBox_Server1.Text = Mid(TextBox_Server1.Text, 1, i - 1)
                    End If
                End If
            Next i
            ' The length limit is applied after the character filter, to the text as it now stands
            ' in the box. Text longer than Server_len keeps its first Server_len characters.
            If Len(TextBox_Server1.Text) > Server_len Then
                TextBox_Server1.Text = Mid(TextBox_Server1.Text, 1, Server_len)
                Exit Sub
            Else
                Exit Sub
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the port text: it keeps the digits before the first non-digit, uses "80" when
    ''' nothing valid is left, and also uses "80" for values above 65535. For example, "8a1" becomes
    ''' "8" and "x" becomes "80".
    ''' </summary>
    Private Sub TextBox_Port1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Port1.TextChanged
        Try
            Dim str As String
            Dim i As Integer
            str = TextBox_Port1.Text
            If (str = "") Then
                Exit Sub
            End If
            For i = 1 To Len(str) Step 1
                ' Only the ten ASCII digit characters pass this test. Signs, spaces and other
                ' digit forms all count as the cut point.
                If (Mid(str, i, 1) <> "0") And (Mid(str, i, 1) <> "1") And (Mid(str, i, 1) <> "2") And (Mid(str, i, 1) <> "3") And (Mid(str, i, 1) <> "4") And (Mid(str, i, 1) <> "5") And (Mid(str, i, 1) <> "6") And (Mid(str, i, 1) <> "7") And (Mid(str, i, 1) <> "8") And (Mid(str, i, 1) <> "9") Then
                    str = Mid(str, 1, i - 1)
                    ' A non-digit in the first position would leave an empty port, so the default
                    ' "80" is used instead.
                    If i = 1 Then
                        str = "80"
                    End If
                    ' Writing Text raises TextChanged again, and the re-entrant pass sees only
                    ' digits, so it changes nothing unless the value exceeds 65535. Exit For stops
                    ' the scan because str is already cut.
                    TextBox_Port1.Text = str
                    Exit For
                End If
            Next
            If str = "" Then
                TextBox_Port1.Text = "80"
            Else
                ' Ports above 65535 are replaced by "80", so "70000" gives "80". "0" and leading
                ' zeros such as "0080" stay as typed. CDbl also takes a digit string too long for
                ' Integer, so that is replaced too.
                If CDbl(str) > 65535 Then
                    TextBox_Port1.Text = "80"
                End If
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
