Option Strict Off

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the siren length a decimal number from 0 to 65535, with 60 as the fallback. Each text
    ''' handler below follows the same pattern with its own default and limit.
    ''' </summary>
    Private Sub TextBox_Sirena_Len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Sirena_Len.TextChanged
        ' i is the 1-based position used with Mid, and s_len is taken once from the text as it
        ' arrived; the loop never runs past it, because the first cut below ends the scan.
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            ' s is a copy. When Text is reassigned below, a nested pass cleans the new text while
            ' this pass goes on with s, and both passes reach the same final value.
            s = TextBox_Sirena_Len.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    ' Any character other than an ASCII digit ends the accepted text. That
                    ' includes a sign, a space or a decimal point, so values are never negative or
                    ' fractional.
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        ' The text is cut at the first non-digit, e.g. "123x5" becomes "123".
                        s = Mid(s, 1, i - 1)
                        ' A non-digit in the first place leaves nothing to keep, so the default is
                        ' used instead, e.g. "x12" becomes "60".
                        If i = 1 Then
                            s = "60"
                        End If
                        ' Setting Text here raises TextChanged again. The second pass finds only
                        ' digits and leaves the text as it is.
                        TextBox_Sirena_Len.Text = s
                        ' Exit For stops at the first bad character, so nothing after it is
                        ' checked or kept, e.g. "1x2y" keeps only "1".
                        Exit For
                    End If
                Next
                ' The limit is checked on the digits that were kept: "70000" exceeds 65535 and
                ' becomes "60", while "65535" stays. CDbl reads long digit strings that CInt would
                ' overflow on, so "99999999999" is reset like any other large value instead of
                ' raising an error.
                If s = "" Then
                    TextBox_Sirena_Len.Text = "60"
                ElseIf CDbl(s) > 65535 Then
                    TextBox_Sirena_Len.Text = "60"
                End If
            Else
                ' A cleared box is refilled with the default at once, so the field is never empty.
                ' A new value has to be typed over a selection rather than after deleting
                ' everything.
                If s = "" Then
                    TextBox_Sirena_Len.Text = "60"
                End If
            End If
        Catch ex As Exception
            ' Errors, such as a failed conversion, are shown in a message box and the event
            ' returns normally, so typing goes on with the text as it then stands.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same cleaning as the siren length, with the limit 65535, but the fallback depends on the
    ''' selected input, and the cleaned value is written to that input's filtr field.
    ''' </summary>
    Private Sub TextBox_filtr_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_len.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            s = TextBox_filtr_len.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        ' Only a bad first character brings in the default. A later one keeps the
                        ' digits before it, so "25x" becomes "25" on any input.
                        If i = 1 Then
                            ' Sensor 10, the 220 V input, defaults to 1000. All other inputs
                            ' default to 10.
                            If (sensor = 10) Then
                                s = "1000"
                            Else
                                s = "10"
                            End If
                        End If
                        ' The nested pass raised by this assignment also writes filtr. The outer
                        ' pass then writes it again from the final text, so the last write matches
                        ' what the box shows.
                        TextBox_filtr_len.Text = s
                        Exit For
                    End If
                Next
                ' All three fallbacks test sensor in the same way, so an empty box, a bad first
                ' character and a value above 65535 give one default per input: "70000" becomes
                ' "1000" on sensor 10 and "10" on every other input.
                If s = "" Then
                    If (sensor = 10) Then
                        TextBox_filtr_len.Text = "1000"
                    Else
                        TextBox_filtr_len.Text = "10"
                    End If

                ElseIf CDbl(s) > 65535 Then
                    If (sensor = 10) Then
                        TextBox_filtr_len.Text = "1000"
                    Else
                        TextBox_filtr_len.Text = "10"
                    End If
                End If
            Else
                If s = "" Then
                    If (sensor = 10) Then
                        TextBox_filtr_len.Text = "1000"
                    Else
                        TextBox_filtr_len.Text = "10"
                    End If
                End If
            End If

            ' The value is stored only after the text is cleaned, so the config gets a number from
            ' 0 to 65535. If conversion throws, the value stored earlier is kept.
            vxod_cfg(sensor - 1).filtr = CInt(TextBox_filtr_len.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cleaning as for filtr_len with the limit 65535, but the default is 6000 whatever input is
    ''' selected, and the result goes to filtr_low, kept apart from filtr.
    ''' </summary>
    Private Sub TextBox_filtr_AKB_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_AKB_len.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try

            s = TextBox_filtr_AKB_len.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            ' This filter uses 6000 as its default for empty, non-numeric or
                            ' out-of-range text.
                            s = "6000"
                        End If
                        TextBox_filtr_AKB_len.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_filtr_AKB_len.Text = "6000"
                ElseIf CDbl(s) > 65535 Then
                    TextBox_filtr_AKB_len.Text = "6000"
                End If
            Else
                If s = "" Then
                    TextBox_filtr_AKB_len.Text = "6000"
                End If
            End If

            ' Once the checks above have run, the box holds digits worth at most 65535, or the
            ' default, which CInt converts without overflow.
            vxod_cfg(sensor - 1).filtr_low = CInt(TextBox_filtr_AKB_len.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same cleaning with default 30, but the limit is 255, the range of one byte, so "256" becomes
    ''' "30" while "255" stays.
    ''' </summary>
    Private Sub TextBox_vxod_timeout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_timeout.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            s = TextBox_vxod_timeout.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            s = "30"
                        End If
                        TextBox_vxod_timeout.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_vxod_timeout.Text = "30"
                ElseIf CDbl(s) > 255 Then
                    TextBox_vxod_timeout.Text = "30"
                End If
            Else
                If s = "" Then
                    TextBox_vxod_timeout.Text = "30"
                End If
            End If

            ' The stored timeout is always from 0 to 255 when this line is reached.
            vxod_cfg(sensor - 1).timeout = CInt(TextBox_vxod_timeout.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The value goes to radio_cfg, so here sensor picks an entry of the radio sensor array rather
    ''' than one of the wired inputs.
    ''' </summary>
    Private Sub TextBox_radio_timeout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_radio_timeout.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            s = TextBox_radio_timeout.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            s = "30"
                        End If
                        TextBox_radio_timeout.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_radio_timeout.Text = "30"
                ElseIf CDbl(s) > 255 Then
                    TextBox_radio_timeout.Text = "30"
                End If
            Else
                If s = "" Then
                    TextBox_radio_timeout.Text = "30"
                End If
            End If

            ' The radio timeout follows the same rule as the input timeout: 0 to 255, default 30.
            radio_cfg(sensor - 1).timeout = CInt(TextBox_radio_timeout.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The checkbox handlers have no Try, so a sensor outside the array bounds raises the exception
    ''' out of the event.
    ''' </summary>
    Private Sub CheckBox_termo_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_termo_silent.CheckedChanged
        ' CheckedChanged also fires when code sets Checked to a new value, so filling the form for
        ' another sensor writes those values back into that sensor's entry.
        termo_cfg(sensor - 1).silent = CheckBox_termo_silent.Checked
    End Sub

    Private Sub CheckBox_termo_24h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_termo_24h.CheckedChanged
        termo_cfg(sensor - 1)._24h = CheckBox_termo_24h.Checked
    End Sub

    ''' <summary>
    ''' ComboBox_out_function sets this box to "0" when it hides it. If the text was something else,
    ''' that assignment runs this handler, so pulse_len becomes 0 for functions that take no length.
    ''' </summary>
    Private Sub TextBox_output_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_output_len.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            s = TextBox_output_len.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            s = "0"
                        End If
                        TextBox_output_len.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_output_len.Text = "0"
                ElseIf CDbl(s) > 65535 Then
                    TextBox_output_len.Text = "0"
                End If
            Else
                If s = "" Then
                    TextBox_output_len.Text = "0"
                End If
            End If

            ' Pulse length is from 0 to 65535. A value of 0 is both the default and the result of
            ' any text that starts with a non-digit.
            vyxod_cfg(sensor - 1).pulse_len = CInt(TextBox_output_len.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checkboxes gr1 to gr8 map to group indexes 0 to 7. Each handler sets one flag of the output
    ''' selected by sensor.
    ''' </summary>
    Private Sub CheckBox_output_gr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr1.CheckedChanged
        ' ComboBox_out_function unchecks gr1 to gr8 for functions 7, 8 and 10. Each box that was
        ' checked raises its handler, so all groups of that output are stored as False.
        vyxod_cfg(sensor - 1).group(0) = CheckBox_output_gr1.Checked
    End Sub

    Private Sub CheckBox_output_gr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr2.CheckedChanged
        vyxod_cfg(sensor - 1).group(1) = CheckBox_output_gr2.Checked
    End Sub

    Private Sub CheckBox_output_gr3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr3.CheckedChanged
        vyxod_cfg(sensor - 1).group(2) = CheckBox_output_gr3.Checked
    End Sub

    Private Sub CheckBox_output_gr4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr4.CheckedChanged
        vyxod_cfg(sensor - 1).group(3) = CheckBox_output_gr4.Checked
    End Sub

    Private Sub CheckBox_output_gr5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr5.CheckedChanged
        vyxod_cfg(sensor - 1).group(4) = CheckBox_output_gr5.Checked
    End Sub

    Private Sub CheckBox_output_gr6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr6.CheckedChanged
        vyxod_cfg(sensor - 1).group(5) = CheckBox_output_gr6.Checked
    End Sub

    Private Sub CheckBox_output_gr7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr7.CheckedChanged
        vyxod_cfg(sensor - 1).group(6) = CheckBox_output_gr7.Checked
    End Sub

    Private Sub CheckBox_output_gr8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr8.CheckedChanged
        vyxod_cfg(sensor - 1).group(7) = CheckBox_output_gr8.Checked
    End Sub

    ''' <summary>
    ''' Box grN writes group(N - 1) of the selected input.
    ''' </summary>
    Private Sub CheckBox_vxod_gr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr1.CheckedChanged, _
        CheckBox_vxod_gr2.CheckedChanged, CheckBox_vxod_gr3.CheckedChanged, CheckBox_vxod_gr4.CheckedChanged, CheckBox_vxod_gr5.CheckedChanged, _
        CheckBox_vxod_gr6.CheckedChanged, CheckBox_vxod_gr7.CheckedChanged, CheckBox_vxod_gr8.CheckedChanged
        ' sender is typed Object, so sender.Checked is bound at run time, which compiles only
        ' because Option Strict is Off. The element written is the one gr_index returns for the
        ' sender.
        vxod_cfg(sensor - 1).group(gr_index(sender)) = sender.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_24h.CheckedChanged
        vxod_cfg(sensor - 1)._24h = CheckBox_vxod_24h.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_silent.CheckedChanged
        vxod_cfg(sensor - 1).silent = CheckBox_vxod_silent.Checked
    End Sub

    Private Sub CheckBox_vxod_proxodnoi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_proxodnoi.CheckedChanged
        vxod_cfg(sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi.Checked
    End Sub

    ''' <summary>
    ''' When nothing is selected, SelectedIndex is -1, and that value is stored as it is.
    ''' </summary>
    Private Sub ComboBox_vxod_delay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_vxod_delay.SelectedIndexChanged
        ' The index (0 to 7, tens of seconds) is the delay refresh_config adds below the flag bits.
        vxod_cfg(sensor - 1).delay = ComboBox_vxod_delay.SelectedIndex
    End Sub

    ''' <summary>
    ''' The alarm, restore and low-battery texts keep the codes 32 to 126 and len_text characters,
    ''' as the ext0 input texts do.
    ''' </summary>
    Private Sub TextBox_vxod_ok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_ok.TextChanged
        Try
            ' Text is read back only after cut_text has trimmed the box in place, so the config
            ' gets the trimmed string rather than what was typed or pasted.
            cut_text(TextBox_vxod_ok, Nothing, len_text)
            vxod_cfg(sensor - 1).vxod_ok = TextBox_vxod_ok.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_vxod_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_no.TextChanged
        Try
            cut_text(TextBox_vxod_no, Nothing, len_text)
            ' Each of the three texts has its own field, so editing one leaves the others as they
            ' were.
            vxod_cfg(sensor - 1).vxod_no = TextBox_vxod_no.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_vxod_low_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_low.TextChanged
        Try
            cut_text(TextBox_vxod_low, Nothing, len_text)
            vxod_cfg(sensor - 1).vxod_low = TextBox_vxod_low.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_vxod_norma_event_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_norma_event.CheckedChanged
        vxod_cfg(sensor - 1).norma_event = CheckBox_vxod_norma_event.Checked
    End Sub

    Private Sub ComboBox_invert_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_invert.SelectedIndexChanged
        ' Only indexes 0 and 1 change the flag. Any other index, such as -1 when nothing is
        ' selected, leaves the stored value unchanged.
        If ComboBox_invert.SelectedIndex = 1 Then
            vxod_cfg(sensor - 1).invert = True
        End If

        If ComboBox_invert.SelectedIndex = 0 Then
            vxod_cfg(sensor - 1).invert = False
        End If
    End Sub

    Private Sub CheckBox_sms_owner_denied_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_owner_denied.CheckedChanged
        ' Owner settings are indexed by the same sensor number, so it must lie within the bounds
        ' of owner_cfg while an owner is shown.
        owner_cfg(sensor - 1).sms_denied = CheckBox_sms_owner_denied.Checked
    End Sub

    ''' <summary>
    ''' Like sms_denied, this flag is written to owner_cfg by the same sensor index, independently
    ''' of the other owner flags.
    ''' </summary>
    Private Sub CheckBox_dtmf_owner_denied_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_dtmf_owner_denied.CheckedChanged
        owner_cfg(sensor - 1).dtmf_denied = CheckBox_dtmf_owner_denied.Checked
    End Sub

    Private Sub TextBox_balance_level_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_balance_level.TextChanged
        Dim i As Integer
        Dim s As String
        Dim s_len As Integer

        Try
            ' This box follows the same cleaning pattern with default 0 and limit 65535. No config
            ' field is written in this handler.
            s = TextBox_balance_level.Text
            If s <> "" Then
                s_len = Len(s)
                For i = 1 To s_len
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            s = "0"
                        End If
                        TextBox_balance_level.Text = s
                        Exit For
                    End If
                Next
                ' An empty result or a value above 65535 is reset to "0" rather than clamped, so
                ' "70000" gives "0".
                If s = "" Then
                    TextBox_balance_level.Text = "0"
                ElseIf CDbl(s) > 65535 Then
                    TextBox_balance_level.Text = "0"
                End If
            Else
                If s = "" Then
                    TextBox_balance_level.Text = "0"
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_sms_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_radio.CheckedChanged
        ' The radio sensor's sms and ring flags are separate Booleans, so either, both or neither
        ' may be set.
        radio_cfg(sensor - 1).sms = CheckBox_sms_radio.Checked
    End Sub

    Private Sub CheckBox_ring_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_radio.CheckedChanged
        radio_cfg(sensor - 1).ring = CheckBox_ring_radio.Checked
    End Sub

    ''' <summary>
    ''' Box grN writes group(N - 1) of the selected radio sensor.
    ''' </summary>
    Private Sub CheckBox_radio_gr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_radio_gr1.CheckedChanged, _
        CheckBox_radio_gr2.CheckedChanged, CheckBox_radio_gr3.CheckedChanged, CheckBox_radio_gr4.CheckedChanged, CheckBox_radio_gr5.CheckedChanged, _
        CheckBox_radio_gr6.CheckedChanged, CheckBox_radio_gr7.CheckedChanged, CheckBox_radio_gr8.CheckedChanged
        ' Late-bound in the same way as the wired input groups, but the flag lands in the
        ' radio_cfg entry picked by sensor.
        radio_cfg(sensor - 1).group(gr_index(sender)) = sender.Checked
    End Sub

    Private Sub CheckBox_radio_24h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_radio_24h.CheckedChanged
        radio_cfg(sensor - 1)._24h = CheckBox_radio_24h.Checked
    End Sub

    Private Sub CheckBox_radio_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_radio_silent.CheckedChanged
        radio_cfg(sensor - 1).silent = CheckBox_radio_silent.Checked
    End Sub

    Private Sub CheckBox_radio_proxodnoi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_radio_proxodnoi.CheckedChanged
        radio_cfg(sensor - 1).proxodnoi = CheckBox_radio_proxodnoi.Checked
    End Sub

    Private Sub ComboBox_radio_delay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_radio_delay.SelectedIndexChanged
        ' Same index coding as the wired input delay.
        radio_cfg(sensor - 1).delay = ComboBox_radio_delay.SelectedIndex
    End Sub

    Private Sub CheckBox_sms_vxod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_vxod.CheckedChanged
        ' These set the wired input's sms and ring flags. The radio boxes above set the same-named
        ' fields in radio_cfg instead.
        vxod_cfg(sensor - 1).sms = CheckBox_sms_vxod.Checked
    End Sub

    Private Sub CheckBox_ring_vxod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_vxod.CheckedChanged
        vxod_cfg(sensor - 1).ring = CheckBox_ring_vxod.Checked
    End Sub

    Private Sub CheckBox_owner_sms_jumming_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_jumming.CheckedChanged
        ' Like the two denied flags above, this writes owner_cfg, not an input or output entry, so
        ' sensor has to index a valid owner while this box is in use.
        owner_cfg(sensor - 1).sms_jumming = CheckBox_owner_sms_jumming.Checked
    End Sub

End Class
