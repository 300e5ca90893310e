' Handles edits to the form's shared settings controls and keeps their contents valid. Numeric
' text boxes are filtered on every TextChanged: the text is cut at the first non-digit, and it is
' replaced by a default when the first character is bad or the value is too large or too long.
' Each correction writes Text back, so the handler re-enters and checks the corrected text before
' the outer call goes on. Check boxes and the ring-mode combo box copy their state into the
' per-sensor arrays owner_cfg, vyxod_cfg, vxod_cfg, radio_cfg and termo_cfg, always at index
' sensor - 1, so whatever sensor holds when an event fires decides which entry changes. Some
' handlers only validate text without storing it, or only change other controls' visibility or
' Enabled state.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form


#Region "--- ВХОД ---"

    'Событие изменения текста в TextBox_jumming_beep
    Private Sub TextBox_jumming_beep_TextChanged(sender As Object, e As EventArgs) Handles TextBox_jumming_beep.TextChanged
        ' Keeps the box holding only digits with a value no greater than 255. A blank
        ' entry or one that starts with a non-digit becomes "0". This handler writes nothing to a
        ' config array.
        Try

            ' Works on a copy of the text, so the scan below can shorten it without touching the
            ' box until a correction is ready.
            Dim data_str As String = TextBox_jumming_beep.Text

            If data_str <> "" Then
                ' Mid is 1-based, so t covers every character from first to last. The loop stops
                ' at the first character that is not an ASCII digit 0-9, and letters, spaces,
                ' signs and separators all count as non-digits.
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        ' Keeps only the digits before the bad character, and any later digits are
                        ' dropped too. For example, "12a5" becomes "12".
                        data_str = Mid(data_str, 1, t - 1)
                        ' When the very first character is bad, nothing is left to keep, so the
                        ' default is used: "a5" becomes "0".
                        If t = 1 Then
                            data_str = "0"
                        End If
                        ' Writing Text raises TextChanged again, so this handler re-enters with
                        ' the shortened text and checks it before this call continues. The reset
                        ' value "0" passes every check, so the re-entered call makes no further
                        ' change.
                        TextBox_jumming_beep.Text = data_str
                        Exit For
                    End If
                Next
                If data_str = "" Then
                    TextBox_jumming_beep.Text = "0"
                Else
                    ' A value over the limit is reset to "0", not clamped to the limit. CDbl also
                    ' takes a digit string too long for Integer, so that is reset too.
                    If CDbl(data_str) > 255 Then
                        TextBox_jumming_beep.Text = "0"
                    End If
                End If
            Else
                ' Reached only with an empty box, so the inner test holds and the box gets "0".
                If data_str = "" Then
                    TextBox_jumming_beep.Text = "0"
                End If
            End If


        Catch ex As Exception
            ' Any exception is shown in a message box and goes no further, so the box keeps
            ' whatever text it held at that moment.
            MsgBox(ex.Message)
        End Try
    End Sub

    'Событие изменения текста в TextBox_external_bbp
    Private Sub TextBox_external_bbp_TextChanged(sender As Object, e As EventArgs) Handles TextBox_external_bbp.TextChanged
        ' Same rules as TextBox_jumming_beep: digits only, at most 255, and blank or
        ' leading non-digit input becomes "0".
        Try

            Dim data_str As String = TextBox_external_bbp.Text

            If data_str <> "" Then
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        data_str = Mid(data_str, 1, t - 1)
                        If t = 1 Then
                            data_str = "0"
                        End If
                        ' Writing the truncated text back re-enters this handler, which then sees
                        ' only digits.
                        TextBox_external_bbp.Text = data_str
                        Exit For
                    End If
                Next
                If data_str = "" Then
                    TextBox_external_bbp.Text = "0"
                Else
                    ' Checked on the truncated text: "2557" passes the scan, but CDbl gives 2557,
                    ' which is over 255, so the box becomes "0". "255" stays as typed.
                    If CDbl(data_str) > 255 Then
                        TextBox_external_bbp.Text = "0"
                    End If
                End If
            Else
                If data_str = "" Then
                    TextBox_external_bbp.Text = "0"
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The check boxes below copy Checked straight into the entry for the current sensor, so sensor
    ''' 1 writes element 0. A sensor value below 1 or past the array's upper bound makes the
    ''' indexing throw, and these handlers have no Try around it.
    ''' </summary>
    Private Sub CheckBox_owner_arm_callback_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_arm_callback.CheckedChanged
        owner_cfg(sensor - 1).arm_callback = CheckBox_owner_arm_callback.Checked
    End Sub

    ''' <summary>
    ''' CheckedChanged is raised when Checked is set from code as well as by a click, so a
    ''' programmatic change is stored here too.
    ''' </summary>
    Private Sub CheckBox_invert_output_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_invert_output.CheckedChanged
        vyxod_cfg(sensor - 1).invert = CheckBox_invert_output.Checked
    End Sub

    ''' <summary>
    ''' kz and obriv are written independently, so either, both or neither can be true for one
    ''' input.
    ''' </summary>
    Private Sub CheckBox_vxod_KZ_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_KZ.CheckedChanged
        vxod_cfg(sensor - 1).kz = CheckBox_vxod_KZ.Checked
    End Sub

    Private Sub CheckBox_vxod_obriv_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_obriv.CheckedChanged
        vxod_cfg(sensor - 1).obriv = CheckBox_vxod_obriv.Checked
    End Sub

    ''' <summary>
    ''' Maps the selected index onto the flags answer, output and do_nothing of owner_cfg. Index 0
    ''' sets answer, 2 sets output and 3 sets do_nothing, while 1 clears all three, so mode 1 is the
    ''' case where none of them is true.
    ''' </summary>
    Private Sub ComboBox_owner_ring_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_owner_ring_mode.SelectedIndexChanged
        Try

            ' Both mode-specific check boxes are hidden first, so only the one for the new mode
            ' reappears: timeout for index 0 and arm_callback for index 1. Neither appears for 2
            ' or 3. With no selection (index -1), both stay hidden, and the flags and tooltip keep
            ' their old values.
            CheckBox_owner_timeout.Visible = False
            CheckBox_owner_arm_callback.Visible = False

            ' Each branch writes all three flags, so no flag from the previous mode stays set.
            If ComboBox_owner_ring_mode.SelectedIndex = 0 Then
                CheckBox_owner_timeout.Visible = True
                owner_cfg(sensor - 1).answer = True
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = False
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, _
                                    "Режим автоподнятия при входящем звонке пользователя.")
            End If

            ' The tooltip describes this mode as toggling the arm state of the user's groups on an
            ' incoming call. The flags mark it only by all three being false.
            If ComboBox_owner_ring_mode.SelectedIndex = 1 Then
                CheckBox_owner_arm_callback.Visible = True
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = False
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, _
                                    "Режим вкл/выкл охраны входящим звонком пользователя. При " & _
                                    "входящем звонке пользователя происходит отбой и изменение состояния охраны " & _
                                    "доступных пользователю групп на противоположенное. Постановка в охрану происходит " & _
                                    "без задержки.")
            End If

            ' Output mode sets only output to true, and no extra check box is shown.
            If ComboBox_owner_ring_mode.SelectedIndex = 2 Then
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = True
                owner_cfg(sensor - 1).do_nothing = False
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, _
                                    "Режим вкл/выкл выхода входящим звонком пользователя. При " & _
                                    "входящем звонке пользователя происходит отбой и изменение состояния выхода, " & _
                                    "настроенного в режиме управления звонком, на противоположенное состояние.")
            End If

            ' Hang-up-only mode sets only do_nothing to true.
            If ComboBox_owner_ring_mode.SelectedIndex = 3 Then
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = True
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, _
                                    "При входящем звонке пользователя происходит отбой без каких-либо действий.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The check box is visible only in mode 0, but its value stays in owner_cfg after another mode
    ''' is chosen.
    ''' </summary>
    Private Sub CheckBox_owner_timeout_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_timeout.CheckedChanged
        owner_cfg(sensor - 1).timeout = CheckBox_owner_timeout.Checked
    End Sub

    ''' <summary>
    ''' Hysteresis must be a positive number no greater than 255. A blank box, "0", a
    ''' leading non-digit or an over-limit value all become "2".
    ''' </summary>
    Private Sub TextBox_radio_hyst_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_hyst.TextChanged
        Try

            Dim data_str As String = TextBox_radio_hyst.Text

            If data_str <> "" Then
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        ' Same truncation as the beep boxes, but the default here is "2": "x"
                        ' becomes "2" and "13x" becomes "13".
                        data_str = Mid(data_str, 1, t - 1)
                        If t = 1 Then
                            data_str = "2"
                        End If
                        TextBox_radio_hyst.Text = data_str
                        Exit For
                    End If
                Next
                ' The single string "0" is rejected as well as a blank, and both become "2". "256"
                ' also becomes "2", while "40" stays.
                If data_str = "" Or data_str = "0" Then
                    TextBox_radio_hyst.Text = "2"
                Else
                    If CDbl(data_str) > 255 Then
                        TextBox_radio_hyst.Text = "2"
                    End If
                End If
            Else
                ' Reached only with an empty box, which gets the default "2".
                If data_str = "" Or data_str = "0" Then
                    TextBox_radio_hyst.Text = "2"
                End If
            End If

            ' Reads the box rather than data_str, so the stored value is whatever remains after
            ' the re-entered handler's corrections. For example, typing "7x" stores 7 and typing
            ' "x" stores 2.
            radio_cfg(sensor - 1).hyst = CInt(TextBox_radio_hyst.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rules and default as TextBox_radio_hyst, but the result goes to termo_cfg for the
    ''' current sensor.
    ''' </summary>
    Private Sub TextBox_termo_hyst_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_hyst.TextChanged
        Try

            Dim data_str As String = TextBox_termo_hyst.Text

            If data_str <> "" Then
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        data_str = Mid(data_str, 1, t - 1)
                        If t = 1 Then
                            data_str = "2"
                        End If
                        TextBox_termo_hyst.Text = data_str
                        Exit For
                    End If
                Next
                If data_str = "" Or data_str = "0" Then
                    TextBox_termo_hyst.Text = "2"
                Else
                    If CDbl(data_str) > 255 Then
                        TextBox_termo_hyst.Text = "2"
                    End If
                End If
            Else
                If data_str = "" Or data_str = "0" Then
                    TextBox_termo_hyst.Text = "2"
                End If
            End If

            ' The re-entered inner call and this outer call both store a value, and both read the
            ' final box text, so the stored hyst matches what the box shows. For example, typing
            ' "300" stores 2.
            termo_cfg(sensor - 1).hyst = CInt(TextBox_termo_hyst.Text)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only switches whether the wire and wireless arm-control check boxes can be used. Their
    ''' Checked values are left as they were, and nothing is written to a config array.
    ''' </summary>
    Private Sub CheckBox_block_arm_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_block_arm.CheckedChanged
        If CheckBox_block_arm.Checked = True Then
            CheckBox_arm_wire_control.Enabled = False
            CheckBox_arm_wireless_control.Enabled = False
        Else
            CheckBox_arm_wire_control.Enabled = True
            CheckBox_arm_wireless_control.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_owner_sms_fraud_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_sms_fraud.CheckedChanged
        owner_cfg(sensor - 1).sms_fraud = CheckBox_owner_sms_fraud.Checked
    End Sub

    ''' <summary>
    ''' Accepts at most four digits and limits length, not value, so leading zeros count and "0123"
    ''' stays. A leading non-digit or a fifth digit turns the box into "0000". A blank box is left
    ''' blank, unlike the numeric boxes above, and the code is not stored in any config array here.
    ''' </summary>
    Private Sub TextBox_force_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_force_code.TextChanged
        Try

            Dim data_str As String = TextBox_force_code.Text

            If data_str <> "" Then
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        data_str = Mid(data_str, 1, t - 1)
                        If t = 1 Then
                            ' The default "0000" is itself four digits, so the re-entered handler
                            ' accepts it and changes nothing more.
                            data_str = "0000"
                        End If
                        TextBox_force_code.Text = data_str
                        Exit For
                    End If
                Next
                If data_str = "" Then
                Else
                    ' Longer input is replaced, not cut back to four digits: typing "12345" gives
                    ' "0000".
                    If Len(data_str) > 4 Then
                        TextBox_force_code.Text = "0000"
                    End If
                End If
            Else

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The eight arm_group check boxes map gr1..gr8 onto elements 0..7 of the current sensor's
    ''' radio_cfg.arm_group. The disarm_group and home_group boxes below use the same mapping.
    ''' </summary>
    Private Sub CheckBox_brelok_arm_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr1.CheckedChanged
        radio_cfg(sensor - 1).arm_group(0) = CheckBox_brelok_arm_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr2.CheckedChanged
        radio_cfg(sensor - 1).arm_group(1) = CheckBox_brelok_arm_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr3.CheckedChanged
        radio_cfg(sensor - 1).arm_group(2) = CheckBox_brelok_arm_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr4.CheckedChanged
        radio_cfg(sensor - 1).arm_group(3) = CheckBox_brelok_arm_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr5.CheckedChanged
        radio_cfg(sensor - 1).arm_group(4) = CheckBox_brelok_arm_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr6.CheckedChanged
        radio_cfg(sensor - 1).arm_group(5) = CheckBox_brelok_arm_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr7.CheckedChanged
        radio_cfg(sensor - 1).arm_group(6) = CheckBox_brelok_arm_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr8.CheckedChanged
        radio_cfg(sensor - 1).arm_group(7) = CheckBox_brelok_arm_gr8.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr1.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(0) = CheckBox_brelok_disarm_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr2.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(1) = CheckBox_brelok_disarm_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr3.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(2) = CheckBox_brelok_disarm_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr4.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(3) = CheckBox_brelok_disarm_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr5.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(4) = CheckBox_brelok_disarm_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr6.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(5) = CheckBox_brelok_disarm_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr7.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(6) = CheckBox_brelok_disarm_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr8.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(7) = CheckBox_brelok_disarm_gr8.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr1.CheckedChanged
        radio_cfg(sensor - 1).home_group(0) = CheckBox_brelok_home_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr2.CheckedChanged
        radio_cfg(sensor - 1).home_group(1) = CheckBox_brelok_home_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr3.CheckedChanged
        radio_cfg(sensor - 1).home_group(2) = CheckBox_brelok_home_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr4.CheckedChanged
        radio_cfg(sensor - 1).home_group(3) = CheckBox_brelok_home_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr5.CheckedChanged
        radio_cfg(sensor - 1).home_group(4) = CheckBox_brelok_home_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr6.CheckedChanged
        radio_cfg(sensor - 1).home_group(5) = CheckBox_brelok_home_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr7.CheckedChanged
        radio_cfg(sensor - 1).home_group(6) = CheckBox_brelok_home_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr8.CheckedChanged
        radio_cfg(sensor - 1).home_group(7) = CheckBox_brelok_home_gr8.Checked
    End Sub

    ''' <summary>
    ''' Same four-digit rules as TextBox_force_code, with "4321" as the default for a leading
    ''' non-digit or more than four digits. A blank box stays blank, and nothing is stored in a
    ''' config array.
    ''' </summary>
    Private Sub TextBox_midalio_kb_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_midalio_kb_code.TextChanged
        Try

            Dim data_str As String = TextBox_midalio_kb_code.Text

            If data_str <> "" Then
                For t As Integer = 1 To Len(data_str)
                    If Mid(data_str, t, 1) <> "0" And _
                    Mid(data_str, t, 1) <> "1" And _
                    Mid(data_str, t, 1) <> "2" And _
                    Mid(data_str, t, 1) <> "3" And _
                    Mid(data_str, t, 1) <> "4" And _
                    Mid(data_str, t, 1) <> "5" And _
                    Mid(data_str, t, 1) <> "6" And _
                    Mid(data_str, t, 1) <> "7" And _
                    Mid(data_str, t, 1) <> "8" And _
                    Mid(data_str, t, 1) <> "9" Then
                        data_str = Mid(data_str, 1, t - 1)
                        If t = 1 Then
                            data_str = "4321"
                        End If
                        TextBox_midalio_kb_code.Text = data_str
                        Exit For
                    End If
                Next
                If data_str = "" Then
                Else
                    ' "98765" has five digits, so the box is reset to "4321" rather than trimmed.
                    If Len(data_str) > 4 Then
                        TextBox_midalio_kb_code.Text = "4321"
                    End If
                End If
            Else

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


#End Region
End Class
