' Part of the main WinForms form: it declares the settings records the form keeps in arrays, plus
' handlers that keep those arrays and a connected client in step with the controls. The three ext0
' text boxes accept only digits and values up to 255, then write the number into ext0_vxod_cfg at
' index sensor - 1. The checkbox and combo box handlers also read the shared sensor value, and the
' combo box reads block too. The state labels act as toggles when client_start is True: each click
' sends one framed text command through connClient, picked by the label's current text.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a message text with an Integer of options.
    ''' </summary>
    Public Structure mesage_properties_str
        Dim message As String
        Dim options As Integer
    End Structure

    ''' <summary>
    ''' Callback signature that takes a received byte array and an Integer length.
    ''' </summary>
    Public Delegate Sub ReadDataCallback(ByVal RXBuffer() As Byte, ByVal len As Integer)

    ''' <summary>
    ''' Settings record for one coded item. Each array field such as group() is Nothing until it is
    ''' sized elsewhere, so it must be ReDim'd before any element is used.
    ''' </summary>
    Public Structure radio_str
        Dim code As String
        Dim name As String
        Dim group() As Boolean
        Dim arm_group() As Boolean
        Dim disarm_group() As Boolean
        Dim home_group() As Boolean
        Dim delay As Integer
        Dim silent As Boolean
        Dim _24h As Boolean
        Dim Tmin As Integer
        Dim Tmax As Integer
        Dim Tn As Integer
        Dim out As Integer
        Dim timeout As Integer
        Dim sms As Boolean
        Dim ring As Boolean
        Dim hyst As Integer
        Dim proxodnoi As Boolean
        Dim ohlazhdenie As Boolean
    End Structure
    ''' <summary>
    ''' Holds a subset of radio_str's fields: code, name, group flags, silent, _24h, Tmin/Tmax/Tn,
    ''' out, hyst and ohlazhdenie. The group() array is Nothing until it is allocated.
    ''' </summary>
    Public Structure termo_str
        Dim code As String
        Dim name As String
        Dim group() As Boolean
        Dim silent As Boolean
        Dim _24h As Boolean
        Dim Tmin As Integer
        Dim Tmax As Integer
        Dim Tn As Integer
        Dim out As Integer
        Dim hyst As Integer
        Dim ohlazhdenie As Boolean
    End Structure
    ''' <summary>
    ''' Settings record for one vxod entry. It holds three display strings, the group flags and
    ''' numeric timing fields. The ext0 text box handlers below clamp delay, filtr and timeout to
    ''' 0..255.
    ''' </summary>
    Public Structure vxod_str
        Dim vxod_ok As String
        Dim vxod_no As String
        Dim vxod_low As String
        Dim group() As Boolean
        Dim delay As Integer
        Dim silent As Boolean
        Dim _24h As Boolean
        Dim timeout As Integer
        Dim filtr As Integer
        Dim filtr_low As Integer
        Dim norma_event As Boolean
        Dim invert As Boolean
        Dim sms As Boolean
        Dim ring As Boolean
        Dim kz As Boolean
        Dim obriv As Boolean
        Dim type As Integer
        Dim mode As Integer
        Dim kz_obriv_24h As Boolean
        Dim proxodnoi As Boolean
        Dim activate As Boolean
    End Structure
    ''' <summary>
    ''' Settings record for one vyxod entry. Here group() is a Boolean array, unlike expert_str,
    ''' which keeps group as a single Integer.
    ''' </summary>
    Public Structure vyxod_str
        Dim func As Integer
        Dim state As Boolean
        Dim pulse_len As Integer
        Dim group() As Boolean
        Dim invert As Boolean
        Dim timetable As Integer
        Dim activate As Boolean
    End Structure
    ''' <summary>
    ''' Per-phone record: the number, a PIN and a name, with group flags and one Boolean for each
    ''' notification or permission option.
    ''' </summary>
    Public Structure owner_str
        Dim phone As String
        Dim group() As Boolean
        Dim all_sms As Boolean
        Dim ring As Boolean
        Dim answer As Boolean
        Dim output As Boolean
        Dim do_nothing As Boolean
        Dim timeout As Boolean
        Dim sms_arm As Boolean
        Dim sms_disarm As Boolean
        Dim sms_denied As Boolean
        Dim dtmf_denied As Boolean
        Dim sms_jumming As Boolean
        Dim sms_fraud As Boolean
        Dim arm_callback As Boolean
        Dim pin As String
        Dim name As String
        Dim sms_first As Boolean
    End Structure
    ''' <summary>
    ''' Record for one code entry. Its multimode flag is set directly by CheckBox_ibutton_multimode
    ''' for the entry at sensor - 1.
    ''' </summary>
    Public Structure IButton_str
        Dim code As String
        Dim group() As Boolean
        Dim name As String
        Dim out As Integer
        Dim multimode As Boolean
    End Structure
    ''' <summary>
    ''' Vmin and Vmax are kept as strings, while out and filtr are Integers, so any numeric check on
    ''' the limits has to parse them first.
    ''' </summary>
    Public Structure adc_str
        Dim group() As Boolean
        Dim out As Integer
        Dim Vmin As String
        Dim Vmax As String
        Dim filtr As Integer
    End Structure
    ''' <summary>
    ''' Flat record whose group field is a single Integer, not a flag array. Its timetable holds a
    ''' combo box index, so it can be -1 when nothing is selected.
    ''' </summary>
    Public Structure expert_str
        Dim code As Integer
        Dim number As Integer
        Dim mode As Integer
        Dim pulse As Integer
        Dim group As Integer
        Dim timetable As Integer
        Dim sync As Boolean
    End Structure
    ''' <summary>
    ''' Wraps a raw byte array. The array is Nothing until it is assigned.
    ''' </summary>
    Public Structure timetable_str
        Dim timetable() As Byte
    End Structure

    ''' <summary>
    ''' Keeps the text box to digits only and to 0..255, then stores the result as the delay.
    ''' Setting Text here raises TextChanged again, so the handler runs a second time on the cleaned
    ''' text, finds nothing to change and only stores the value.
    ''' </summary>
    Private Sub TextBox_vxod_delay_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_delay_ext0.TextChanged
        Dim i As Integer
        Dim text As String
        Try
            text = TextBox_vxod_delay_ext0.Text
            If text <> "" Then
                ' Scans characters from 1 because Mid is 1-based. At the first non-digit the text
                ' is cut off just before it, so "12a5" becomes "12". A non-digit in the first
                ' position gives "0" instead.
                For i = 1 To Len(text)
                    If Mid(text, i, 1) <> "0" And Mid(text, i, 1) <> "1" And Mid(text, i, 1) <> "2" And Mid(text, i, 1) <> "3" _
                   And Mid(text, i, 1) <> "4" And Mid(text, i, 1) <> "5" And Mid(text, i, 1) <> "6" And Mid(text, i, 1) <> "7" _
                   And Mid(text, i, 1) <> "8" And Mid(text, i, 1) <> "9" Then
                        text = Mid(text, 1, i - 1)
                        If i = 1 Then
                            text = "0"
                        End If
                        TextBox_vxod_delay_ext0.Text = text
                        Exit For
                    End If
                Next i
                ' Removing non-digits means CDbl only ever parses plain digits. A very long number
                ' such as "99999" passes CDbl and is reset here, so the CInt below never
                ' overflows. Example: "300" becomes "0".
                If text = "" Then
                    TextBox_vxod_delay_ext0.Text = "0"
                ElseIf CDbl(text) > 255 Then
                    TextBox_vxod_delay_ext0.Text = "0"
                End If
            ElseIf text = "" Then
                TextBox_vxod_delay_ext0.Text = "0"
            End If
            ' sensor is treated as 1-based. An out-of-range index or an unallocated array throws,
            ' and the Catch shows the message instead of storing.
            ext0_vxod_cfg(sensor - 1).delay = CInt(TextBox_vxod_delay_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same digit-only, 0..255 cleaning as the delay box, with different fallbacks. A leading
    ''' non-digit gives "1", while empty text or a value above 255 gives "10".
    ''' </summary>
    Private Sub TextBox_filtr_len_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_len_ext0.TextChanged
        Dim i As Integer
        Dim text As String
        Try
            text = TextBox_filtr_len_ext0.Text
            If text <> "" Then
                For i = 1 To Len(text)
                    If Mid(text, i, 1) <> "0" And Mid(text, i, 1) <> "1" And Mid(text, i, 1) <> "2" And Mid(text, i, 1) <> "3" _
                   And Mid(text, i, 1) <> "4" And Mid(text, i, 1) <> "5" And Mid(text, i, 1) <> "6" And Mid(text, i, 1) <> "7" _
                   And Mid(text, i, 1) <> "8" And Mid(text, i, 1) <> "9" Then
                        ' Example: "a" becomes "1", not "10", because the i = 1 case sets the text
                        ' before the empty check runs. "5x" becomes "5".
                        text = Mid(text, 1, i - 1)
                        If i = 1 Then
                            text = "1"
                        End If
                        TextBox_filtr_len_ext0.Text = text
                        Exit For
                    End If
                Next i
                If text = "" Then
                    TextBox_filtr_len_ext0.Text = "10"
                ElseIf CDbl(text) > 255 Then
                    TextBox_filtr_len_ext0.Text = "10"
                End If
            ElseIf text = "" Then
                TextBox_filtr_len_ext0.Text = "10"
            End If
            ' The stored filtr can be 0 if the user types "0". Only empty text or a value above
            ' 255 is replaced.
            ext0_vxod_cfg(sensor - 1).filtr = CInt(TextBox_filtr_len_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same digit-only cleaning for the timeout. Every fallback here (leading non-digit, empty
    ''' text, above 255) becomes "30".
    ''' </summary>
    Private Sub TextBox_vxod_timeout_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_timeout_ext0.TextChanged
        Dim i As Integer
        Dim text As String
        Try
            text = TextBox_vxod_timeout_ext0.Text
            If text <> "" Then
                For i = 1 To Len(text)
                    If Mid(text, i, 1) <> "0" And Mid(text, i, 1) <> "1" And Mid(text, i, 1) <> "2" And Mid(text, i, 1) <> "3" _
                   And Mid(text, i, 1) <> "4" And Mid(text, i, 1) <> "5" And Mid(text, i, 1) <> "6" And Mid(text, i, 1) <> "7" _
                   And Mid(text, i, 1) <> "8" And Mid(text, i, 1) <> "9" Then
                        text = Mid(text, 1, i - 1)
                        If i = 1 Then
                            text = "30"
                        End If
                        TextBox_vxod_timeout_ext0.Text = text
                        Exit For
                    End If
                Next i
                If text = "" Then
                    TextBox_vxod_timeout_ext0.Text = "30"
                ElseIf CDbl(text) > 255 Then
                    TextBox_vxod_timeout_ext0.Text = "30"
                End If
            ElseIf text = "" Then
                TextBox_vxod_timeout_ext0.Text = "30"
            End If
            ' The stored value is always in 0..255, because any other text was replaced before
            ' this CInt.
            ext0_vxod_cfg(sensor - 1).timeout = CInt(TextBox_vxod_timeout_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the label sends a toggle command only while client_start is True. The frame is "{",
    ''' the IMEI box text, "/COMMAND:", the code box text, a payload, then a fixed trailer and CRLF.
    ''' </summary>
    Private Sub Label_input_1_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_1_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            ' CompareMethod.Binary is case-sensitive, so uppercase "ВКЛ" does not match lowercase
            ' "выкл". The "ВКЛ" test runs first and wins if both appear. If neither appears,
            ' nothing is sent.
            res = InStr(Label_input_1_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                ' For input N the label handlers send payload "*9#N0" when the text contains
                ' "ВКЛ". Here N is 1, so it sends "*9#10".
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#10;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_1_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    ' When the text contains "выкл" the payload is "*9#N9", here "*9#19".
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#19;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle as input 1, with payloads "*9#20" and "*9#29".
    ''' </summary>
    Private Sub Label_input_2_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_2_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_2_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#20;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_2_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#29;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#30" and "*9#39".
    ''' </summary>
    Private Sub Label_input_3_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_3_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_3_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#30;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_3_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#39;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#40" and "*9#49".
    ''' </summary>
    Private Sub Label_input_4_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_4_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_4_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#40;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_4_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#49;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#50" and "*9#59".
    ''' </summary>
    Private Sub Label_input_5_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_5_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_5_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#50;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_5_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#59;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#60" and "*9#69".
    ''' </summary>
    Private Sub Label_input_6_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_6_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_6_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#60;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_6_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#69;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#70" and "*9#79".
    ''' </summary>
    Private Sub Label_input_7_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_7_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_7_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#70;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_7_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#79;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle, with payloads "*9#80" and "*9#89".
    ''' </summary>
    Private Sub Label_input_8_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_input_8_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_input_8_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#80;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_input_8_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "*9#89;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ComboBox_socket_timetable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_socket_timetable.SelectedIndexChanged
        ' expert_cfg is a flat array with 8 slots per block, and both sensor and block are
        ' 1-based. Example: block 2, sensor 3 gives index 2 + 8 = 10.
        expert_cfg(sensor - 1 + (block - 1) * 8).timetable = ComboBox_socket_timetable.SelectedIndex
    End Sub
    Private Sub CheckBox_ibutton_multimode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ibutton_multimode.CheckedChanged
        ' Has no range check or Try, so a bad sensor value throws straight out of the event
        ' handler.
        IButton_cfg(sensor - 1).multimode = CheckBox_ibutton_multimode.Checked
    End Sub
    ''' <summary>
    ''' Uses the same label-text test as the input toggles, but the payload follows the code
    ''' directly with no "*9#" prefix: "00" when the text contains "ВКЛ", "01" when it contains
    ''' "выкл".
    ''' </summary>
    Private Sub Label_ohrana_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_ohrana_state.Click
        Dim res As Integer
        Dim mystr As String
        Try
            If client_start = False Then Exit Sub
            mystr = "ВКЛ"
            res = InStr(Label_ohrana_state.Text, mystr, CompareMethod.Binary)
            If res > 0 Then
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "00;/MIDALIO-CONFIGURATOR}" & vbCrLf)
            Else
                mystr = "выкл"
                res = InStr(Label_ohrana_state.Text, mystr, CompareMethod.Binary)
                If res > 0 Then
                    connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + Me.TextBox_code_.Text + "01;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
