' Keeps the per-item configuration arrays in step with the settings form. Many handlers copy a
' control's value into entry sensor - 1 of IButton_cfg, vyxod_cfg or owner_cfg, so sensor must
' hold a valid 1-based selection before those controls fire. Text boxes are filtered as the user
' types: the text is cut at the first disallowed character and its length is capped. Because
' assigning Text raises TextChanged again, each filter runs a second time on its own result. The
' output-function list also decides which labels, group boxes and fields are visible and how the
' group boxes are labelled in tooltips, and the text and list handlers show any exception's
' message in a message box.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region " Write settings - locking ibutton "
    ''' <summary>
    ''' Keeps the box to uppercase hexadecimal digits 0-9 and A-F, caps its length, and stores the
    ''' result as the code of iButton entry sensor - 1. Lowercase letters count as invalid: "1A2f3"
    ''' is cut to "1A2" at the fourth character.
    ''' </summary>
    Private Sub TextBox_IButton_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_IButton_code.TextChanged
        Try
            Dim z As Integer
            Dim y As String
            y = TextBox_IButton_code.Text
            If y <> "" Then
                ' The loop walks y, the copy taken before any change. Each cut assigns Text, which
                ' re-enters this handler on the shorter string, so the shortened text is checked
                ' again from the start.
                For z = 1 To Len(y)
                    If (Mid(y, z, 1) <> "0") And (Mid(y, z, 1) <> "1") And (Mid(y, z, 1) <> "2") And (Mid(y, z, 1) <> "3") And (Mid(y, z, 1) <> "4") And (Mid(y, z, 1) <> "5") And (Mid(y, z, 1) <> "6") And (Mid(y, z, 1) <> "7") And (Mid(y, z, 1) <> "8") And (Mid(y, z, 1) <> "9") And (Mid(y, z, 1) <> "A") And (Mid(y, z, 1) <> "B") And (Mid(y, z, 1) <> "C") And (Mid(y, z, 1) <> "D") And (Mid(y, z, 1) <> "E") And (Mid(y, z, 1) <> "F") Then
                        ' Cuts the live box text, not y, so a later iteration with a larger z
                        ' leaves already shortened text as it is.
                        TextBox_IButton_code.Text = Mid(TextBox_IButton_code.Text, 1, z - 1)
                    End If
                Next
                ' The limit is two characters per unit of max_len_IButton_code: if it were 8,
                ' anything over 16 characters would be trimmed to the first 16.
                If Len(TextBox_IButton_code.Text) > max_len_IButton_code * 2 Then
                    TextBox_IButton_code.Text = Mid(TextBox_IButton_code.Text, 1, max_len_IButton_code * 2)
                End If
            End If
            ' This also runs for empty text, so clearing the box clears the stored code; sensor
            ' counts from 1, hence the - 1.
            IButton_cfg(sensor - 1).code = TextBox_IButton_code.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the eight iButton group boxes sets one flag of the selected entry: box grN writes
    ''' group(N - 1), so gr1 maps to group(0) and gr8 to group(7).
    ''' </summary>
    Private Sub CheckBox_IButton_gr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr1.CheckedChanged
        IButton_cfg(sensor - 1).group(0) = CheckBox_IButton_gr1.Checked
    End Sub
    Private Sub CheckBox_IButton_gr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr2.CheckedChanged
        IButton_cfg(sensor - 1).group(1) = CheckBox_IButton_gr2.Checked
    End Sub
    Private Sub CheckBox_IButton_gr3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr3.CheckedChanged
        IButton_cfg(sensor - 1).group(2) = CheckBox_IButton_gr3.Checked
    End Sub
    Private Sub CheckBox_IButton_gr4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr4.CheckedChanged
        IButton_cfg(sensor - 1).group(3) = CheckBox_IButton_gr4.Checked
    End Sub
    Private Sub CheckBox_IButton_gr5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr5.CheckedChanged
        IButton_cfg(sensor - 1).group(4) = CheckBox_IButton_gr5.Checked
    End Sub
    Private Sub CheckBox_IButton_gr6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr6.CheckedChanged
        IButton_cfg(sensor - 1).group(5) = CheckBox_IButton_gr6.Checked
    End Sub
    Private Sub CheckBox_IButton_gr7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr7.CheckedChanged
        IButton_cfg(sensor - 1).group(6) = CheckBox_IButton_gr7.Checked
    End Sub
    Private Sub CheckBox_IButton_gr8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_IButton_gr8.CheckedChanged
        IButton_cfg(sensor - 1).group(7) = CheckBox_IButton_gr8.Checked
    End Sub

    ''' <summary>
    ''' Marks the link as visited and passes its target to Process.Start, which opens it through the
    ''' operating system shell's default handler.
    ''' </summary>
    Private Sub LinkLabel_server_midalio_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_server_midalio.LinkClicked
        ' LinkData is set at click time, before Process.Start reads it back from the event's link.
        LinkLabel_server_midalio.Links.Item(0).LinkData = "http://vendor.example"
        LinkLabel_server_midalio.Links.Item(0).Visited = True
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
    End Sub

#End Region

#Region " Write settings - output "
    ''' <summary>
    ''' Accepts up to four decimal digits. A first character that is not a digit, or a string longer
    ''' than four digits, resets the box to "1234": "12a" becomes "12", "a5" becomes "1234" and
    ''' "12345" becomes "1234". Empty text is left empty.
    ''' </summary>
    Private Sub TextBox_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_code.TextChanged
        Try
            Dim z As Integer
            Dim x As String
            x = TextBox_code.Text
            If x <> "" Then
                For z = 1 To Len(x)
                    If (Mid(x, z, 1) <> "0") And (Mid(x, z, 1) <> "1") And (Mid(x, z, 1) <> "2") And (Mid(x, z, 1) <> "3") And (Mid(x, z, 1) <> "4") And (Mid(x, z, 1) <> "5") And (Mid(x, z, 1) <> "6") And (Mid(x, z, 1) <> "7") And (Mid(x, z, 1) <> "8") And (Mid(x, z, 1) <> "9") Then
                        ' Only the digits before the first bad character survive, and Exit For
                        ' stops the scan because the text has already been replaced.
                        x = Mid(x, 1, z - 1)
                        If z = 1 Then
                            x = "1234"
                        End If
                        TextBox_code.Text = x
                        Exit For
                    End If
                Next
                If x = "" Then
                Else
                    ' This also catches a cut result: "123456x" is first cut to "123456" and then
                    ' replaced by "1234".
                    If Len(x) > 4 Then
                        TextBox_code.Text = "1234"
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Allows only characters whose Asc code lies between 32 and 126, since the three ranges join
    ''' into one span. The text is cut at the first other character, so a tab inside "inter"
    ''' followed by "net" leaves "inter", and the result is then capped at APN_len characters.
    ''' </summary>
    Private Sub TextBox_APN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_APN.TextChanged
        Try
            Dim z As Integer
            Dim y As String
            Dim temp As Integer
            y = TextBox_APN.Text
            If y <> "" Then
                For z = 1 To Len(y)
                    If Len(y) <> 0 Then
                        temp = Asc(Mid(y, z, 1))
                        If ((temp >= 32) And (temp <= 64)) Or ((temp >= 65) And (temp <= 96)) Or ((temp >= 97) And (temp <= 126)) Then
                        Else
                            ' As with the iButton code, the live box text is cut, so the
                            ' reassignment re-enters this handler on the shorter string.
                            TextBox_APN.Text = Mid(TextBox_APN.Text, 1, z - 1)
                        End If
                    Else

                    End If
                Next
                ' With an APN_len of 10, for example, the 12-character "abcdefghijkl" keeps
                ' "abcdefghij".
                If Len(TextBox_APN.Text) > APN_len Then
                    TextBox_APN.Text = Mid(TextBox_APN.Text, 1, APN_len)
                Else

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_output_state_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_state.CheckedChanged
        ' Copies the on/off state into output entry sensor - 1.
        vyxod_cfg(sensor - 1).state = CheckBox_output_state.Checked
    End Sub
    ''' <summary>
    ''' Keeps a period made of decimal digits between 0 and 65535, and anything else ends as "0".
    ''' "12x" becomes "12", "x5" becomes "0", "70000" becomes "0", and a cleared box is refilled
    ''' with "0".
    ''' </summary>
    Private Sub TextBox_gprs_period_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_gprs_period.TextChanged
        Dim z As Integer
        Dim x As String
        Try
            'переменная x записывает в себя все число, т.к. длина строки может позже не определиться если число начнет очень уменьшаться
            x = TextBox_gprs_period.Text
            If x <> "" Then
                'если текст пустой - выполняет только else в самом последнем услоии if
                For z = 1 To Len(x)
                    If (Mid(x, z, 1) <> "0") And (Mid(x, z, 1) <> "1") And (Mid(x, z, 1) <> "2") And (Mid(x, z, 1) <> "3") And (Mid(x, z, 1) <> "4") And (Mid(x, z, 1) <> "5") And (Mid(x, z, 1) <> "6") And (Mid(x, z, 1) <> "7") And (Mid(x, z, 1) <> "8") And (Mid(x, z, 1) <> "9") Then
                        'если среди 10 символов, попавших в поле, присутствует не цифра, то по цифре, которая не равна 0..9 произойдет выход из for z
                        x = Mid(x, 1, z - 1)
                        If z = 1 Then
                            x = "0"
                        End If
                        ' Writing Text re-enters this handler. The shortened string then passes
                        ' the digit scan, and only the 65535 check still applies.
                        TextBox_gprs_period.Text = x
                        Exit For    'если ввели не 0..9
                    End If
                Next
                If x = "" Then
                    TextBox_gprs_period.Text = "0"
                Else
                    ' CDbl also takes digit strings above 2147483647, so those are reset too.
                    If CDbl(x) > 65535 Then
                        ' An over-range entry is discarded entirely rather than clamped: "65536"
                        ' becomes "0", not "65535".
                        TextBox_gprs_period.Text = "0"
                    Else
                    End If
                End If
            Else
                ' An empty box is never left blank. It is refilled with "0", which re-enters the
                ' handler and passes every check.
                If x = "" Then
                    TextBox_gprs_period.Text = "0"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub CheckBox_owner_ring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_ring.CheckedChanged
        ' The four owner check boxes each set one flag of owner entry sensor - 1, and
        ' CheckBox_owner_sms feeds all_sms.
        owner_cfg(sensor - 1).ring = CheckBox_owner_ring.Checked
    End Sub
    Private Sub CheckBox_owner_sms_arm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_arm.CheckedChanged
        owner_cfg(sensor - 1).sms_arm = CheckBox_owner_sms_arm.Checked
    End Sub
    Private Sub CheckBox_owner_sms_disarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_disarm.CheckedChanged
        owner_cfg(sensor - 1).sms_disarm = CheckBox_owner_sms_disarm.Checked
    End Sub
    Private Sub CheckBox_owner_sms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms.CheckedChanged
        owner_cfg(sensor - 1).all_sms = CheckBox_owner_sms.Checked
    End Sub
    ''' <summary>
    ''' Box grN writes group(N - 1) of the selected owner.
    ''' </summary>
    Private Sub CheckBox_owner_gr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_gr1.CheckedChanged, _
        CheckBox_owner_gr2.CheckedChanged, CheckBox_owner_gr3.CheckedChanged, CheckBox_owner_gr4.CheckedChanged, CheckBox_owner_gr5.CheckedChanged, _
        CheckBox_owner_gr6.CheckedChanged, CheckBox_owner_gr7.CheckedChanged, CheckBox_owner_gr8.CheckedChanged
        ' sender is typed Object, so .Checked is resolved late-bound at run time against whichever
        ' box raised the event, and gr_index(sender) supplies the index.
        owner_cfg(sensor - 1).group(gr_index(sender)) = sender.Checked
    End Sub
    Private Sub TextBox_phone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_phone.TextChanged
        Try
            ' Digits after an optional "+" (international format), at most max_len_phone
            ' characters: "+38067x1" becomes "+38067".
            cut_text(TextBox_phone, "0123456789", max_len_phone, "+")
            ' Stores the text left after filtering, so the phone in owner_cfg matches what the box
            ' shows, including an empty string.
            owner_cfg(sensor - 1).phone = TextBox_phone.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the chosen function for output sensor - 1, then shows only the fields that function
    ''' uses.
    ''' </summary>
    Private Sub ComboBox_out_function_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out_function.SelectedIndexChanged
        Try
            ' SelectedIndex is -1 when nothing is selected. That value is stored as is and falls
            ' into the branches that hide the timetable and show every group field.
            vyxod_cfg(sensor - 1).func = ComboBox_out_function.SelectedIndex

            ' Only functions 0, 5 and 9 use a timetable. For any other index the timetable choice
            ' is hidden and reset to its first entry, so a hidden schedule is not kept.
            If ComboBox_out_function.SelectedIndex = 0 Or ComboBox_out_function.SelectedIndex = 5 Or ComboBox_out_function.SelectedIndex = 9 Then
                Label_output_timetable.Visible = True
                ComboBox_output_timetable.Visible = True
            Else
                Label_output_timetable.Visible = False
                ComboBox_output_timetable.Visible = False
                ComboBox_output_timetable.SelectedIndex = 0
            End If

            ' Functions 7, 8 and 10 use no groups and no length. The boxes are hidden and
            ' unchecked and the length is forced to "0", so values left from an earlier function
            ' are cleared.
            If ComboBox_out_function.SelectedIndex = 7 Or ComboBox_out_function.SelectedIndex = 8 Or ComboBox_out_function.SelectedIndex = 10 Then
                Label_wired_vxod.Visible = False
                Label_output_group_armed.Visible = False
                Label_output_group_trevoga.Visible = False
                Label_check_group.Visible = False
                CheckBox_output_gr1.Visible = False
                CheckBox_output_gr2.Visible = False
                CheckBox_output_gr3.Visible = False
                CheckBox_output_gr4.Visible = False
                CheckBox_output_gr5.Visible = False
                CheckBox_output_gr6.Visible = False
                CheckBox_output_gr7.Visible = False
                CheckBox_output_gr8.Visible = False
                CheckBox_output_gr1.Checked = False
                CheckBox_output_gr2.Checked = False
                CheckBox_output_gr3.Checked = False
                CheckBox_output_gr4.Checked = False
                CheckBox_output_gr5.Checked = False
                CheckBox_output_gr6.Checked = False
                CheckBox_output_gr7.Checked = False
                CheckBox_output_gr8.Checked = False
                Label_output_len.Visible = False
                TextBox_output_len.Visible = False
                TextBox_output_len.Text = "0"
            Else

                ' For every other index, all group fields are first shown and the tooltips are set
                ' to group numbers; the checks below then narrow which heading and length field
                ' appear. An index not named below, such as -1 or 11, keeps everything shown.
                Label_wired_vxod.Visible = True
                Label_output_group_armed.Visible = True
                Label_output_group_trevoga.Visible = True
                Label_check_group.Visible = True
                CheckBox_output_gr1.Visible = True
                CheckBox_output_gr2.Visible = True
                CheckBox_output_gr3.Visible = True
                CheckBox_output_gr4.Visible = True
                CheckBox_output_gr5.Visible = True
                CheckBox_output_gr6.Visible = True
                CheckBox_output_gr7.Visible = True
                CheckBox_output_gr8.Visible = True
                Label_output_len.Visible = True
                TextBox_output_len.Visible = True

                Dim temp_str As String = "Группа-"
                ToolTip1.SetToolTip(CheckBox_output_gr1, temp_str & "1")
                ToolTip1.SetToolTip(CheckBox_output_gr2, temp_str & "2")
                ToolTip1.SetToolTip(CheckBox_output_gr3, temp_str & "3")
                ToolTip1.SetToolTip(CheckBox_output_gr4, temp_str & "4")
                ToolTip1.SetToolTip(CheckBox_output_gr5, temp_str & "5")
                ToolTip1.SetToolTip(CheckBox_output_gr6, temp_str & "6")
                ToolTip1.SetToolTip(CheckBox_output_gr7, temp_str & "7")
                ToolTip1.SetToolTip(CheckBox_output_gr8, temp_str & "8")

                ' Functions 0 and 5 keep Label_output_group_trevoga and the length field, and hide
                ' the other three headings.
                If ComboBox_out_function.SelectedIndex = 0 Or ComboBox_out_function.SelectedIndex = 5 Then
                    Label_output_group_trevoga.Visible = True
                    Label_output_len.Visible = True
                    TextBox_output_len.Visible = True
                    Label_output_group_armed.Visible = False
                    Label_check_group.Visible = False
                    Label_wired_vxod.Visible = False
                End If
                ' Function 1 shows only Label_output_group_armed and drops the length field.
                If ComboBox_out_function.SelectedIndex = 1 Then
                    Label_output_group_trevoga.Visible = False
                    Label_output_len.Visible = False
                    TextBox_output_len.Visible = False
                    Label_output_group_armed.Visible = True
                    Label_check_group.Visible = False
                    Label_wired_vxod.Visible = False
                End If
                ' Functions 2, 3 and 4 show Label_check_group together with the length field.
                If ComboBox_out_function.SelectedIndex = 2 Or ComboBox_out_function.SelectedIndex = 3 Or ComboBox_out_function.SelectedIndex = 4 Then
                    Label_output_group_trevoga.Visible = False
                    Label_output_len.Visible = True
                    TextBox_output_len.Visible = True
                    Label_output_group_armed.Visible = False
                    Label_check_group.Visible = True
                    Label_wired_vxod.Visible = False
                End If
                ' Function 9 shows Label_check_group without a length field; the timetable stays
                ' visible from the check above.
                If ComboBox_out_function.SelectedIndex = 9 Then
                    Label_output_group_trevoga.Visible = False
                    Label_output_len.Visible = False
                    TextBox_output_len.Visible = False
                    Label_output_group_armed.Visible = False
                    Label_check_group.Visible = True
                    Label_wired_vxod.Visible = False
                End If
                ' Function 6 reuses the eight group boxes for wired inputs. Label_wired_vxod is
                ' shown, and the tooltips are rewritten from "Группа-N" to "Вход-N", replacing the
                ' ones set just above.
                If ComboBox_out_function.SelectedIndex = 6 Then
                    Label_output_group_trevoga.Visible = False
                    Label_output_len.Visible = False
                    TextBox_output_len.Visible = False
                    Label_output_group_armed.Visible = False
                    Label_check_group.Visible = False
                    Label_wired_vxod.Visible = True
                    temp_str = "Вход-"
                    ToolTip1.SetToolTip(CheckBox_output_gr1, temp_str & "1")
                    ToolTip1.SetToolTip(CheckBox_output_gr2, temp_str & "2")
                    ToolTip1.SetToolTip(CheckBox_output_gr3, temp_str & "3")
                    ToolTip1.SetToolTip(CheckBox_output_gr4, temp_str & "4")
                    ToolTip1.SetToolTip(CheckBox_output_gr5, temp_str & "5")
                    ToolTip1.SetToolTip(CheckBox_output_gr6, temp_str & "6")
                    ToolTip1.SetToolTip(CheckBox_output_gr7, temp_str & "7")
                    ToolTip1.SetToolTip(CheckBox_output_gr8, temp_str & "8")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CheckBox_arm_wire_control_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_arm_wire_control.CheckedChanged

    End Sub
    Private Sub CheckBox_clear_buffer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_clear_buffer.CheckedChanged

    End Sub
    Private Sub CheckBox_arm_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_arm_silent.CheckedChanged

    End Sub
End Class
