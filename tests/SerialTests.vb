' The cable: /dev/ttyUSB9, with the stand-in panel of stubs/ at its other end.
Public Class SerialTests
    ''' <summary>
    ''' OpenPort presses the open button and waits up to five seconds for SW: in the version label,
    ''' which appears once the panel's identification has been shown.
    ''' </summary>
    Private Function OpenPort() As dortara.Form_main
        Dim f = FormHarness.NewForm()
        f.ComboBox_port.Text = "/dev/ttyUSB9"
        FormHarness.Press(f.Button_open_port)
        Assert.True(FormHarness.WaitFor(Function() f.Label_version.Text.Contains("SW:"), 5000), f.Label_version.Text)
        Return f
    End Function

    Private Sub ClosePort(ByVal f As dortara.Form_main)
        CType(FormHarness.GetField(f, "port"), dortara.COM_port).Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' ReadPanel presses read and waits up to ten seconds for the read button to be enabled again.
    ''' It then returns the bytes of the file named in File_Name_load, the copy of the image the
    ''' form keeps.
    ''' </summary>
    Private Function ReadPanel(ByVal f As dortara.Form_main) As Byte()
        FormHarness.Press(f.Button_upload)
        Assert.True(FormHarness.WaitFor(Function() f.Button_upload.Enabled, 10000))
        Return IO.File.ReadAllBytes(CStr(FormHarness.GetField(f, "File_Name_load")))
    End Function

    <Fact>
    Public Sub OpenPortIdentifiesThePanel()
        ' The stored registry values ask for device type 2. After identification the combo must
        ' show index 0, so the identified hardware decides the type rather than the stored value.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_MIDALIO", "creation", True)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_MIDALIO", "device_type", 2)
        Dim f = OpenPort()
        Try
            Assert.Equal("HW: MIDALIO-PRO, IMEI: 862000000000001, SW: 1.3.8", f.Label_version.Text)
            Assert.Equal("862000000000001", f.TextBox_imei.Text)
            Assert.Equal(0, f.ComboBox_device_type.SelectedIndex)
            ' The extra pump shows that no box follows the identification.
            FormHarness.Pump(1500)
            Assert.Empty(FormHarness.Boxes)
        Finally
            ClosePort(f)
        End Try
    End Sub

    <Fact>
    Public Sub ReadShowsThePanelImageAndKeepsACopy()
        Dim f = OpenPort()
        Try
            Dim copy = ReadPanel(f)
            Assert.Equal({"Настройки считаны успешно"}, FormHarness.Boxes)
            ' 8193 bytes are the 8192-byte image plus its check byte.
            Assert.Equal(8193, copy.Length)
            ' refresh_config rebuilds Config from the controls, so equality with the file shows
            ' the read image went into the controls and came back unchanged.
            FormHarness.CallPrivate(f, "refresh_config")
            Assert.Equal(copy, DirectCast(FormHarness.GetField(f, "Config"), Byte()))
        Finally
            ClosePort(f)
        End Try
    End Sub

    <Fact>
    Public Sub WriteGivesThePanelTheImageAndAReportedDamageFails()
        Dim f = OpenPort()
        Try
            ' A changed siren length makes the written image differ from what the panel held. The
            ' later read-back that equals it therefore shows the write landed.
            f.TextBox_Sirena_Len.Text = "77"
            FormHarness.Press(f.Button_download)
            Assert.True(FormHarness.WaitFor(Function() f.Button_download.Enabled, 10000))
            Assert.Equal({"Настройки записаны успешно"}, FormHarness.Boxes)
            ' Clone keeps a copy independent of the Config array, which the following read may
            ' overwrite.
            Dim written = DirectCast(DirectCast(FormHarness.GetField(f, "Config"), Byte()).Clone(), Byte())
            FormHarness.Boxes.Clear()
            Assert.Equal(written, ReadPanel(f))

            ' #damage is sent to the panel end before the second write, and the only box must then
            ' be the checksum error.
            FormHarness.TellStandIn("#damage")
            FormHarness.Boxes.Clear()
            FormHarness.Press(f.Button_download)
            Assert.True(FormHarness.WaitFor(Function() f.Button_download.Enabled, 10000))
            Assert.Equal({"ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!"}, FormHarness.Boxes)
        Finally
            ClosePort(f)
        End Try
    End Sub

    <Fact>
    Public Sub MonitorLogsTheStreamAndShowsTheState()
        Dim f = OpenPort()
        Try
            ' Clearing the power label lets the wait see the first status shown after monitoring
            ' starts.
            f.Label_220_state.Text = ""
            FormHarness.Press(f.Button_start)
            Assert.True(FormHarness.WaitFor(Function() f.Label_220_state.Text <> "", 8000))
            Assert.Contains("{", f.RichTextBox1.Text)
            Dim shown = f.RichTextBox1.Text.Substring(0, 20)
            ' a one-byte chunk that fills the window is cut like any other
            f.RichTextBox1.Text = New String("x"c, 4001)
            FormHarness.CallPrivate(f, "ReadData", New Byte() {65}, 1)
            Assert.Equal(f.RichTextBox1.Text.Length, f.RichTextBox1.SelectionStart)
            FormHarness.Press(f.Button_stop)
            ' After stop, the log file named in File_Name_log must contain the first 20 characters
            ' the window showed.
            Dim log = IO.File.ReadAllText(CStr(FormHarness.GetField(f, "File_Name_log")))
            Assert.Contains(shown, log)
            Assert.Empty(FormHarness.Boxes)
        Finally
            ClosePort(f)
        End Try
    End Sub

    ' the port opens again after a close, and a close while data arrives ends its read thread quietly
    <Fact>
    Public Sub ThePortReopensAndClosesWhileDataArrives()
        Dim end1 = IO.Path.Combine(IO.Path.GetTempPath(), "dortara_flood")
        ' socat joins two pseudo-terminals under links in the temp folder. The port opens one end
        ' and a writer thread floods the other.
        Dim socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & end1 & " pty,raw,echo=0,link=" & end1 & "_other") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim other As IO.FileStream = Nothing
        Try
            Assert.True(FormHarness.WaitFor(Function() IO.File.Exists(end1 & "_other"), 3000))
            Dim got As Integer
            Dim p As New dortara.COM_port(end1)
            ' Interlocked.Add is used because DataReceived runs on the port's reading side while
            ' this thread drives the loop.
            AddHandler p.DataReceived, Sub(data, len) Threading.Interlocked.Add(got, len)
            ' A one-byte buffer passes each write on to the terminal at once.
            other = New IO.FileStream(end1 & "_other", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
            ' The writer repeats 64-byte zero blocks until a write throws, and the empty Catch
            ' ends it quietly. As a background thread it does not keep the process alive.
            Dim writer As New Threading.Thread(Sub()
                                                   Try
                                                       Do
                                                           other.Write(New Byte(63) {}, 0, 64)
                                                       Loop
                                                   Catch ex As Exception
                                                   End Try
                                               End Sub) With {.IsBackground = True}
            writer.Start()
            ' 300 rounds of open, 2 ms and close make closes fall while data is arriving. The test
            ' passes when no exception escapes and some bytes were counted.
            For i = 1 To 300
                p.Open()
                Threading.Thread.Sleep(2)
                p.Close()
            Next
            Assert.True(got > 0)
        Finally
            socat.Kill()
            If other IsNot Nothing Then other.Dispose()
        End Try
    End Sub

    ' a cable with nothing at its other end: the handshake gets no answer
    <Fact>
    Public Sub APortWithNoPanelLosesTheLinkOnce()
        Dim end1 = IO.Path.Combine(IO.Path.GetTempPath(), "dortara_nopanel")
        ' Nothing writes to the other end, so the form's handshake is never answered.
        Dim socat = Process.Start("socat", "pty,raw,echo=0,link=" & end1 & " pty,raw,echo=0,link=" & end1 & "_other")
        Dim f = FormHarness.NewForm()
        Try
            Assert.True(FormHarness.WaitFor(Function() IO.File.Exists(end1), 3000))
            f.ComboBox_port.Text = end1
            FormHarness.Press(f.Button_open_port)
            ' After 2.5 seconds exactly one link-lost box must have appeared, and the port box
            ' must carry the form's NEGATIV_COLOR.
            FormHarness.Pump(2500)
            Assert.Equal({"Связь потеряна!"}, FormHarness.Boxes)
            Assert.Equal(FormHarness.GetField(f, "NEGATIV_COLOR"), f.ComboBox_port.BackColor)
        Finally
            CType(FormHarness.GetField(f, "port"), dortara.COM_port).Close()
            f.Close()
            socat.Kill()
        End Try
    End Sub
End Class
