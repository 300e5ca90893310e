' Handles edits on the form's sensor-configuration controls and writes each value straight into
' the per-sensor records adc_cfg and expert_cfg, which are indexed by the form-level sensor and
' block values. Text boxes clean their own contents by assigning a corrected Text. That assignment
' re-raises the same TextChanged handler, so the corrected value passes the same checks again
' before it is stored. The five expert checkboxes each rewrite one bit of a shared 5-bit code:
' they read the stored code, keep the other bits and replace their own. AppendLog timestamps a
' message and writes it both to the log file and to RichTextBox1. The Wi-Fi SSID and password
' boxes are only cleaned in place here.
Imports System.IO
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    '===================================================================================

    '-----------------------------------------------------------------------------------

    Private Sub TextBox_adc_Vmin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_adc_Vmin.TextChanged
        ' Cleans the Vmin box to a whole number from 0 to 255 and copies it into the current
        ' sensor's record. Examples: "12a4" becomes "12", "a5" becomes "0" and "300" becomes "0".
        ' Each correction sets the Text property, which runs this handler again on the corrected
        ' string.
        Try
            Dim ch As Integer
            Dim i, Len_text As Integer

            Dim text As String
            text = TextBox_adc_Vmin.Text
            If text <> "" Then
                Len_text = Len(text)
                ' Scans left to right and stops at the first character that is not an ASCII digit.
                ' Everything from that character on is discarded, so only the leading run of
                ' digits is kept.
                For ch = 1 To Len_text
                    If (Mid(text, ch, 1) <> "0") And (Mid(text, ch, 1) <> "1") And (Mid(text, ch, 1) <> "2") And (Mid(text, ch, 1) <> "3") And (Mid(text, ch, 1) <> "4") And (Mid(text, ch, 1) <> "5") And (Mid(text, ch, 1) <> "6") And (Mid(text, ch, 1) <> "7") And (Mid(text, ch, 1) <> "8") And (Mid(text, ch, 1) <> "9") Then
                        text = Mid(text, 1, ch - 1)
                        ' With ch = 1 the kept prefix would be empty, so "0" is written instead.
                        ' The box therefore never holds an empty string after a bad first
                        ' character.
                        If ch = 1 Then
                            text = "0"
                        End If
                        TextBox_adc_Vmin.Text = text
                        Exit For
                    End If
                Next ch
                If text = "" Then
                    TextBox_adc_Vmin.Text = "0"
                Else
                    ' This is an implicit String-to-Integer conversion. A digit string too long
                    ' for Integer, such as eleven 9s, throws an exception. The Catch then shows
                    ' the message, and the store into adc_cfg is skipped.
                    i = text
                    ' Values above 255 are reset to "0" rather than clamped, so 256 gives 0, not
                    ' 255.
                    If i > 255 Then
                        TextBox_adc_Vmin.Text = "0"
                    End If
                End If
            Else
                ' This branch is reached only for an empty box, so clearing the field always puts
                ' "0" back.
                If text = "" Then
                    TextBox_adc_Vmin.Text = "0"
                End If
            End If

            ' sensor is 1-based, so sensor 1 writes adc_cfg(0). The value is read back from the
            ' box rather than from the local text, so it is whatever the box holds after any
            ' correction.
            adc_cfg(sensor - 1).Vmin = TextBox_adc_Vmin.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same digit-prefix and 0 to 255 rule as the Vmin handler and stores the result in
    ''' Vmax of the same sensor record. It enforces no ordering between Vmin and Vmax.
    ''' </summary>
    Private Sub TextBox_adc_Vmax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_adc_Vmax.TextChanged
        Try
            Dim ch As Integer
            Dim i, Len_text As Integer

            Dim text As String
            text = TextBox_adc_Vmax.Text
            If text <> "" Then
                Len_text = Len(text)
                For ch = 1 To Len_text
                    If (Mid(text, ch, 1) <> "0") And (Mid(text, ch, 1) <> "1") And (Mid(text, ch, 1) <> "2") And (Mid(text, ch, 1) <> "3") And (Mid(text, ch, 1) <> "4") And (Mid(text, ch, 1) <> "5") And (Mid(text, ch, 1) <> "6") And (Mid(text, ch, 1) <> "7") And (Mid(text, ch, 1) <> "8") And (Mid(text, ch, 1) <> "9") Then
                        text = Mid(text, 1, ch - 1)
                        If ch = 1 Then
                            text = "0"
                        End If
                        TextBox_adc_Vmax.Text = text
                        Exit For
                    End If
                Next ch
                If text = "" Then
                    TextBox_adc_Vmax.Text = "0"
                Else
                    i = text
                    If i > 255 Then
                        TextBox_adc_Vmax.Text = "0"
                    End If
                End If
            Else
                If text = "" Then
                    TextBox_adc_Vmax.Text = "0"
                End If
            End If
            ' The conversion happens on assignment. A failure here is reported by the Catch below,
            ' like one during parsing.
            adc_cfg(sensor - 1).Vmax = TextBox_adc_Vmax.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_adc_output_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_adc_output.SelectedIndexChanged
        ' Stores the raw list position of the selected output choice, so the record depends on the
        ' item order in ComboBox_adc_output. SelectedIndex is -1 when nothing is selected.
        adc_cfg(sensor - 1).out = ComboBox_adc_output.SelectedIndex

    End Sub

    Private Sub CheckBox_adc_group1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group1.CheckedChanged
        ' The eight group checkboxes map one-to-one onto group(0) to group(7) of the current
        ' sensor. CheckBox_adc_groupN writes group(N-1).
        adc_cfg(sensor - 1).group(0) = CheckBox_adc_group1.Checked
    End Sub

    Private Sub CheckBox_adc_group2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group2.CheckedChanged
        adc_cfg(sensor - 1).group(1) = CheckBox_adc_group2.Checked
    End Sub

    Private Sub CheckBox_adc_group3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group3.CheckedChanged
        adc_cfg(sensor - 1).group(2) = CheckBox_adc_group3.Checked
    End Sub

    Private Sub CheckBox_adc_group4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group4.CheckedChanged
        adc_cfg(sensor - 1).group(3) = CheckBox_adc_group4.Checked
    End Sub

    Private Sub CheckBox_adc_group5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group5.CheckedChanged
        adc_cfg(sensor - 1).group(4) = CheckBox_adc_group5.Checked
    End Sub

    Private Sub CheckBox_adc_group6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group6.CheckedChanged
        adc_cfg(sensor - 1).group(5) = CheckBox_adc_group6.Checked
    End Sub

    Private Sub CheckBox_adc_group7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group7.CheckedChanged
        adc_cfg(sensor - 1).group(6) = CheckBox_adc_group7.Checked
    End Sub

    Private Sub CheckBox_adc_group8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_adc_group8.CheckedChanged
        adc_cfg(sensor - 1).group(7) = CheckBox_adc_group8.Checked
    End Sub

    ''' <summary>
    ''' Writes one timestamped line to the log file and mirrors it into RichTextBox1. A failed file
    ''' write is shown in a message box, but the line still reaches the on-screen log.
    ''' </summary>
    Private Sub AppendLog(ByVal message As String)
        Try
            Dim msg As String
            ' The timestamp uses a day/month/two-digit-year, 24-hour format, followed by "-->" and
            ' the message. END_OF_LINE closes each entry, so every call produces exactly one line.
            msg = Now.ToString("dd/MM/yy HH:mm:ss") + "-->" + message + END_OF_LINE
            Try
                ' File.AppendText creates the file if it does not exist. The Using block closes it
                ' after each message, so the file is not held open between calls.
                Using sw As StreamWriter = File.AppendText(File_Name_log)
                    sw.Write(msg)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try
            ' Caps the on-screen log. Once it passes 40000 characters, Mid from position 20000
            ' keeps the text from that character to the end. For example, 40001 characters become
            ' 20002. The cut can fall in the middle of a line.
            If RichTextBox1.Text.Length > 40000 Then
                RichTextBox1.Text = Mid(RichTextBox1.Text, 20000)
            End If
            RichTextBox1.AppendText(msg)
            ' Moves the view to the caret left by AppendText, so the newest entry stays visible.
            RichTextBox1.ScrollToCaret()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub CheckBox_expert_sync_out_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_sync_out.CheckedChanged
        Try
            ' expert_cfg holds eight entries per block, and the index is sensor - 1 + (block - 1)
            ' * 8. For example, block 2 with sensor 3 uses entry 10. Both sensor and block are
            ' 1-based.
            expert_cfg(sensor - 1 + ((block - 1) * 8)).sync = CheckBox_expert_sync_out.Checked
            ' The timetable selector is hidden and reset to its first entry only when sync is on
            ' in block 1. In any other block, or with sync off, it is shown again. Any exception
            ' in this handler is discarded without a message.
            If CheckBox_expert_sync_out.Checked And (block = 1) Then
                Label_socket_timetable.Visible = False
                ComboBox_socket_timetable.Visible = False
                ComboBox_socket_timetable.SelectedIndex = 0
            Else
                Label_socket_timetable.Visible = True
                ComboBox_socket_timetable.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears the 16 bit of the current expert code while keeping the 8, 4, 2 and 1 bits.
    ''' Because the code is rebuilt from these five bits only, any stored 32, 64 or 128 bits are
    ''' dropped. For example, 203 is rebuilt as 11, or as 27 when the box is checked.
    ''' </summary>
    Private Sub CheckBox_expert_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_1.CheckedChanged
        Try
            Dim exp_code As Integer

            Dim Base_16 As Boolean
            Dim Base_8 As Boolean
            Dim Base_4 As Boolean
            Dim Base_2 As Boolean
            Dim Base_1 As Boolean


            Dim temp As Integer

            Dim x As Byte
            ' Copies the stored code into a Byte, so it must be between 0 and 255. A larger value
            ' makes the conversion throw, and the empty Catch then leaves the record unchanged.
            x = expert_cfg(sensor - 1 + ((block - 1) * 8)).code

            ' Each step integer-divides by a power of two from 128 down to 1 and subtracts that
            ' power when the quotient is 1. This peels off one bit at a time, highest first.
            ' Because the higher bits are already removed, each quotient can only be 0 or 1.
            temp = x \ 128
            If (temp = 1) Then
                x = x - 128
            ElseIf (temp = 0) Then
            End If

            temp = x \ 64
            If (temp = 1) Then
                x = x - 64
            ElseIf (temp = 0) Then
            End If

            temp = x \ 32
            If (temp = 1) Then
                x = x - 32
            ElseIf (temp = 0) Then
            End If

            temp = x \ 16
            If (temp = 1) Then
                Base_16 = True
                x = x - 16
            ElseIf (temp = 0) Then
                Base_16 = False
            End If

            temp = x \ 8
            If (temp = 1) Then
                Base_8 = True
                x = x - 8
            ElseIf (temp = 0) Then
                Base_8 = False
            End If

            temp = x \ 4
            If (temp = 1) Then
                Base_4 = True
                x = x - 4
            ElseIf (temp = 0) Then
                Base_4 = False
            End If

            temp = x \ 2
            If (temp = 1) Then
                Base_2 = True
                x = x - 2
            ElseIf (temp = 0) Then
                Base_2 = False
            End If

            temp = x \ 1
            If (temp = 1) Then
                Base_1 = True
                x = x - 1
            ElseIf (temp = 0) Then
                Base_1 = False
            End If

            ' The checkbox's own state replaces the decoded 16 bit. The other four bits are added
            ' back exactly as read.
            exp_code = 0
            If (CheckBox_expert_1.Checked) Then exp_code = exp_code + 16
            If (Base_8) Then exp_code = exp_code + 8
            If (Base_4) Then exp_code = exp_code + 4
            If (Base_2) Then exp_code = exp_code + 2
            If (Base_1) Then exp_code = exp_code + 1
            ' The stored code never exceeds 31 after this handler, since only 16+8+4+2+1 can be
            ' summed.
            expert_cfg(sensor - 1 + ((block - 1) * 8)).code = exp_code

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same decoding as CheckBox_expert_1, but this box owns the 8 bit. The result keeps 16, 4, 2
    ''' and 1 from the stored code and drops 32, 64 and 128.
    ''' </summary>
    Private Sub CheckBox_expert_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_2.CheckedChanged
        Try
            Dim exp_code As Integer

            Dim Base_16 As Boolean
            Dim Base_8 As Boolean
            Dim Base_4 As Boolean
            Dim Base_2 As Boolean
            Dim Base_1 As Boolean


            Dim temp As Integer

            Dim x As Byte
            x = expert_cfg(sensor - 1 + ((block - 1) * 8)).code

            temp = x \ 128
            If (temp = 1) Then
                x = x - 128
            ElseIf (temp = 0) Then
            End If

            temp = x \ 64
            If (temp = 1) Then
                x = x - 64
            ElseIf (temp = 0) Then
            End If

            temp = x \ 32
            If (temp = 1) Then
                x = x - 32
            ElseIf (temp = 0) Then
            End If

            temp = x \ 16
            If (temp = 1) Then
                Base_16 = True
                x = x - 16
            ElseIf (temp = 0) Then
                Base_16 = False
            End If

            temp = x \ 8
            If (temp = 1) Then
                Base_8 = True
                x = x - 8
            ElseIf (temp = 0) Then
                Base_8 = False
            End If

            temp = x \ 4
            If (temp = 1) Then
                Base_4 = True
                x = x - 4
            ElseIf (temp = 0) Then
                Base_4 = False
            End If

            temp = x \ 2
            If (temp = 1) Then
                Base_2 = True
                x = x - 2
            ElseIf (temp = 0) Then
                Base_2 = False
            End If

            temp = x \ 1
            If (temp = 1) Then
                Base_1 = True
                x = x - 1
            ElseIf (temp = 0) Then
                Base_1 = False
            End If


            exp_code = 0
            If (Base_16) Then exp_code = exp_code + 16
            ' The checkbox replaces the decoded 8 bit. For example, a stored 31 with the box
            ' unchecked becomes 23.
            If (CheckBox_expert_2.Checked) Then exp_code = exp_code + 8
            If (Base_4) Then exp_code = exp_code + 4
            If (Base_2) Then exp_code = exp_code + 2
            If (Base_1) Then exp_code = exp_code + 1
            expert_cfg(sensor - 1 + ((block - 1) * 8)).code = exp_code

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This box owns the 4 bit of the expert code. The other four low bits pass through unchanged.
    ''' </summary>
    Private Sub CheckBox_expert_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_3.CheckedChanged
        Try
            Dim exp_code As Integer

            Dim Base_16 As Boolean
            Dim Base_8 As Boolean
            Dim Base_4 As Boolean
            Dim Base_2 As Boolean
            Dim Base_1 As Boolean


            Dim temp As Integer

            Dim x As Byte
            x = expert_cfg(sensor - 1 + ((block - 1) * 8)).code

            temp = x \ 128
            If (temp = 1) Then
                x = x - 128
            ElseIf (temp = 0) Then
            End If

            temp = x \ 64
            If (temp = 1) Then
                x = x - 64
            ElseIf (temp = 0) Then
            End If

            temp = x \ 32
            If (temp = 1) Then
                x = x - 32
            ElseIf (temp = 0) Then
            End If

            temp = x \ 16
            If (temp = 1) Then
                Base_16 = True
                x = x - 16
            ElseIf (temp = 0) Then
                Base_16 = False
            End If

            temp = x \ 8
            If (temp = 1) Then
                Base_8 = True
                x = x - 8
            ElseIf (temp = 0) Then
                Base_8 = False
            End If

            temp = x \ 4
            If (temp = 1) Then
                Base_4 = True
                x = x - 4
            ElseIf (temp = 0) Then
                Base_4 = False
            End If

            temp = x \ 2
            If (temp = 1) Then
                Base_2 = True
                x = x - 2
            ElseIf (temp = 0) Then
                Base_2 = False
            End If

            temp = x \ 1
            If (temp = 1) Then
                Base_1 = True
                x = x - 1
            ElseIf (temp = 0) Then
                Base_1 = False
            End If

            exp_code = 0
            If (Base_16) Then exp_code = exp_code + 16
            If (Base_8) Then exp_code = exp_code + 8
            ' For example, a stored 0 with this box checked becomes 4.
            If (CheckBox_expert_3.Checked) Then exp_code = exp_code + 4
            If (Base_2) Then exp_code = exp_code + 2
            If (Base_1) Then exp_code = exp_code + 1
            expert_cfg(sensor - 1 + ((block - 1) * 8)).code = exp_code

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This box owns the 2 bit of the expert code. The decoding and five-bit rebuild match the
    ''' other expert checkboxes.
    ''' </summary>
    Private Sub CheckBox_expert_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_4.CheckedChanged
        Try
            Dim exp_code As Integer

            Dim Base_16 As Boolean
            Dim Base_8 As Boolean
            Dim Base_4 As Boolean
            Dim Base_2 As Boolean
            Dim Base_1 As Boolean


            Dim temp As Integer

            Dim x As Byte
            x = expert_cfg(sensor - 1 + ((block - 1) * 8)).code

            temp = x \ 128
            If (temp = 1) Then
                x = x - 128
            ElseIf (temp = 0) Then
            End If

            temp = x \ 64
            If (temp = 1) Then
                x = x - 64
            ElseIf (temp = 0) Then
            End If

            temp = x \ 32
            If (temp = 1) Then
                x = x - 32
            ElseIf (temp = 0) Then
            End If

            temp = x \ 16
            If (temp = 1) Then
                Base_16 = True
                x = x - 16
            ElseIf (temp = 0) Then
                Base_16 = False
            End If

            temp = x \ 8
            If (temp = 1) Then
                Base_8 = True
                x = x - 8
            ElseIf (temp = 0) Then
                Base_8 = False
            End If

            temp = x \ 4
            If (temp = 1) Then
                Base_4 = True
                x = x - 4
            ElseIf (temp = 0) Then
                Base_4 = False
            End If

            temp = x \ 2
            If (temp = 1) Then
                Base_2 = True
                x = x - 2
            ElseIf (temp = 0) Then
                Base_2 = False
            End If

            temp = x \ 1
            If (temp = 1) Then
                Base_1 = True
                x = x - 1
            ElseIf (temp = 0) Then
                Base_1 = False
            End If

            exp_code = 0
            If (Base_16) Then exp_code = exp_code + 16
            If (Base_8) Then exp_code = exp_code + 8
            If (Base_4) Then exp_code = exp_code + 4
            ' For example, a stored 19 (16+2+1) with this box unchecked becomes 17.
            If (CheckBox_expert_4.Checked) Then exp_code = exp_code + 2
            If (Base_1) Then exp_code = exp_code + 1
            expert_cfg(sensor - 1 + ((block - 1) * 8)).code = exp_code

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This box owns the lowest bit, 1, of the expert code. The code is written back for the
    ''' current sensor and block like the others.
    ''' </summary>
    Private Sub CheckBox_expert_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_expert_5.CheckedChanged
        Try
            Dim exp_code As Integer

            Dim Base_16 As Boolean
            Dim Base_8 As Boolean
            Dim Base_4 As Boolean
            Dim Base_2 As Boolean
            Dim Base_1 As Boolean


            Dim temp As Integer

            Dim x As Byte
            x = expert_cfg(sensor - 1 + ((block - 1) * 8)).code

            temp = x \ 128
            If (temp = 1) Then
                x = x - 128
            ElseIf (temp = 0) Then
            End If

            temp = x \ 64
            If (temp = 1) Then
                x = x - 64
            ElseIf (temp = 0) Then
            End If

            temp = x \ 32
            If (temp = 1) Then
                x = x - 32
            ElseIf (temp = 0) Then
            End If

            temp = x \ 16
            If (temp = 1) Then
                Base_16 = True
                x = x - 16
            ElseIf (temp = 0) Then
                Base_16 = False
            End If

            temp = x \ 8
            If (temp = 1) Then
                Base_8 = True
                x = x - 8
            ElseIf (temp = 0) Then
                Base_8 = False
            End If

            temp = x \ 4
            If (temp = 1) Then
                Base_4 = True
                x = x - 4
            ElseIf (temp = 0) Then
                Base_4 = False
            End If

            temp = x \ 2
            If (temp = 1) Then
                Base_2 = True
                x = x - 2
            ElseIf (temp = 0) Then
                Base_2 = False
            End If

            temp = x \ 1
            If (temp = 1) Then
                Base_1 = True
                x = x - 1
            ElseIf (temp = 0) Then
                Base_1 = False
            End If

            exp_code = 0
            If (Base_16) Then exp_code = exp_code + 16
            If (Base_8) Then exp_code = exp_code + 8
            If (Base_4) Then exp_code = exp_code + 4
            If (Base_2) Then exp_code = exp_code + 2
            ' Because the write uses the current sensor and block, a box state applied while
            ' another block is selected lands in that block's entry.
            If (CheckBox_expert_5.Checked) Then exp_code = exp_code + 1
            expert_cfg(sensor - 1 + ((block - 1) * 8)).code = exp_code

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label_termo_8_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_8_state.Click

    End Sub

    Private Sub Label_termo_7_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_7_state.Click

    End Sub

    Private Sub Label_termo_6_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_6_state.Click

    End Sub

    Private Sub Label_termo_5_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_5_state.Click

    End Sub

    Private Sub Label_termo_4_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_4_state.Click

    End Sub

    Private Sub Label_termo_3_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_3_state.Click

    End Sub

    Private Sub Label_termo_2_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_2_state.Click

    End Sub

    Private Sub Label_termo_1_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_termo_1_state.Click

    End Sub

    ''' <summary>
    ''' Limits the SSID box to printable ASCII and to ssid_wifi_len characters by rewriting its
    ''' Text. No configuration record is written here.
    ''' </summary>
    Private Sub TextBox_SSID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_SSID.TextChanged
        Try

            Dim temp As Integer
            Dim i, Len_text As Integer

            Dim text As String
            text = TextBox_SSID.Text
            If text <> "" Then
                Len_text = Len(text)
                ' The loop walks the text captured on entry. At each character outside the allowed
                ' range, the box is cut to the characters before it, so the result ends just
                ' before the first rejected character. For example, "ab" + tab + "c" becomes "ab".
                For i = 1 To Len_text

                    If Len(text) <> 0 Then
                        ' The three ranges join into one span, codes 32 to 126, which covers space
                        ' through tilde. Tabs, control characters and codes above 126, as Asc
                        ' reports them, are rejected.
                        temp = Asc(Mid$(text, i, 1))
                        'A - Z d | a - z d | 0 - 9 t | .space!$%&*+-/=?^_`{|}~@
                        If ((temp >= 32) And (temp <= 64)) _
                        Or ((temp >= 65) And (temp <= 96)) _
                        Or ((temp >= 97) And (temp <= 126)) Then
                        Else
                            'Also space key = 32
                            TextBox_SSID.Text = Mid(TextBox_SSID.Text, 1, i - 1)
                        End If
                    Else
                    End If
                Next

                ' The length cap is applied after the character filter, to the box's current text.
                ' A long valid string keeps its first ssid_wifi_len characters.
                If Len(TextBox_SSID.Text) > ssid_wifi_len Then
                    TextBox_SSID.Text = Mid(TextBox_SSID.Text, 1, ssid_wifi_len)
                Else
                End If
            Else
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same printable-ASCII filter and truncation as the SSID box, with pass_wifi_len
    ''' as the limit. Each change to Text re-enters this handler on the shortened string.
    ''' </summary>
    Private Sub TextBox_wifi_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_wifi_password.TextChanged
        Try

            Dim temp As Integer
            Dim i, Len_text As Integer

            Dim text As String
            text = TextBox_wifi_password.Text
            If text <> "" Then
                Len_text = Len(text)
                For i = 1 To Len_text

                    If Len(text) <> 0 Then
                        temp = Asc(Mid$(text, i, 1))
                        'A - Z d | a - z d | 0 - 9 t | .space!$%&*+-/=?^_`{|}~@
                        If ((temp >= 32) And (temp <= 64)) _
                        Or ((temp >= 65) And (temp <= 96)) _
                        Or ((temp >= 97) And (temp <= 126)) Then
                        Else
                            'Also space key = 32
                            TextBox_wifi_password.Text = Mid(TextBox_wifi_password.Text, 1, i - 1)
                        End If
                    Else
                    End If
                Next

                ' Runs after filtering, so a password that is both too long and contains a
                ' rejected character is cut at that character first.
                If Len(TextBox_wifi_password.Text) > pass_wifi_len Then
                    TextBox_wifi_password.Text = Mid(TextBox_wifi_password.Text, 1, pass_wifi_len)
                Else
                End If
            Else

            End If

        Catch ex As Exception
            ' Errors are shown with their message only, and the box keeps whatever Text it had
            ' when the exception occurred.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
