Imports System.Reflection
Imports dortara

' Selecting a tree item shows its page with its values; the page's fields store into that item,
' and refresh_config puts them into the image.
Public Class TreeTests
    ''' <summary>
    ''' Sel finds the node by name anywhere in the tree and selects it, which runs the form's
    ''' selection handling. An unknown name fails with an index error, because Find then returns an
    ''' empty array.
    ''' </summary>
    Private Shared Sub Sel(ByVal f As Form_main, ByVal name As String)
        f.TreeView_Config.SelectedNode = f.TreeView_Config.Nodes.Find(name, True)(0)
    End Sub

    ''' <summary>
    ''' Image runs refresh_config and returns the Config array itself, with no Clone. A test that
    ''' keeps the bytes across a later change must copy them, as the default-button test does.
    ''' </summary>
    Private Shared Function Image(ByVal f As Form_main) As Byte()
        FormHarness.CallPrivate(f, "refresh_config")
        Return DirectCast(FormHarness.GetField(f, "Config"), Byte())
    End Function

    ' a constant of the form (an address or a record number)
    Private Shared Function K(ByVal name As String) As Integer
        ' K reads a private Shared field of Form_main by reflection. A wrong name makes GetField
        ' return Nothing and so throws NullReferenceException.
        Return CInt(GetType(Form_main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing))
    End Function

    ' the two data bytes (j+1, j+0) of a record of the stream from 4100
    Private Shared Function Record(ByVal img() As Byte, ByVal number As Integer) As Byte()
        ' Record scans four-byte records from 4100 up to the last one at 8188. Bytes j+3 and j+2
        ' give the number, high byte first, and the first match wins. Example: bytes 05 00 11 00
        ' at j give number 0x0011 = 17 and return {0x00, 0x05}. Nothing is returned when no record
        ' has the number.
        For j = 4100 To 8188 Step 4
            If img(j + 3) * 256 + img(j + 2) = number Then Return {img(j + 1), img(j)}
        Next
        Return Nothing
    End Function

    Private Shared Function Text(ByVal img() As Byte, ByVal at As Integer, ByVal len As Integer) As String
        ' Each byte becomes the character with that code, so terminators show as ChrW(0) or
        ' ChrW(10) and the expected strings include them.
        Return New String(img.Skip(at).Take(len).Select(Function(b) ChrW(b)).ToArray())
    End Function

    <Fact>
    Public Sub OwnerPageKeepsEachOwnersValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_owner_2")
            Assert.Same(f.TabPage_owner, f.TabControl_config.SelectedTab)
            ' Owner 2's factory code shows as soon as its node is selected.
            Assert.Equal("2222", f.TextBox_owner_code.Text)
            f.TextBox_phone.Text = "+380671234567"
            f.CheckBox_owner_gr3.Checked = True
            f.CheckBox_owner_sms.Checked = True
            f.ComboBox_owner_ring_mode.SelectedIndex = 2
            Sel(f, "Node_owner_3")
            ' Owner 3's factory values show the page was reloaded for the new node rather than
            ' left as owner 2 had it.
            Assert.Equal("", f.TextBox_phone.Text)
            Assert.False(f.CheckBox_owner_gr3.Checked)
            Assert.Equal(0, f.ComboBox_owner_ring_mode.SelectedIndex)
            f.TextBox_phone.Text = "123"
            Sel(f, "Node_owner")
            Assert.Same(f.TabPage_owner, f.TabControl_config.SelectedTab)
            Assert.Equal("123", f.TextBox_phone.Text)
            Sel(f, "Node_owner_2")
            Assert.Equal("+380671234567", f.TextBox_phone.Text)
            Assert.True(f.CheckBox_owner_gr3.Checked And f.CheckBox_owner_sms.Checked)
            Assert.Equal(2, f.ComboBox_owner_ring_mode.SelectedIndex)

            Dim img = Image(f)
            ' The ring mode index 2 chosen for owner 2 is expected as 2 in the first byte of the
            ' by-call area.
            Assert.Equal(2, img(K("OUTPUT_BY_CALL_ADDRESS_START")))
            ' Group 3 is bit 2, value 4. It lands in the high data byte because owner 2 is the
            ' second of the pair in OWNER_1_2_GROUP_W.
            Assert.Equal(4, Record(img, K("OWNER_1_2_GROUP_W"))(1))
            ' The SMS flag of owner 2 is expected as bit 1, value 2, in the low data byte.
            Assert.Equal(2, Record(img, K("SMS_RING_W"))(0))
            ' Record 9 holds the first two phone characters of owner 2 and record 17 those of
            ' owner 3, eight records of two characters apart.
            Assert.Equal({CByte(AscW("+")), CByte(AscW("3"))}, Record(img, 9))
            Assert.Equal({CByte(AscW("1")), CByte(AscW("2"))}, Record(img, 17))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' The tamper and power nodes are inputs 9 and 10.
    <Fact>
    Public Sub WiredInputPageKeepsEachInputsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_input_3")
            Assert.Same(f.TabPage_input, f.TabControl_config.SelectedTab)
            f.CheckBox_vxod_gr1.Checked = True
            f.CheckBox_vxod_24h.Checked = True
            f.ComboBox_vxod_delay.SelectedIndex = 2
            f.TextBox_vxod_ok.Text = "ALARM3"
            Sel(f, "Node_input_tamper")
            ' The tamper node shows factory values, so input 3's ticks did not carry over.
            Assert.False(f.CheckBox_vxod_gr1.Checked)
            Assert.Equal("", f.TextBox_vxod_ok.Text)
            f.TextBox_vxod_ok.Text = "TAMPER"
            Sel(f, "Node_power")
            ' The power node shows its factory filter length of 1000.
            Assert.Equal("1000", f.TextBox_filtr_len.Text)
            f.TextBox_vxod_low.Text = "LOW"
            Sel(f, "Node_input_3")
            Assert.True(f.CheckBox_vxod_gr1.Checked And f.CheckBox_vxod_24h.Checked)
            Assert.Equal(2, f.ComboBox_vxod_delay.SelectedIndex)
            Assert.Equal("ALARM3", f.TextBox_vxod_ok.Text)

            Dim img = Image(f)
            ' IN_1_2_PARAMETER_W + 1 is the record of inputs 3 and 4, with input 3 in the low
            ' byte. 0x40 for the 24-hour box plus delay index 2 gives 0x42.
            Assert.Equal(&H40 + 2, Record(img, K("IN_1_2_PARAMETER_W") + 1)(0))
            ' Group 1 is bit 0, value 1, in the group record of inputs 3 and 4.
            Assert.Equal(1, Record(img, K("IN_1_2_GROUP_W") + 1)(0))
            ' Input 3's text starts at 2 * 2 * 32 = 128 and ends with a 10 byte. The tamper text
            ' and the power low text sit at the fixed offsets 1216 and 1152.
            Assert.Equal("ALARM3" & ChrW(10), Text(img, 2 * 2 * 32, 7))
            Assert.Equal("TAMPER" & ChrW(10), Text(img, 1216, 7))
            Assert.Equal("LOW" & ChrW(10), Text(img, 1152, 4))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RadioPageKeepsEachSensorsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_radio_10")
            Assert.Same(f.TabPage_radio, f.TabControl_config.SelectedTab)
            f.TextBox_radio_code.Text = "12345678"
            f.TextBox_radio_name.Text = "Kitchen"
            f.TextBox_radio_Tmin.Text = "-5"
            f.CheckBox_radio_gr2.Checked = True
            f.CheckBox_brelok_home_gr4.Checked = True
            f.CheckBox_radio_silent.Checked = True
            f.ComboBox_radio_delay.SelectedIndex = 1
            Sel(f, "Node_radio_11")
            Assert.Equal("", f.TextBox_radio_code.Text)
            ' Sensor 11 shows factory values, including a minimum of 5.
            Assert.Equal("5", f.TextBox_radio_Tmin.Text)
            Assert.False(f.CheckBox_radio_gr2.Checked Or f.CheckBox_brelok_home_gr4.Checked)
            f.TextBox_radio_name.Text = "Hall"
            Sel(f, "Node_radio_10")
            Assert.Equal("Kitchen", f.TextBox_radio_name.Text)
            Assert.Equal("-5", f.TextBox_radio_Tmin.Text)
            Assert.True(f.CheckBox_radio_gr2.Checked And f.CheckBox_brelok_home_gr4.Checked)
            Assert.Equal(1, f.ComboBox_radio_delay.SelectedIndex)

            Dim img = Image(f)
            ' Tmin -5 is stored as one two's-complement byte, 256 - 5 = 251, in the low byte of
            ' sensor 10's record at index 9.
            Assert.Equal(256 - 5, Record(img, K("RADIO_1_MIN_MAX_W") + 9)(0))
            ' The code 12345678 is packed two hex digits per byte, so its first record reads 0x12,
            ' 0x34. Sensor 10's code starts at record 192 + 2 * 9 = 210.
            Assert.Equal({CByte(&H12), CByte(&H34)}, Record(img, 192 + 18))
            ' RADIO_1_2_PARAMETER_W + 4 covers sensors 9 and 10, with sensor 10 in the high byte:
            ' silent 0x80 plus delay index 1.
            Assert.Equal(&H80 + 1, Record(img, K("RADIO_1_2_PARAMETER_W") + 4)(1))
            ' Names take 24 bytes each and end with a 0 byte. Sensor 11 is index 10, so its name
            ' starts 240 bytes in.
            Assert.Equal("Hall" & ChrW(0), Text(img, K("RADIO_NAME_START") + 10 * 24, 5))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Node_DS1820_ is the 8th thermometer.
    <Fact>
    Public Sub ThermometerAndKeyPagesKeepTheirValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_DS1820_")
            Assert.Same(f.TabPage_DS1820, f.TabControl_config.SelectedTab)
            f.TextBox_termo_name.Text = "Boiler"
            f.CheckBox_termo_24h.Checked = True
            Sel(f, "Node_DS1820_7")
            ' Thermometer 7 shows an empty name, so the 8th thermometer's name stayed with its own
            ' node.
            Assert.Equal("", f.TextBox_termo_name.Text)
            Sel(f, "Node_IButton_12")
            Assert.Same(f.TabPage_IButton, f.TabControl_config.SelectedTab)
            f.TextBox_ibutton_name.Text = "Key12"
            f.CheckBox_ibutton_multimode.Checked = True
            Sel(f, "Node_IButton_11")
            ' Key 11's multimode box is clear, so the tick belongs to key 12 only.
            Assert.False(f.CheckBox_ibutton_multimode.Checked)
            Sel(f, "Node_DS1820_")
            Assert.Equal("Boiler", f.TextBox_termo_name.Text)
            Assert.True(f.CheckBox_termo_24h.Checked)

            Dim img = Image(f)
            ' Thermometer names are 24 bytes apart, so the 8th starts at 7 * 24 = 168 and ends
            ' with 0.
            Assert.Equal("Boiler" & ChrW(0), Text(img, K("TERMO_NAME_START") + 7 * 24, 7))
            ' The 24-hour box of the 8th thermometer is the top bit of this byte, 0x80.
            Assert.Equal(&H80, img(K("TERMO_24H_ADDRESS_START")))
            ' Key names are 16 bytes apart, so key 12 starts at 11 * 16 = 176.
            Assert.Equal("Key12" & ChrW(0), Text(img, K("IBUTTON_NAME_START") + 11 * 16, 6))
            Assert.Equal(&H80 + &H8, img(3255))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OutputPageKeepsEachOutputsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_output_2")
            Assert.Same(f.TabPage_output, f.TabControl_config.SelectedTab)
            f.ComboBox_out_function.SelectedIndex = 5
            f.TextBox_output_len.Text = "25"
            f.CheckBox_output_gr4.Checked = True
            f.ComboBox_output_timetable.SelectedIndex = 3
            Sel(f, "Node_output_3")
            ' Output 3 opens with factory values: function 0 and length 0.
            Assert.Equal(0, f.ComboBox_out_function.SelectedIndex)
            Assert.Equal("0", f.TextBox_output_len.Text)
            Assert.False(f.CheckBox_output_gr4.Checked)
            f.ComboBox_out_function.SelectedIndex = 7
            Sel(f, "Node_output_2")
            Assert.Equal(5, f.ComboBox_out_function.SelectedIndex)
            Assert.Equal("25", f.TextBox_output_len.Text)
            Assert.True(f.CheckBox_output_gr4.Checked)
            Assert.Equal(3, f.ComboBox_output_timetable.SelectedIndex)

            Dim img = Image(f)
            ' Modes take one byte per output from index 0, so output 2 at +1 holds 5 and output 3
            ' at +2 holds 7.
            Assert.Equal(5, img(K("OUTPUT_MODE_ADDRESS_START") + 1))
            Assert.Equal(7, img(K("OUTPUT_MODE_ADDRESS_START") + 2))
            Assert.Equal(3, img(K("OUTPUT_TIMETABLE_ADDRESS_START") + 1))
            ' Group 4 is bit 3, value 8, in output 2's group byte.
            Assert.Equal(&H8, img(K("OUTPUT_GROUP_ADDRESS_START") + 1))
            ' Output 2's length is expected at offset 2 of the length area, while its other
            ' settings sit at offset 1.
            Assert.Equal(25, img(K("OUTPUT_TIME_OUT_LEN_ADDRESS_START") + 2))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Model 3 has the ext0 board on the terminals: output N as ext0 input N, input N as ext0 output
    ' N, shown on both pages.
    <Fact>
    Public Sub Ext0PagesKeepTheirValues()
        Dim f = FormHarness.NewForm()
        Try
            ' Device type index 3 enables the ext0 pages. The Finally block sets it back to 0
            ' before the form closes.
            f.ComboBox_device_type.SelectedIndex = 3
            Sel(f, "Node_output_4")
            ' The ext0 input-active box is ticked from output 4's page and the ext0 output-active
            ' box from input 4's page. Both settings are checked in the image at the end.
            f.CheckBox_ext0_in_active.Checked = True
            Sel(f, "Node_input_4")
            f.CheckBox_ext0_out_active.Checked = True
            Sel(f, "Node_ext0_input_4")
            Assert.Same(f.TabPage_ext0_input, f.TabControl_config.SelectedTab)
            Assert.False(f.CheckBox_out_active.Checked)
            f.TextBox_vxod_delay_ext0.Text = "7"
            f.CheckBox_vxod_gr2_ext0.Checked = True
            Sel(f, "Node_ext0_output_4")
            Assert.Same(f.TabPage_ext0_output, f.TabControl_config.SelectedTab)
            Assert.False(f.CheckBox_in_active.Checked)
            f.ComboBox_out_function_ext0.SelectedIndex = 1
            f.CheckBox_invert_output_ext0.Checked = True
            Sel(f, "Node_ext0_input_3")
            Assert.True(f.CheckBox_out_active.Checked)
            Assert.Equal("0", f.TextBox_vxod_delay_ext0.Text)
            Assert.False(f.CheckBox_vxod_gr2_ext0.Checked)
            Sel(f, "Node_ext0_input_4")
            Assert.Equal("7", f.TextBox_vxod_delay_ext0.Text)
            Assert.True(f.CheckBox_vxod_gr2_ext0.Checked)
            Sel(f, "Node_ext0_output_4")
            Assert.Equal(1, f.ComboBox_out_function_ext0.SelectedIndex)
            Assert.True(f.CheckBox_invert_output_ext0.Checked)

            Dim img = Image(f)
            ' Terminal 4 is index 3 in the per-terminal bytes and bit 3, value 8, in the flag
            ' bytes. Group 2 is value 2.
            Assert.Equal(7, img(K("EXT0_VXOD_DELAY_ADDRESS_START") + 3))
            Assert.Equal(2, img(K("EXT0_VXOD_GROUP_ADDRESS_START") + 3))
            Assert.Equal(1, img(K("EXT0_OUTPUT_MODE_ADDRESS_START") + 3))
            Assert.Equal(&H8, img(K("EXT0_OUTPUT_INVERT_ADDRESS_START")))
            Assert.Equal(&H8, img(K("EXT0_OUT_ACTIVE_ADDRESS_START")))
            Assert.Equal(&H8, img(K("EXT0_IN_ACTIVE_ADDRESS_START")))
            Assert.Empty(FormHarness.Boxes)
        Finally
            ' Restoring index 0 returns the form to the default model before Close.
            f.ComboBox_device_type.SelectedIndex = 0
            f.Close()
        End Try
    End Sub

    ' Boards are told apart: input 3 of board 2 is not input 3 of board 1.
    <Fact>
    Public Sub ExtensionBoardPagesKeepEachBoardsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_extension_2_type")
            Assert.Same(f.TabPage_ext_type, f.TabControl_config.SelectedTab)
            f.ComboBox_ext_type.SelectedIndex = 1
            ' Choosing type index 1 for board 2 relabels its input nodes at once, so the 8th node
            ' reads 8.
            Assert.Equal("8", f.TreeView_Config.Nodes.Find("Node_extension_2_input_8", True)(0).Text)
            Sel(f, "Node_extension_2_input_3")
            Assert.Same(f.TabPage_ext_input, f.TabControl_config.SelectedTab)
            f.TextBox_vxod_delay_ext.Text = "12"
            f.CheckBox_vxod_gr5_ext.Checked = True
            f.ComboBox_vxod_type_ext.SelectedIndex = 2
            f.TextBox_vxod_ok_ext.Text = "B2IN3"
            Sel(f, "Node_extension_1_input_3")
            ' Board 1's input 3 shows factory values, so board 2's entries did not leak into the
            ' same input number.
            Assert.Equal("0", f.TextBox_vxod_delay_ext.Text)
            Assert.False(f.CheckBox_vxod_gr5_ext.Checked)
            Sel(f, "Node_extension_1_output_2")
            Assert.Same(f.TabPage_ext_output, f.TabControl_config.SelectedTab)
            f.ComboBox_out_function_ext.SelectedIndex = 0
            f.ComboBox_output_timetable_ext.SelectedIndex = 2
            f.TextBox_output_len_ext.Text = "300"
            f.CheckBox_output_gr1_ext.Checked = True
            Sel(f, "Node_extension_1_type")
            ' Board 1 keeps type index 0; only board 2 was changed.
            Assert.Equal(0, f.ComboBox_ext_type.SelectedIndex)
            Sel(f, "Node_extension_2_input_3")
            Assert.Equal("12", f.TextBox_vxod_delay_ext.Text)
            Assert.True(f.CheckBox_vxod_gr5_ext.Checked)
            Assert.Equal(2, f.ComboBox_vxod_type_ext.SelectedIndex)
            Sel(f, "Node_extension_1_output_2")
            Assert.Equal("300", f.TextBox_output_len_ext.Text)
            Assert.Equal(2, f.ComboBox_output_timetable_ext.SelectedIndex)

            Dim img = Image(f)
            Assert.Equal(&H4, img(K("EXT_TYPE_ADDRESS_START")))
            ' Board 2's inputs begin 8 bytes after board 1's and input 3 is index 2, so delay 12
            ' is at +10. Group 5 is bit 4, value 0x10.
            Assert.Equal(12, img(K("EXT_VXOD_DELAY_ADDRESS_START") + 8 + 2))
            Assert.Equal(&H10, img(K("EXT_VXOD_GROUP_ADDRESS_START") + 8 + 2))
            Assert.Equal(&H20, img(K("EXT_VXOD_TYPE_ADDRESS_START") + 2))
            Assert.Equal("B2IN3" & ChrW(10), Text(img, K("EXT_TEXT_ADDRESS_START") + 2 * 10 * 16, 6))
            Assert.Equal(2, img(K("EXT1_OUTPUT_TIMETABLE_ADDRESS_START") + 1))
            ' Pulse length 300 = 0x12C is kept low byte first, 44 then 1, at offset 2 for board
            ' 1's output 2.
            Assert.Equal({CByte(300 Mod 256), CByte(1)}, img.Skip(K("EXT_OUTPUT_PULSE_ADDRESS_START") + 2).Take(2).ToArray())
            ' Group 1 is bit 0, value 1, in output 2's byte.
            Assert.Equal(1, img(K("EXT_OUTPUT_GROUP_ADDRESS_START") + 1))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Timetables 1 to 6: one row of 24 hours; 7 and 8: seven days of 48 half hours.
    <Fact>
    Public Sub TimetableGridShowsAndKeepsEachTimetable()
        Dim f = FormHarness.NewForm()
        Try
            Dim grid = f.DataGridView_timetable
            ' click calls the grid's private CellClick handler directly with a column and row, in
            ' place of a mouse click.
            Dim click = Sub(c As Integer, r As Integer) FormHarness.CallPrivate(f, "DataGridView_timetable_CellClick", grid, New DataGridViewCellEventArgs(c, r))
            Sel(f, "Node_timetable_2")
            Assert.Same(f.TabPage_timetable, f.TabControl_config.SelectedTab)
            Assert.Equal({24, 1}, {grid.ColumnCount, grid.RowCount})
            click(3, 0)
            Sel(f, "Node_timetable_7")
            Assert.Equal({48, 7}, {grid.ColumnCount, grid.RowCount})
            ' Timetable 7's grid starts white at the cell ticked on timetable 2, so the grid is
            ' rebuilt for each node.
            Assert.Equal(Color.White, grid(3, 0).Style.BackColor)
            click(5, 2)
            Sel(f, "Node_timetable_2")
            ' Back on timetable 2, hour 3 is green and its neighbour white, so one click set
            ' exactly one cell.
            Assert.Equal(Color.LightGreen, grid(3, 0).Style.BackColor)
            Assert.Equal(Color.White, grid(4, 0).Style.BackColor)
            Sel(f, "Node_timetable_7")
            Assert.Equal(Color.LightGreen, grid(5, 2).Style.BackColor)

            Dim img = Image(f)
            ' 24 hours take 3 bytes, so timetable 2 starts at +3. Hour 3 is bit 3 of its first
            ' byte, value 8.
            Assert.Equal(8, img(K("TIMETABLE_24_1_ADDRESS_START") + 3))
            ' A day of 48 half hours takes 6 bytes, so day 3 (row 2) starts at +12. Half hour 5 is
            ' bit 5, value 32.
            Assert.Equal(32, img(K("TIMETABLE_24_7_1_ADDRESS_START") + 12))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AdcPageKeepsEachInputsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_adc_2")
            Assert.Same(f.TabPage_adc, f.TabControl_config.SelectedTab)
            f.TextBox_adc_Vmax.Text = "120"
            f.ComboBox_adc_output.SelectedIndex = 2
            f.CheckBox_adc_group6.Checked = True
            Sel(f, "Node_adc_3")
            ' ADC 3 shows the factory Vmax of 0 and no group.
            Assert.Equal("0", f.TextBox_adc_Vmax.Text)
            Assert.False(f.CheckBox_adc_group6.Checked)
            Sel(f, "Node_adc_2")
            Assert.Equal("120", f.TextBox_adc_Vmax.Text)
            Assert.Equal(2, f.ComboBox_adc_output.SelectedIndex)

            Dim img = Image(f)
            ' ADC 2 is index 1, so output index 2 is at +1. Group 6 is bit 5, value 0x20, also at
            ' +1.
            Assert.Equal(2, img(K("ADC_OUT_ADDRESS_START") + 1))
            Assert.Equal(&H20, img(K("ADC_GROUP_ADDRESS_START") + 1))
            ' Vmax is scaled to a 12-bit count: 4095 * 120 / 328 = 1498.2, rounded to 1498. Its
            ' low byte, 1498 - 5 * 256 = 218, is expected at byte 818.
            Assert.Equal(CInt(4095 * 120 / 328) Mod 256, img(818))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Socket N of block B is expert_cfg(N - 1 + (B - 1) * 8); sync hides the timetable in block 1 only.
    <Fact>
    Public Sub ExpertSocketPageKeepsEachSocketsValues()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_expert_2_3")
            ' Socket 3 of block 2 is expert_cfg(3 - 1 + (2 - 1) * 8) = expert_cfg(10), hence the
            ' +10 offsets checked below.
            Assert.Same(f.TabPage_expert, f.TabControl_config.SelectedTab)
            f.CheckBox_expert_1.Checked = True
            f.CheckBox_expert_5.Checked = True
            f.ComboBox_socket_timetable.SelectedIndex = 4
            f.CheckBox_expert_sync_out.Checked = True
            ' On block 2 the timetable box stays visible with sync ticked.
            Assert.True(f.ComboBox_socket_timetable.Visible)
            Sel(f, "Node_expert_1_3")
            Assert.False(f.CheckBox_expert_1.Checked Or f.CheckBox_expert_sync_out.Checked)
            f.CheckBox_expert_sync_out.Checked = True
            ' On block 1, ticking sync hides the timetable box at once.
            Assert.False(f.ComboBox_socket_timetable.Visible)
            Sel(f, "Node_expert_2_3")
            Assert.True(f.CheckBox_expert_1.Checked And f.CheckBox_expert_5.Checked)
            ' Box 3 stays clear, so only the ticked boxes were stored.
            Assert.False(f.CheckBox_expert_3.Checked)
            Assert.Equal(4, f.ComboBox_socket_timetable.SelectedIndex)
            Assert.True(f.ComboBox_socket_timetable.Visible)

            Dim img = Image(f)
            ' Boxes 1 and 5 are bits 0 and 4, so 1 + 16 = 17 in socket 10's code byte.
            Assert.Equal(17, img(K("EXPERT_CODE_ADDRESS_START") + 10))
            Assert.Equal(4, img(K("EXPERT_TIMETABLE_ADDRESS_START") + 10))
            ' Socket 3's sync is bit 2, value 4, in the first sync byte.
            Assert.Equal(&H4, img(K("EXPERT_OUT_SYNC_ADDRESS_START")))
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Wrong entries are cut as the sibling filters cut them, with no box.
    <Fact>
    Public Sub FiltersCutWrongEntries()
        Dim f = FormHarness.NewForm()
        Try
            Sel(f, "Node_owner_1")
            f.TextBox_phone.Text = "+38067x123"
            ' The phone filter keeps the text up to the first character it refuses.
            Assert.Equal("+38067", f.TextBox_phone.Text)
            f.TextBox_phone.Text = "8+067"
            ' A plus sign is kept only as the first character, so 8+067 is cut before it.
            Assert.Equal("8", f.TextBox_phone.Text)
            f.TextBox_phone.Text = "+12345678901234567890"
            ' Longer phones are cut to 16 characters, and the cut text also reaches owner_cfg.
            Assert.Equal("+123456789012345", f.TextBox_phone.Text)
            Assert.Equal("+123456789012345", DirectCast(FormHarness.GetField(f, "owner_cfg"), Form_main.owner_str())(0).phone)
            Sel(f, "Node_radio_1")
            f.TextBox_radio_code.Text = "12ab34"
            Assert.Equal("12", f.TextBox_radio_code.Text)
            f.TextBox_radio_Tmin.Text = "200"
            ' 200 is refused and the box returns to the stored 5.
            Assert.Equal("5", f.TextBox_radio_Tmin.Text)
            f.TextBox_radio_Tmin.Text = "-"
            ' A lone minus sign leaves the stored Tmin at 5.
            Assert.Equal(5, DirectCast(FormHarness.GetField(f, "radio_cfg"), Form_main.radio_str())(0).Tmin)
            Sel(f, "Node_extension_1_input_1")
            f.TextBox_vxod_ok_ext.Text = "ABCDEFGHIJKLMNOPQRST"
            ' Text of an expansion input is cut to 14 characters.
            Assert.Equal("ABCDEFGHIJKLMN", f.TextBox_vxod_ok_ext.Text)
            f.TextBox_filtr_len_ext.Text = "x5"
            ' A non-number gives 1, and a value above the range gives 10.
            Assert.Equal("1", f.TextBox_filtr_len_ext.Text)
            f.TextBox_filtr_len_ext.Text = "300"
            Assert.Equal("10", f.TextBox_filtr_len_ext.Text)
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DefaultButtonBringsBackFactoryValues()
        Dim f = FormHarness.NewForm()
        Try
            ' Clone keeps the factory image apart from the Config array, which later calls change.
            Dim factory = CType(Image(f).Clone(), Byte())
            Sel(f, "Node_radio_2")
            f.TextBox_radio_name.Text = "Door"
            f.CheckBox_radio_24h.Checked = True
            Sel(f, "Node_input_1")
            f.CheckBox_vxod_gr8.Checked = True
            FormHarness.Press(f.Button_default)
            ' The default button keeps the selected page and clears input 1's group 8 box.
            Assert.Same(f.TabPage_input, f.TabControl_config.SelectedTab)
            Assert.False(f.CheckBox_vxod_gr8.Checked)
            ' Config already equals the factory image without another refresh_config, and radio 2
            ' is reset too.
            Assert.Equal(factory, DirectCast(FormHarness.GetField(f, "Config"), Byte()))
            Sel(f, "Node_radio_2")
            Assert.Equal("", f.TextBox_radio_name.Text)
            Assert.False(f.CheckBox_radio_24h.Checked)
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub
End Class
