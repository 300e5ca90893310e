''' <summary>
''' Checks that the settings arrays and controls survive a round trip through the 8193-byte image.
''' Mutate fills every array named in Structs and a set of common controls with seeded random
''' values. Image builds the bytes through refresh_config, and show_config puts bytes back into
''' controls; the two must agree. The first test does this for three seeds, both from the mutated
''' state and from factory values, so every byte must be restored by show_config and none left over.
''' The second saves a mutated setup, reopens it over factory settings, then shows that a file with
''' one changed byte and an unchanged check byte is refused without touching the form, and that a
''' missing file name gives its own box.
''' </summary>
Public Class ShowConfigTests
    ''' <summary>
    ''' These are the private settings arrays Mutate walks by reflection. Each holds structures in
    ''' one or two dimensions.
    ''' </summary>
    Private Shared ReadOnly Structs() As String = {"vxod_cfg", "owner_cfg", "radio_cfg", "termo_cfg", "IButton_cfg", "vyxod_cfg",
        "expert_cfg", "ext_vyxod_cfg", "ext_vxod_cfg", "timetable_cfg", "adc_cfg", "ext0_vyxod_cfg", "ext0_vxod_cfg"}

    ' refresh_config, then a copy of the image
    Private Shared Function Image(ByVal f As Form_main) As Byte()
        FormHarness.CallPrivate(f, "refresh_config")
        Return CType(CType(FormHarness.GetField(f, "Config"), Byte()).Clone(), Byte())
    End Function

    ''' <summary>
    ''' Text gives 0 to max_len characters, since Next(max_len + 1) can return 0, so empty strings
    ''' are covered.
    ''' </summary>
    Private Shared Function Text(ByVal rnd As Random, ByVal chars As String, ByVal max_len As Integer) As String
        Dim s As String = ""
        For n = 1 To rnd.Next(max_len + 1)
            s &= chars(rnd.Next(chars.Length))
        Next
        Return s
    End Function

    ' Tn of the thermometers and radio sensors: 99 and -128 give the same byte
    Private Shared Function Tns(ByVal f As Form_main) As String
        ' Tns joins the Tn values of all thermometers, a slash, then those of all radio sensors,
        ' giving one string to compare across a file round trip.
        Return String.Join(" ", CType(FormHarness.GetField(f, "termo_cfg"), Form_main.termo_str()).Select(Function(t) t.Tn)) & " / " &
            String.Join(" ", CType(FormHarness.GetField(f, "radio_cfg"), Form_main.radio_str()).Select(Function(t) t.Tn))
    End Function

    ' every settings structure and common control gets a random valid value
    Private Shared Sub Mutate(ByVal f As Form_main, ByVal seed As Integer)
        Dim rnd As New Random(seed)
        Const HEX As String = "0123456789ABCDEF"
        Const LETTERS As String = "ABCXYZabcxyz019 -"
        For Each name In Structs
            Dim arr = CType(FormHarness.GetField(f, name), Array)
            For n = 0 To arr.Length - 1
                ' A two-dimensional array is walked through the flat index, with rows taken as
                ' eight wide: n = 13 becomes row 1, column 5.
                Dim idx() As Integer = If(arr.Rank = 1, {n}, {n \ 8, n Mod 8})
                ' The element is boxed once. SetValue on its fields changes that box, which
                ' arr.SetValue after the field loop writes back; fields set on an unboxed copy
                ' would be lost.
                Dim item As ValueType = CType(arr.GetValue(idx), ValueType)
                For Each fi In item.GetType().GetFields()
                    Dim v As Object = fi.GetValue(item)
                    ' Select Case True takes the first true case, so the Tn case must stay above
                    ' the broader StartsWith("T") case.
                    Select Case True
                        Case fi.FieldType Is GetType(Boolean) : v = rnd.Next(2) = 1
                        Case fi.FieldType Is GetType(Boolean()) : v = Enumerable.Range(0, 8).Select(Function(b) rnd.Next(2) = 1).ToArray()
                        ' Byte arrays are filled in place and keep their length.
                        Case fi.FieldType Is GetType(Byte()) : rnd.NextBytes(CType(v, Byte()))
                        Case fi.FieldType Is GetType(String) AndAlso fi.Name = "code"
                            Dim len = If(name = "termo_cfg", 16, If(name = "radio_cfg", 8, 12))
                            ' One code in four is empty. The rest are hex text padded with F and
                            ' cut to the length, so a draw of A3 becomes A3FFFFFFFFFFFFFF for a
                            ' thermometer.
                            v = If(rnd.Next(4) = 0, "", Text(rnd, HEX, 99).PadRight(len, "F"c).Substring(0, len))
                        Case fi.Name = "phone" : v = Text(rnd, "0123456789+", 16)
                        Case fi.Name = "pin" : v = If(rnd.Next(3) = 0, "", CStr(rnd.Next(1000, 10000)))
                        Case fi.Name = "name" : v = Text(rnd, LETTERS, If(name = "termo_cfg" Or name = "radio_cfg", 23, 15))
                        Case fi.Name.StartsWith("vxod_") : v = Text(rnd, LETTERS, 14)
                        Case fi.Name.StartsWith("Vm") : v = CStr(rnd.Next(256))
                        ' The upper bound of Next is exclusive, so set values run from -55 to 125.
                        Case fi.Name = "Tn" : v = If(rnd.Next(4) = 0, 99, rnd.Next(-55, 126)) ' 99: не задан
                        Case fi.Name.StartsWith("T") : v = rnd.Next(-55, 126)
                        Case fi.Name = "delay" : v = rnd.Next(64)
                        Case fi.Name = "type" : v = rnd.Next(4)
                        ' Pulse fields, and filtr fields of wired inputs only, get the full 16-bit
                        ' range 0 to 65535.
                        Case fi.Name.StartsWith("pulse") Or (name = "vxod_cfg" And fi.Name.StartsWith("filtr")) : v = rnd.Next(65536)
                        Case Else : v = rnd.Next(256)
                    End Select
                    fi.SetValue(item, v)
                Next
                arr.SetValue(item, idx)
            Next
        Next
        FormHarness.SetField(f, "ext_board_type", New Integer() {1, 3, 0, 2})
        ' the protocol first: its handler fills the servers and ports
        f.ComboBox_protocol.SelectedIndex = 2 + seed Mod 3
        ' Seeds 1, 2 and 3 give protocols 3, 4 and 2 and timezones 19, 5 and 17. The two arm
        ' delays walk in opposite directions, so each seed yields a different image.
        f.ComboBox_timezone.SelectedIndex = If(seed = 2, 5, 20 - seed)
        f.ComboBox_oxr_vxod_type.SelectedIndex = 1 + seed Mod 2
        f.ComboBox_acc_capacity.SelectedIndex = 2
        f.ComboBox_485_arm_delay.SelectedIndex = 3 + seed
        f.ComboBox_1W_arm_delay.SelectedIndex = 7 - seed
        f.TextBox_code.Text = "98" & seed & "7"
        ' Seed 1 leaves the keyboard code empty and seed 2 the second port, so empty text boxes
        ' are covered.
        f.TextBox_midalio_kb_code.Text = If(seed = 1, "", "5566")
        f.TextBox_force_code.Text = "1" & seed & "90"
        f.TextBox_ID.Text = "07" & seed & "3"
        f.TextBox_tx_code.Text = "1011" & (seed Mod 2)
        f.TextBox_jumming_beep.Text = "17" & seed
        f.TextBox_external_bbp.Text = "13" & seed
        f.TextBox_balance_level.Text = "4096" & seed
        f.TextBox_gprs_period.Text = "300" & seed
        f.TextBox_Sirena_Len.Text = "1" & seed
        f.TextBox_balance_ussd.Text = "*10" & seed & "#"
        f.TextBox_APN.Text = "internet.test" & seed
        f.TextBox_gprs_username.Text = "user" & seed
        f.TextBox_gprs_password.Text = "pass word"
        f.TextBox_SSID.Text = "net_" & seed
        f.TextBox_wifi_password.Text = "wifi" & seed
        f.TextBox_Server1.Text = "one.example"
        f.TextBox_Server2.Text = "two" & seed & ".example"
        f.TextBox_Port1.Text = "3100" & seed
        f.TextBox_Port2.Text = If(seed = 2, "", "8080")
        For Each cb In {f.CheckBox_tamper, f.CheckBox_time_sync, f.CheckBox_timezone_summer, f.CheckBox_sms_not_owner_denied,
                        f.CheckBox_dtmf_not_owner_denied, f.CheckBox_block_arm, f.CheckBox_arm_wireless_control, f.CheckBox_clear_buffer,
                        f.CheckBox_arm_wire_control, f.CheckBox_gprs_on, f.CheckBox_arm_silent, f.CheckBox_input_group2, f.CheckBox_input_group8,
                        f.CheckBox_KB_group1, f.CheckBox_KB_group7, f.CheckBox_armed_gr3, f.CheckBox_armed_gr8}
            ' Each box ends up checked with a chance of two in three.
            cb.Checked = rnd.Next(3) > 0
        Next
    End Sub

    <Fact>
    Public Sub ShowConfig_then_refresh_config_gives_the_image_back()
        Dim f = FormHarness.NewForm()
        Try
            Dim factory = Image(f)
            For seed = 1 To 3
                Mutate(f, seed)
                Dim x = Image(f)
                ' This guards against a mutation that changed nothing, which would make the round
                ' trip prove nothing.
                Assert.NotEqual(factory, x)
                FormHarness.CallPrivate(f, "show_config")
                Assert.Equal(x, Image(f))

                ' from the factory values: every setting in the image has to come from show_config
                FormHarness.CallPrivate(f, "set_default")
                Assert.Equal(factory, Image(f))
                ' CopyTo writes the mutated bytes into the form's own Config array. show_config
                ' therefore starts from them while every control still holds factory values.
                x.CopyTo(CType(FormHarness.GetField(f, "Config"), Byte()), 0)
                FormHarness.CallPrivate(f, "show_config")
                Assert.Equal(x, Image(f))
                FormHarness.CallPrivate(f, "set_default")
            Next
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Open_file_shows_a_saved_file_and_refuses_a_bad_one()
        ' A GUID names a fresh folder, which is deleted with its contents at the end.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "showcfg_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim f = FormHarness.NewForm()
        Try
            Mutate(f, 2)
            Dim apn = f.TextBox_APN.Text
            Dim phone = CType(FormHarness.GetField(f, "owner_cfg"), Form_main.owner_str())(3).phone
            Dim tn = Tns(f)
            ' The joined string must contain 99, so the file round trip is checked with that value
            ' present.
            Assert.Contains("99", tn)
            FormHarness.DialogFileName = IO.Path.Combine(dir, "saved.p_c")
            FormHarness.Press(f.Button_save_file)
            Dim x = IO.File.ReadAllBytes(FormHarness.DialogFileName)
            Assert.Equal(8193, x.Length)

            FormHarness.CallPrivate(f, "set_default")
            FormHarness.Press(f.Button_open_file)
            Assert.Empty(FormHarness.Boxes)
            Assert.Equal(apn, f.TextBox_APN.Text)
            Assert.Equal(phone, CType(FormHarness.GetField(f, "owner_cfg"), Form_main.owner_str())(3).phone)
            Assert.Equal(tn, Tns(f))
            Assert.Equal(x, Image(f))

            ' the APN changed, the check byte not: nothing of it is shown
            x(&HFA0) = Asc("X")
            FormHarness.DialogFileName = IO.Path.Combine(dir, "bad.p_c")
            IO.File.WriteAllBytes(FormHarness.DialogFileName, x)
            ' The image is taken before the press so the form can be shown to stay untouched.
            Dim shown = Image(f)
            FormHarness.Press(f.Button_open_file)
            Assert.Equal(New String() {"ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!"}, FormHarness.Boxes.ToArray())
            Assert.Equal(apn, f.TextBox_APN.Text)
            Assert.Equal(shown, Image(f))

            FormHarness.Boxes.Clear()
            ' With the dialog name cleared, only the no-file box may appear.
            FormHarness.DialogFileName = Nothing
            FormHarness.Press(f.Button_open_file)
            Assert.Equal(New String() {"Вы не выбрали файл!"}, FormHarness.Boxes.ToArray())
        Finally
            FormHarness.DialogFileName = Nothing
            f.Close()
            IO.Directory.Delete(dir, True)
        End Try
    End Sub
End Class
