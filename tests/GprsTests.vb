' The relay: the stand-in of stubs/ on 127.0.0.1 port 31200, playing the panel 862000000000001.
Public Class GprsTests
    Public Const PanelImei As String = "862000000000001"

    ''' <summary>
    ''' Connect fills the server, identifier and code boxes and presses the single connect button.
    ''' It then waits up to five seconds for the power label to hold a colon and more than five
    ''' characters, taken as the first status having been shown. On failure the message carries the
    ''' label's current text.
    ''' </summary>
    Public Shared Function Connect() As dortara.Form_main
        Dim f = FormHarness.NewForm()
        f.TextBox_tcp_server.Text = "127.0.0.1"
        f.TextBox_imei.Text = PanelImei
        f.TextBox_code_.Text = "1234"
        FormHarness.Press(f.Button_server)
        Assert.True(FormHarness.WaitFor(Function() f.Label_220_state.Text.Contains(":") AndAlso f.Label_220_state.Text.Length > 5, 5000), f.Label_220_state.Text)
        Return f
    End Function

    ''' <summary>
    ''' The same button both connects and disconnects, so it is pressed only while the private
    ''' connected field is true. Pressing it on a closed form would start a new connection instead
    ''' of ending one.
    ''' </summary>
    Public Shared Sub Disconnect(ByVal f As dortara.Form_main)
        If CBool(FormHarness.GetField(f, "connected")) Then FormHarness.Press(f.Button_server)
        f.Close()
    End Sub

    <Fact>
    Public Sub ConnectFillsTheDisplayAndDisconnectEndsIt()
        Dim f = Connect()
        Try
            Assert.StartsWith("1 соединений", f.Label_connection.Text)
            Assert.Equal("220В: есть", f.Label_220_state.Text)
            Assert.StartsWith("Охрана: ", f.Label_ohrana_state.Text)
            Assert.StartsWith("Выход-1 ext-0: ", f.Label_input_1_state.Text)
            Assert.StartsWith("Розетка-1: ", CStr(f.DataGridView_sockets.Item(0, 0).Value))
            Assert.StartsWith("Выход-1: ", CStr(f.DataGridView_ext_board.Item(1, 0).Value))
            Assert.Matches("^Термо-1: [+-]\d+ C$", f.Label_termo_1_state.Text)
            Assert.Matches("^ADC1: [\d.]+ В$", f.Label_adc1.Text)

            FormHarness.Press(f.Button_server)
            Assert.True(FormHarness.WaitFor(Function() f.Label_connection.Text.StartsWith("0 соединений"), 3000))
            ' Pumping another second after the count drops shows that it stays at zero and that no
            ' box comes from events of the closed link.
            FormHarness.Pump(1000)
            Assert.StartsWith("0 соединений", f.Label_connection.Text)
            Assert.Empty(FormHarness.Boxes)

            ' a server that can't be reached leaves the form disconnected
            f.TextBox_tcp_server.Text = "127.0.0.2"
            FormHarness.Press(f.Button_server)
            ' Exactly one box must follow the failed attempt. The caption, the connected field and
            ' the enabled identifier box then show the form back in its disconnected state.
            Assert.Single(FormHarness.Boxes)
            Assert.False(CBool(FormHarness.GetField(f, "connected")))
            Assert.Equal("Соединиться", f.Button_server.Text)
            Assert.True(f.TextBox_imei.Enabled)
        Finally
            Disconnect(f)
        End Try
    End Sub

    ''' <summary>
    ''' ClickAndFollow expects the shown text to flip between the two state words: a text holding
    ''' ВКЛ must become the same text with выкл, and the other way round. The flip must happen
    ''' within three seconds, and on failure the message shows the before and after texts.
    ''' </summary>
    Private Sub ClickAndFollow(ByVal click As Action, ByVal shown As Func(Of String))
        Dim before = shown()
        Dim other = If(before.Contains("ВКЛ"), before.Replace("ВКЛ", "выкл"), before.Replace("выкл", "ВКЛ"))
        click()
        Assert.True(FormHarness.WaitFor(Function() shown() = other, 3000), before & " -> " & shown())
    End Sub

    <Fact>
    Public Sub ClicksSwitchThePanelAndTheDisplayFollows()
        Dim f = Connect()
        Try
            ClickAndFollow(Sub() FormHarness.ClickOn(f.Label_input_2_state), Function() f.Label_input_2_state.Text)
            ClickAndFollow(Sub() FormHarness.ClickCell(f.DataGridView_sockets, 1, 2), Function() CStr(f.DataGridView_sockets.Item(1, 2).Value))
            ClickAndFollow(Sub() FormHarness.ClickCell(f.DataGridView_ext_board, 3, 0), Function() CStr(f.DataGridView_ext_board.Item(3, 0).Value))
            ClickAndFollow(Sub() FormHarness.ClickOn(f.Label_ohrana_state), Function() f.Label_ohrana_state.Text)

            ' a wrong code switches nothing
            Dim before = f.Label_ohrana_state.Text
            ' Only the code box changes. After a second and a half of pumping the guard label must
            ' be unchanged and no box shown, so a refused command is silent.
            f.TextBox_code_.Text = "9999"
            FormHarness.ClickOn(f.Label_ohrana_state)
            FormHarness.Pump(1500)
            Assert.Equal(before, f.Label_ohrana_state.Text)
            Assert.Empty(FormHarness.Boxes)
        Finally
            Disconnect(f)
        End Try
    End Sub

    <Fact>
    Public Sub TheProgramReconnectsWhenTheRelayDrops()
        Dim f = Connect()
        Try
            ' The connection object is kept so that a reconnect can be detected by reference:
            ' after the drop message the field must hold a different object.
            Dim first = FormHarness.GetField(f, "connClient")
            FormHarness.TellStandIn("#drop")
            Assert.True(FormHarness.WaitFor(Function() FormHarness.GetField(f, "connClient") IsNot first, 5000))
            Assert.True(FormHarness.WaitFor(Function() f.Label_connection.Text.StartsWith("1 соединений"), 3000))
            ' the new connection serves the clicks
            ClickAndFollow(Sub() FormHarness.ClickOn(f.Label_ohrana_state), Function() f.Label_ohrana_state.Text)

            ' a read or write over a lost link is reported, and its button can be pressed again
            For Each b In {f.Button_upload, f.Button_download}
                ' For each button the live socket is closed directly, so the press meets a dead
                ' link. The press must give exactly one box and leave the button enabled, and the
                ' form must replace the connection object within five seconds.
                Dim c = FormHarness.GetField(f, "connClient")
                CType(c, dortara.ConnectedClient).CloseSocket()
                FormHarness.Boxes.Clear()
                FormHarness.Press(b)
                Assert.Single(FormHarness.Boxes)
                Assert.True(b.Enabled)
                Assert.True(FormHarness.WaitFor(Function() FormHarness.GetField(f, "connClient") IsNot c, 5000))
            Next
        Finally
            Disconnect(f)
        End Try
    End Sub

    ' A packet of another panel on this socket is reported as a socket error, and still shown.
    <Fact>
    Public Sub APacketOfAnotherImeiIsStillShown()
        Dim f = Connect()
        Try
            ' The packet carries another identifier and empty fields. The power label switching to
            ' its нет state shows the packet was still applied, and no box may appear.
            FormHarness.TellStandIn("#send {999,1,00,,,,,,,,,,,,,,,,,,,}")
            Assert.True(FormHarness.WaitFor(Function() f.Label_220_state.Text = "220В: нет", 3000))
            Assert.Empty(FormHarness.Boxes)
        Finally
            Disconnect(f)
        End Try
    End Sub
End Class
