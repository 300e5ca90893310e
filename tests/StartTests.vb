''' <summary>
''' Saves the form's image through the save button and checks the file: 8193 bytes, the last being
''' the XOR of the first 8192, equal to the Config array. A thermometer code with a non-hex
''' character must then fail the build with one box and no file.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub SaveFileWritesTheImageWithItsCheckByte()
        Dim f = FormHarness.NewForm()
        Dim name = IO.Path.Combine(IO.Path.GetTempPath(), "dortara_save.p_c")
        Try
            ' Deleting first means the file read below can only come from this save.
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

            ' an image that can't be built is shown as an error and not saved
            IO.File.Delete(name)
            DirectCast(FormHarness.GetField(f, "termo_cfg"), dortara.Form_main.termo_str())(0).code = "28FF00000000000G"
            FormHarness.Press(f.Button_save_file)
            Assert.Single(FormHarness.Boxes)
            Assert.False(IO.File.Exists(name))
        Finally
            FormHarness.DialogFileName = Nothing
            f.Close()
        End Try
    End Sub
End Class
