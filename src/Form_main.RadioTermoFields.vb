' Every handler here writes the entry of radio_cfg or termo_cfg at index sensor - 1, so sensor
' counts from 1 and picks the record that the controls are editing.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Tmax check with T_MIN as the fallback: a sign only in first place, the text cut at the
    ''' first other non-digit ("12a4" gives "12", "a12" gives T_MIN), -55 to 125 in at most 3
    ''' characters. An empty box or a lone sign stays visible and stores T_MIN.
    ''' </summary>
    Private Sub TextBox_radio_Tmin_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tmin.TextChanged
        ' Any failure, such as sensor - 1 falling outside radio_cfg or a failed conversion, is
        ' shown in a message box instead of leaving the event.
        Try
            Dim s As String = TextBox_radio_Tmin.Text
            Dim i As Integer
            ' Len of an empty string is 0, so the loop is skipped and an empty box goes on to the
            ' T_MIN store below.
            For i = 1 To Len(s)
                ' InStr gives 0 for a non-digit. A sign passes only at position 1, so "+-3" is cut
                ' at position 2 to "+", which then stores T_MIN.
                If InStr("0123456789", Mid(s, i, 1)) = 0 And Not (i = 1 And (Mid(s, 1, 1) = "-" Or Mid(s, 1, 1) = "+")) Then
                    ' At position 1 the whole text becomes the T_MIN text. Otherwise the prefix
                    ' before the bad character is kept, so "-5x" keeps "-5".
                    s = If(i = 1, CStr(T_MIN), Mid(s, 1, i - 1))
                    Exit For
                End If
            Next
            ' Empty or sign-only text skips the range test because CInt would throw on it.
            If s <> "" And s <> "-" And s <> "+" Then
                ' Len is tested first and OrElse stops there, so "+125" (4 characters) is reset to
                ' T_MIN although 125 is in range.
                If Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55 Then s = CStr(T_MIN)
            End If
            ' Setting Text raises TextChanged again, so the handler re-enters with s. The text is
            ' written only when it differs, so the nested pass on the corrected text leaves it as
            ' it is.
            If s <> TextBox_radio_Tmin.Text Then TextBox_radio_Tmin.Text = s

            If s = "" Or s = "-" Or s = "+" Then
                ' Empty or sign-only text stays in the box as typed but stores T_MIN, so a
                ' half-typed "-" never reaches CInt.
                radio_cfg(sensor - 1).Tmin = T_MIN
            Else
                radio_cfg(sensor - 1).Tmin = CInt(s)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the text the same way as the radio Tmin handler, with T_MAX as the fallback. It
    ''' writes the box at each correction and stores from the box's final text, not from s.
    ''' </summary>
    Private Sub TextBox_radio_Tmax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tmax.TextChanged

        Try
            Dim s As String
            Dim i As Integer

            ' Обрабатываем строку: удаляем по одному символу, пока сможем сделать число
            s = TextBox_radio_Tmax.Text

            ' An empty box skips straight to the store, which gives T_MAX.
            If (s <> "") Then
                For i = 1 To Len(s)
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        ' The empty Then branch accepts a leading sign and lets the scan go on.
                        If (Mid(s, i, 1) = "-" Or Mid(s, i, 1) = "+") And (i = 1) Then
                        Else
                            s = Mid(s, 1, i - 1)
                            If i = 1 Then
                                ' Only a bad first character replaces the text with T_MAX. A later
                                ' one keeps the prefix, so "1x0" becomes "1".
                                s = T_MAX
                            End If
                            ' This assignment raises TextChanged again. The nested pass checks and
                            ' stores the cut text before this pass goes on with the same s, and
                            ' both passes end with the same text and stored value.
                            TextBox_radio_Tmax.Text = s
                            Exit For
                        End If
                    End If
                Next

                ' Если получили пустую строку то оставляем её
                If (s = "-" Or s = "+" Or s = "") Then
                Else
                    ' OrElse skips CInt when Len(s) > 3, so a digit run beyond Integer range is
                    ' reset like any other. The length cap rejects "0125" although its value is in
                    ' range; "-55" and "125" are the 3-character extremes.
                    If (Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55) Then
                        ' For "130", Len is 3 and CInt gives 130 > 125, so the box becomes T_MAX
                        ' and the store below reads that back.
                        TextBox_radio_Tmax.Text = T_MAX
                    End If
                End If

            End If

            ' This reads the box rather than s, so a reset to T_MAX made above is what gets
            ' stored.
            If (TextBox_radio_Tmax.Text = "" Or TextBox_radio_Tmax.Text = "+" Or TextBox_radio_Tmax.Text = "-") Then
                radio_cfg(sensor - 1).Tmax = T_MAX
            Else
                radio_cfg(sensor - 1).Tmax = CInt(TextBox_radio_Tmax.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Same flow as the radio Tmax handler, with "99" as both the fallback text and the value
    ''' stored for empty or sign-only input. 99 lies inside -55 to 125, so the fallback passes the
    ''' range check.
    ''' </summary>
    Private Sub TextBox_radio_Tn_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tn.TextChanged

        Try
            Dim s As String
            Dim i As Integer

            ' Обрабатываем строку: удаляем по одному символу, пока сможем сделать число
            s = TextBox_radio_Tn.Text

            If (s <> "") Then
                For i = 1 To Len(s)
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        If (Mid(s, i, 1) = "-" Or Mid(s, i, 1) = "+") And (i = 1) Then
                        Else
                            s = Mid(s, 1, i - 1)
                            If i = 1 Then
                                ' Same rule as Tmax, but the fallback text is "99", the value
                                ' stored below.
                                s = "99"
                            End If
                            TextBox_radio_Tn.Text = s
                            Exit For
                        End If
                    End If
                Next

                ' Если получили пустую строку то оставляем её
                If (s = "-" Or s = "+" Or s = "") Then
                Else
                    ' "-60" has 3 characters, but CInt gives -60 < -55, so the box is reset to
                    ' "99".
                    If (Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55) Then
                        TextBox_radio_Tn.Text = "99"
                    End If
                End If

            End If

            If (TextBox_radio_Tn.Text = "" Or TextBox_radio_Tn.Text = "+" Or TextBox_radio_Tn.Text = "-") Then
                ' This literal must match the "99" text used above, or an empty box and a reset
                ' box would store different defaults.
                radio_cfg(sensor - 1).Tn = 99
            Else
                radio_cfg(sensor - 1).Tn = CInt(TextBox_radio_Tn.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Same check as the DS1820 code: uppercase hex only, cut at the first other character, at most
    ''' max_len_radio_code bytes (8 characters, the length refresh_config takes).
    ''' </summary>
    Private Sub TextBox_radio_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_code.TextChanged
        Try
            ' The limit is twice max_len_radio_code because each byte is written as two hex
            ' characters.
            cut_text(TextBox_radio_code, "0123456789ABCDEF", max_len_radio_code * 2)
            ' This stores the box text as cut_text left it, so the record holds the cut value,
            ' which may be empty.
            radio_cfg(sensor - 1).code = TextBox_radio_code.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same check as the DS1820 name: codes 32 to 126, at most 23 characters (24-byte slot).
    ''' </summary>
    Private Sub TextBox_radio_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_name.TextChanged
        Try
            ' Nothing takes the place of the allowed-character list, and the limit is
            ' len_radio_name characters with no doubling.
            cut_text(TextBox_radio_name, Nothing, len_radio_name)
            radio_cfg(sensor - 1).name = TextBox_radio_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps uppercase hex digits up to the first other character and at most max_len_termo_code *
    ''' 2 characters, then stores the box text in termo_cfg.
    ''' </summary>
    Private Sub TextBox_termo_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_code.TextChanged
        Dim i As Integer
        Dim s As String

        Try
            s = TextBox_termo_code.Text

            If (s <> "") Then
                ' The loop walks s, the text on entry, and has no Exit For. Each cut shortens the
                ' box to Mid(Text, 1, i - 1), and a bad character at a larger i leaves the shorter
                ' text unchanged, so "1G2H" is cut to "1" at i = 2 and i = 4 keeps "1".
                For i = 1 To Len(s)
                    ' Lowercase a to f count as bad characters, so "ab" leaves an empty box.
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") And (Mid(s, i, 1) <> "A") And (Mid(s, i, 1) <> "B") And (Mid(s, i, 1) <> "C") And (Mid(s, i, 1) <> "D") And (Mid(s, i, 1) <> "E") And (Mid(s, i, 1) <> "F") Then
                        ' Each assignment raises TextChanged, and the nested pass checks and
                        ' stores the shorter text before this loop goes on.
                        TextBox_termo_code.Text = Mid(TextBox_termo_code.Text, 1, i - 1)
                    End If
                Next
                ' Hex filtering comes first, so the length cap applies to the text that is already
                ' cut.
                If Len(TextBox_termo_code.Text) > max_len_termo_code * 2 Then
                    TextBox_termo_code.Text = Mid(TextBox_termo_code.Text, 1, max_len_termo_code * 2)
                End If
            End If

            ' Сохраняем новое значение кода термодатчика в строку конфигурации
            termo_cfg(sensor - 1).code = TextBox_termo_code.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Cuts the name at the first character whose Asc code lies outside 32 to 126, caps it at
    ''' len_termo_name characters and stores the box text as the name.
    ''' </summary>
    Private Sub TextBox_termo_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_name.TextChanged
        Dim i, k As Integer
        Dim s As String

        Try
            s = TextBox_termo_name.Text

            If (s <> "") Then

                For i = 1 To Len(s)
                    If (Len(s) <> 0) Then
                        k = Asc(Mid(s, i, 1))
                        ' The three ranges join into one run, &H20 to &H7E, so every printable
                        ' ASCII character including space is kept. Control characters and codes
                        ' above 126 are cut.
                        If ((k >= &H20) And (k <= &H40)) Or ((k >= &H41) And (k <= &H60)) Or ((k >= &H61) And (k <= &H7E)) Then
                        Else
                            ' As in the code handler, a cut at a larger i leaves the shorter text
                            ' as it is, so the first bad character sets the length. A, b, tab, C
                            ' becomes "Ab".
                            TextBox_termo_name.Text = Mid(TextBox_termo_name.Text, 1, i - 1)
                        End If
                    End If
                Next

                ' The cap comes after the filter, so it counts only the characters that were kept.
                If (Len(TextBox_termo_name.Text) > len_termo_name) Then
                    TextBox_termo_name.Text = Mid(TextBox_termo_name.Text, 1, len_termo_name)
                Else
                End If
            End If

            ' Сохраняем новое значение имени термодатчика клиента в строку конфигурации
            termo_cfg(sensor - 1).name = TextBox_termo_name.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checkboxes gr1 to gr8 write group(0) to group(7) of the selected sensor's termo_cfg entry,
    ''' one flag for each checkbox.
    ''' </summary>
    Private Sub CheckBox_termo_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr1.CheckedChanged
        termo_cfg(sensor - 1).group(0) = CheckBox_termo_gr1.Checked
    End Sub

    Private Sub CheckBox_termo_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr2.CheckedChanged
        termo_cfg(sensor - 1).group(1) = CheckBox_termo_gr2.Checked
    End Sub

    Private Sub CheckBox_termo_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr3.CheckedChanged
        termo_cfg(sensor - 1).group(2) = CheckBox_termo_gr3.Checked
    End Sub

    Private Sub CheckBox_termo_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr4.CheckedChanged
        termo_cfg(sensor - 1).group(3) = CheckBox_termo_gr4.Checked
    End Sub

    Private Sub CheckBox_termo_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr5.CheckedChanged
        termo_cfg(sensor - 1).group(4) = CheckBox_termo_gr5.Checked
    End Sub

    Private Sub CheckBox_termo_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr6.CheckedChanged
        termo_cfg(sensor - 1).group(5) = CheckBox_termo_gr6.Checked
    End Sub

    Private Sub CheckBox_termo_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr7.CheckedChanged
        termo_cfg(sensor - 1).group(6) = CheckBox_termo_gr7.Checked
    End Sub

    Private Sub CheckBox_termo_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr8.CheckedChanged
        termo_cfg(sensor - 1).group(7) = CheckBox_termo_gr8.Checked
    End Sub

    ''' <summary>
    ''' Same flow as the radio Tmax handler, writing termo_cfg and using T_MIN for a bad first
    ''' character, an out-of-range value, or empty or sign-only text.
    ''' </summary>
    Private Sub TextBox_termo_Tmin_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tmin.TextChanged
        Try
            Dim s As String
            Dim i As Integer

            ' Обрабатываем строку: удаляем по одному символу, пока сможем сделать число
            s = TextBox_termo_Tmin.Text

            If (s <> "") Then
                For i = 1 To Len(s)
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        If (Mid(s, i, 1) = "-" Or Mid(s, i, 1) = "+") And (i = 1) Then
                        Else
                            s = Mid(s, 1, i - 1)
                            If i = 1 Then
                                ' Tmin falls back to T_MIN, the same default as stored below.
                                s = T_MIN
                            End If
                            TextBox_termo_Tmin.Text = s
                            Exit For
                        End If
                    End If
                Next

                ' Если получили пустую строку то оставляем её
                If (s = "-" Or s = "+" Or s = "") Then
                Else
                    ' "-56" has 3 characters and is below -55, so the box becomes T_MIN, while
                    ' "-55" is kept.
                    If (Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55) Then
                        TextBox_termo_Tmin.Text = T_MIN
                    End If
                End If

            End If

            ' The box text, not s, decides what is stored, so a reset made above is the value
            ' saved.
            If (TextBox_termo_Tmin.Text = "" Or TextBox_termo_Tmin.Text = "+" Or TextBox_termo_Tmin.Text = "-") Then
                termo_cfg(sensor - 1).Tmin = T_MIN
            Else
                termo_cfg(sensor - 1).Tmin = CInt(TextBox_termo_Tmin.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the termo Tmin handler, with T_MAX as the fallback and termo_cfg(sensor - 1).Tmax
    ''' as the target. Nothing here compares Tmax with Tmin.
    ''' </summary>
    Private Sub TextBox_termo_Tmax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tmax.TextChanged
        Try
            Dim s As String
            Dim i As Integer

            ' Обрабатываем строку: удаляем по одному символу, пока сможем сделать число
            s = TextBox_termo_Tmax.Text

            If (s <> "") Then
                For i = 1 To Len(s)
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        If (Mid(s, i, 1) = "-" Or Mid(s, i, 1) = "+") And (i = 1) Then
                        Else
                            s = Mid(s, 1, i - 1)
                            If i = 1 Then
                                ' A bad leading character, as in "x5", replaces the whole text
                                ' with T_MAX rather than leaving it empty.
                                s = T_MAX
                            End If
                            TextBox_termo_Tmax.Text = s
                            Exit For
                        End If
                    End If
                Next

                ' Если получили пустую строку то оставляем её
                If (s = "-" Or s = "+" Or s = "") Then
                Else
                    If (Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55) Then
                        TextBox_termo_Tmax.Text = T_MAX
                    End If
                End If

            End If

            If (TextBox_termo_Tmax.Text = "" Or TextBox_termo_Tmax.Text = "+" Or TextBox_termo_Tmax.Text = "-") Then
                termo_cfg(sensor - 1).Tmax = T_MAX
            Else
                termo_cfg(sensor - 1).Tmax = CInt(TextBox_termo_Tmax.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Termo counterpart of the radio Tn handler: out-of-range, bad-leading, empty or sign-only
    ''' input gives 99 in termo_cfg(sensor - 1).Tn.
    ''' </summary>
    Private Sub TextBox_termo_Tn_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tn.TextChanged
        Try
            Dim s As String
            Dim i As Integer

            ' Обрабатываем строку: удаляем по одному символу, пока сможем сделать число
            s = TextBox_termo_Tn.Text

            If (s <> "") Then
                For i = 1 To Len(s)
                    If (Mid(s, i, 1) <> "0") And (Mid(s, i, 1) <> "1") And (Mid(s, i, 1) <> "2") And (Mid(s, i, 1) <> "3") And (Mid(s, i, 1) <> "4") And (Mid(s, i, 1) <> "5") And (Mid(s, i, 1) <> "6") And (Mid(s, i, 1) <> "7") And (Mid(s, i, 1) <> "8") And (Mid(s, i, 1) <> "9") Then
                        If (Mid(s, i, 1) = "-" Or Mid(s, i, 1) = "+") And (i = 1) Then
                        Else
                            s = Mid(s, 1, i - 1)
                            If i = 1 Then
                                ' "+x" keeps "+" because the bad character is at position 2, so
                                ' the box shows "+" and 99 is stored. Only a bad first character
                                ' writes "99" into the box.
                                s = "99"
                            End If
                            TextBox_termo_Tn.Text = s
                            Exit For
                        End If
                    End If
                Next

                ' Если получили пустую строку то оставляем её
                If (s = "-" Or s = "+" Or s = "") Then
                Else
                    If (Len(s) > 3 OrElse CInt(s) > 125 OrElse CInt(s) < -55) Then
                        TextBox_termo_Tn.Text = "99"
                    End If
                End If

            End If

            If (TextBox_termo_Tn.Text = "" Or TextBox_termo_Tn.Text = "+" Or TextBox_termo_Tn.Text = "-") Then
                ' Empty or sign-only text is left in the box, so the box and the stored 99 can
                ' differ until a digit is typed.
                termo_cfg(sensor - 1).Tn = 99
            Else
                termo_cfg(sensor - 1).Tn = CInt(TextBox_termo_Tn.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
