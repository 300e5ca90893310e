' The FTP server of stubs/start.sh (pyftpdlib), under the host name of FTP_URI.
Public Class FtpTests
    ''' <summary>
    ''' Fetches the named file from the server's config folder and reports True only if the download
    ''' succeeds; any WebException, such as a missing file, gives False.
    ''' </summary>
    Private Shared Function OnServer(ByVal name As String) As Boolean
        Try
            Using c As New Net.WebClient With {.Credentials = New Net.NetworkCredential("device", "YOUR_FTP_PASSWORD")}
                c.DownloadData("ftp://configs.example/config/" & name)
            End Using
            Return True
        Catch ex As Net.WebException
            Return False
        End Try
    End Function

    <Fact>
    Public Sub UploadDownloadAndDeleteAFile()
        ' NewForm clears Boxes and starts the answering timer, so every message box the form
        ' raises is recorded in order and closed with OK.
        Dim f = FormHarness.NewForm()
        Try
            f.TextBox_server_file_name.Text = "ftp_test.cfg"
            f.TextBox_Sirena_Len.Text = "33"
            FormHarness.Press(f.Button_server_upload_file)
            Assert.Equal({"Загрузка файла на сервер выполнена."}, FormHarness.Boxes)
            ' The copy of Config as uploaded stays unchanged by anything the form later does to
            ' that array.
            Dim uploaded = DirectCast(DirectCast(FormHarness.GetField(f, "Config"), Byte()).Clone(), Byte())

            ' Changing the value to 60 means only a real download can bring back 33.
            f.TextBox_Sirena_Len.Text = "60"
            FormHarness.Boxes.Clear()
            FormHarness.Press(f.Button_server_download_file)
            Assert.Equal({"Скачивание файла с сервера выполнено.", "Настройки считаны успешно"}, FormHarness.Boxes)
            Assert.Equal("33", f.TextBox_Sirena_Len.Text)
            ' After refresh_config, the downloaded image must equal the uploaded one byte for
            ' byte.
            FormHarness.CallPrivate(f, "refresh_config")
            Assert.Equal(uploaded, DirectCast(FormHarness.GetField(f, "Config"), Byte()))

            FormHarness.Boxes.Clear()
            FormHarness.Press(f.Button_server_delete_file)
            Assert.Equal({"Удаление файла с сервера выполнено."}, FormHarness.Boxes)
            ' Once deleted, the file can no longer be fetched.
            Assert.False(OnServer("ftp_test.cfg"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NoNameAndADamagedFileAreRefused()
        Dim f = FormHarness.NewForm()
        Try
            ' With an empty name, each of the three buttons must refuse with the same prompt,
            ' giving exactly three boxes.
            f.TextBox_server_file_name.Text = ""
            FormHarness.Press(f.Button_server_upload_file)
            FormHarness.Press(f.Button_server_download_file)
            FormHarness.Press(f.Button_server_delete_file)
            Assert.Equal({"Введите имя файла!", "Введите имя файла!", "Введите имя файла!"}, FormHarness.Boxes)

            Using c As New Net.WebClient With {.Credentials = New Net.NetworkCredential("device", "YOUR_FTP_PASSWORD")}
                ' New Byte(8271) makes 8272 zero bytes, so the transfer succeeds but the settings
                ' check must reject the content, giving two boxes.
                c.UploadData("ftp://configs.example/config/damaged.cfg", New Byte(8271) {})
            End Using
            f.TextBox_server_file_name.Text = "damaged.cfg"
            FormHarness.Boxes.Clear()
            FormHarness.Press(f.Button_server_download_file)
            Assert.Equal({"Скачивание файла с сервера выполнено.", "НЕВЕРНЫЙ ФОРМАТ ФАЙЛА!!!"}, FormHarness.Boxes)
        Finally
            f.Close()
        End Try
    End Sub

    ' Over GPRS: the write puts the image on the panel through the server, the read brings it back.
    <Fact>
    Public Sub GprsWriteThenReadGoesThroughTheServer()
        Dim f = GprsTests.Connect()
        Try
            f.TextBox_Sirena_Len.Text = "51"
            FormHarness.Press(f.Button_download)
            ' The button stays disabled while the write runs, so waiting up to 10 seconds for it
            ' to re-enable waits for the whole exchange.
            Assert.True(FormHarness.WaitFor(Function() f.Button_download.Enabled, 10000))
            Assert.Equal({"Настройки записаны успешно"}, FormHarness.Boxes)
            Dim written = DirectCast(DirectCast(FormHarness.GetField(f, "Config"), Byte()).Clone(), Byte())

            ' set_default resets the settings, so 51 can only come back through the read.
            FormHarness.CallPrivate(f, "set_default")
            FormHarness.Boxes.Clear()
            FormHarness.Press(f.Button_upload)
            Assert.True(FormHarness.WaitFor(Function() f.Button_upload.Enabled, 10000))
            Assert.Equal({"Настройки считаны успешно"}, FormHarness.Boxes)
            Assert.Equal("51", f.TextBox_Sirena_Len.Text)
            FormHarness.CallPrivate(f, "refresh_config")
            Assert.Equal(written, DirectCast(FormHarness.GetField(f, "Config"), Byte()))
            ' After both transfers, neither file named after the panel's IMEI with "u" or "d"
            ' remains on the server.
            Assert.False(OnServer(GprsTests.PanelImei & "u"))
            Assert.False(OnServer(GprsTests.PanelImei & "d"))
        Finally
            GprsTests.Disconnect(f)
        End Try
    End Sub
End Class
