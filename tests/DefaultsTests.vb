Public Class DefaultsTests
    <Fact>
    Public Sub StartGivesFactorySettings()
        Dim f = FormHarness.NewForm()
        Try
            Assert.Empty(FormHarness.Boxes)
            ' the stand-ins (stubs/start.sh) are up: the cable's port is listed
            Assert.Contains("/dev/ttyUSB9", f.ComboBox_port.Items.Cast(Of String)())
            FormHarness.CallPrivate(f, "refresh_config")
            Assert.Empty(FormHarness.Boxes)
            Assert.True(CBool(FormHarness.CallPrivate(f, "Check_config")))

            Dim radio = DirectCast(FormHarness.GetField(f, "radio_cfg"), dortara.Form_main.radio_str())
            Dim timetable = DirectCast(FormHarness.GetField(f, "timetable_cfg"), dortara.Form_main.timetable_str())
            Assert.Equal("", radio(15).name)
            Assert.Equal(8, radio(15).arm_group.Length)
            Assert.Equal(3, timetable(5).timetable.Length)
            Assert.Equal(42, timetable(6).timetable.Length)
            Assert.Equal("60", f.TextBox_Sirena_Len.Text)
            Assert.Equal("1234", f.TextBox_code.Text)
        Finally
            f.Close()
        End Try
    End Sub

    ' The model change resets everything again: edited controls, the protocol presets even when
    ' protocol 0 is already chosen, and every element gets arrays and strings of its own.
    <Fact>
    Public Sub ModelChangeResetsAndGreysTheModelsNodes()
        Dim f = FormHarness.NewForm()
        Try
            Dim vxod = DirectCast(FormHarness.GetField(f, "vxod_cfg"), dortara.Form_main.vxod_str())
            vxod(0).group(0) = True
            f.TextBox_Sirena_Len.Text = "120"
            f.TextBox_Server1.Text = "x"
            f.CheckBox_gprs_on.Checked = True
            FormHarness.Boxes.Clear()
            f.ComboBox_device_type.SelectedIndex = 4
            Assert.Empty(FormHarness.Boxes)
            ' the model's missing parts are greyed, and a grey node cannot be selected
            For Each n In {3, 4, 5, 8, 10}
                Assert.Equal(Color.Gray, f.TreeView_Config.Nodes(n).ForeColor)
            Next
            f.TreeView_Config.SelectedNode = f.TreeView_Config.Nodes(8)
            Assert.NotSame(f.TreeView_Config.Nodes(8), f.TreeView_Config.SelectedNode)
            Assert.True(CBool(FormHarness.CallPrivate(f, "Check_config")))
            Assert.Equal("60", f.TextBox_Sirena_Len.Text)
            Assert.Equal("alarm-hub.example", f.TextBox_Server1.Text)
            Assert.Equal("80", f.TextBox_Port1.Text)
            Assert.False(f.CheckBox_gprs_on.Checked)

            Dim arrays As New List(Of Object)
            For Each name In {"vxod_cfg", "owner_cfg", "radio_cfg", "termo_cfg", "IButton_cfg", "vyxod_cfg", "ext_vxod_cfg",
                              "ext_vyxod_cfg", "ext0_vxod_cfg", "ext0_vyxod_cfg", "timetable_cfg", "adc_cfg"}
                For Each item In DirectCast(FormHarness.GetField(f, name), Array)
                    For Each fld In item.GetType().GetFields()
                        If fld.FieldType.IsArray Then arrays.Add(fld.GetValue(item))
                        If fld.FieldType Is GetType(String) Then Assert.NotNull(fld.GetValue(item))
                    Next
                Next
            Next
            Assert.DoesNotContain(Nothing, arrays)
            Assert.Equal(arrays.Count, arrays.Distinct().Count())
            Assert.False(DirectCast(FormHarness.GetField(f, "vxod_cfg"), dortara.Form_main.vxod_str())(0).group(0))
        Finally
            f.ComboBox_device_type.SelectedIndex = 0
            f.Close()
        End Try
    End Sub
End Class
