Public Class StartTests
    ' The stand-ins (stubs/start.sh) are up: the cable's port is listed, and no box shows.
    <Fact>
    Public Sub StartShowsNoBoxAndListsTheCablePort()
        Dim f = FormHarness.NewForm()
        Try
            Assert.Empty(FormHarness.Boxes)
            Assert.Contains("/dev/ttyUSB9", f.ComboBox_port.Items.Cast(Of String)())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ModelChangeGreysItsNodesAndTheyCannotBeSelected()
        Dim f = FormHarness.NewForm()
        Try
            f.ComboBox_device_type.SelectedIndex = 4
            For Each n In {3, 4, 5, 8, 10}
                Assert.Equal(Color.Gray, f.TreeView_Config.Nodes(n).ForeColor)
            Next
            f.TreeView_Config.SelectedNode = f.TreeView_Config.Nodes(8)
            Assert.NotSame(f.TreeView_Config.Nodes(8), f.TreeView_Config.SelectedNode)
            f.ComboBox_device_type.SelectedIndex = 0
            Assert.Equal(Color.Black, f.TreeView_Config.Nodes(8).ForeColor)
            Assert.Empty(FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SaveFileWritesTheImageWithItsCheckByte()
        Dim f = FormHarness.NewForm()
        Dim name = IO.Path.Combine(IO.Path.GetTempPath(), "dortara_save.p_c")
        Try
            IO.File.Delete(name)
            f.TextBox_Sirena_Len.Text = "90"
            FormHarness.DialogFileName = name
            FormHarness.Press(f.Button_save_file)
            Dim image = IO.File.ReadAllBytes(name)
            Assert.Equal(8193, image.Length)
            Dim x As Byte = 0
            For i = 0 To 8191
                x = x Xor image(i)
            Next
            Assert.Equal(x, image(8192))
            Assert.Equal(DirectCast(FormHarness.GetField(f, "Config"), Byte()), image)
        Finally
            FormHarness.DialogFileName = Nothing
            f.Close()
        End Try
    End Sub
End Class
