' Turns device status text into the form's indicators. A timer tick dequeues at most one queued
' message and hands it to processMessage. RefreshGUI splits a comma-separated status packet,
' checks each field's length and hex digits with is_hex, and passes accepted fields to the plot
' methods or writes labels directly. Each plot method widens hex pairs to binary strings with
' to_bin and reads single bits or two-bit codes from the right end, painting text and colour onto
' labels or DataGridView cells. The plot methods discard any exception, so a failure part-way
' leaves indicators updated only up to that point.
Imports System.Net.IPEndPoint
Imports System.Net.Sockets

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the 16 ext-0 labels from a 12-hex-digit field. Digits 7-8 hold on/off bits for
    ''' Label_input_1..8, and digits 11-12 are a mask choosing which of those labels to touch.
    ''' Digits 3-6 hold a two-bit code per channel for Label_output_1..8, and digits 9-10 are that
    ''' group's mask. Digits 1-2 are not read. A label whose mask bit is 0 keeps whatever it showed
    ''' before.
    ''' </summary>
    Private Sub plot_ext0_board(ByVal row_board As String)
        ' Any exception is caught and ignored at the end of the method, so labels already written
        ' before it stay as they are and the rest are not touched.
        Try
            Dim myByte As String, myBytes_vxod As String
            ' The indexing below reads to_bin's result as an 8-character string of 0/1 with the
            ' most significant bit first, so bit n of the byte sits at character 8 - n; offs 0
            ' reads the rightmost character.
            myByte = to_bin("&H" & Mid(row_board, 11, 2), 8)
            myBytes_vxod = to_bin("&H" & Mid(row_board, 7, 2), 8)

            Dim offs As Integer
            'ext-0
            offs = 0
            ' Only labels whose mask bit is set are rewritten; e.g. mask byte "05" (00000101)
            ' updates channels 1 and 3 and leaves the other six untouched.
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                ' A 1 bit shows ВКЛ on light green and a 0 bit shows выкл on white, so either
                ' branch overwrites both text and colour.
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_1_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_1_state.BackColor = Color.LightGreen
                Else
                    Label_input_1_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_1_state.BackColor = Color.White
                End If
            End If

            ' The remaining blocks repeat the same test, moving one bit further left per channel
            ' and writing the next label in order.
            offs = 1
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_2_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_2_state.BackColor = Color.LightGreen
                Else
                    Label_input_2_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_2_state.BackColor = Color.White
                End If
            End If

            offs = 2
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_3_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_3_state.BackColor = Color.LightGreen
                Else
                    Label_input_3_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_3_state.BackColor = Color.White
                End If
            End If

            offs = 3
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_4_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_4_state.BackColor = Color.LightGreen
                Else
                    Label_input_4_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_4_state.BackColor = Color.White
                End If
            End If

            offs = 4
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_5_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_5_state.BackColor = Color.LightGreen
                Else
                    Label_input_5_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_5_state.BackColor = Color.White
                End If
            End If

            offs = 5
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_6_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_6_state.BackColor = Color.LightGreen
                Else
                    Label_input_6_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_6_state.BackColor = Color.White
                End If
            End If

            offs = 6
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_7_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_7_state.BackColor = Color.LightGreen
                Else
                    Label_input_7_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_7_state.BackColor = Color.White
                End If
            End If

            ' The last channel reads character 1, the byte's most significant bit.
            offs = 7
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 8 - offs, 1).Equals("1") Then
                    Label_input_8_state.Text = ("Выход-" & (offs + 1) & " ext-0: ВКЛ")
                    Label_input_8_state.BackColor = Color.LightGreen
                Else
                    Label_input_8_state.Text = ("Выход-" & (offs + 1) & " ext-0: выкл")
                    Label_input_8_state.BackColor = Color.White
                End If
            End If


            'ext-0
            myByte = to_bin("&H" & Mid(row_board, 9, 2), 8)
            ' The second group uses two bits per channel, so four hex digits become a 16-character
            ' string; channel offs occupies bits 2*offs+1 and 2*offs.
            myBytes_vxod = to_bin("&H" & Mid(row_board, 3, 4), 16)

            offs = 0
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                ' Start position 16 - 2*offs - 1 picks the channel's pair: offs 0 reads characters
                ' 15-16 and offs 7 reads characters 1-2. Example: digits 3-6 "0006" give
                ' 0000000000000110, so channel 1 reads "10" (vxod_no with KZ on light pink) and
                ' channel 2 reads "01" (vxod_no on red).
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    ' Label text comes from ext0_vxod_cfg indexed by channel 0..7; only code 00
                    ' uses vxod_ok, and the other three codes build on vxod_no.
                    Label_output_1_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_1_state.BackColor = Color.LightGreen
                End If

                ' The four tests are separate Ifs, but a two-character string of 0/1 matches
                ' exactly one of them, so one branch runs per masked channel.
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_1_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_1_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_1_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_1_state.BackColor = Color.LightPink
                End If

                ' Codes 10 and 11 share the light pink colour and differ only in the suffix
                ' appended to vxod_no.
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_1_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_1_state.BackColor = Color.LightPink
                End If
            End If


            offs = 1
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_2_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_2_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_2_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_2_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_2_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_2_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_2_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_2_state.BackColor = Color.LightPink
                End If
            End If


            offs = 2
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_3_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_3_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_3_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_3_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_3_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_3_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_3_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_3_state.BackColor = Color.LightPink
                End If
            End If


            offs = 3
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_4_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_4_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_4_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_4_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_4_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_4_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_4_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_4_state.BackColor = Color.LightPink
                End If
            End If

            offs = 4
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_5_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_5_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_5_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_5_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_5_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_5_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_5_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_5_state.BackColor = Color.LightPink
                End If
            End If


            offs = 5
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_6_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_6_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_6_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_6_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_6_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_6_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_6_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_6_state.BackColor = Color.LightPink
                End If
            End If


            offs = 6
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_7_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_7_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_7_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_7_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_7_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_7_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_7_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_7_state.BackColor = Color.LightPink
                End If
            End If


            ' The last channel takes the two leftmost characters, bits 15 and 14 of the four-digit
            ' group.
            offs = 7
            If Mid(myByte, 8 - offs, 1).Equals("1") Then
                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("00") Then
                    Label_output_8_state.Text = ext0_vxod_cfg(offs).vxod_ok
                    Label_output_8_state.BackColor = Color.LightGreen
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("01") Then
                    Label_output_8_state.Text = ext0_vxod_cfg(offs).vxod_no
                    Label_output_8_state.BackColor = Color.Red
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("10") Then
                    Label_output_8_state.Text = (ext0_vxod_cfg(offs).vxod_no & " KZ")
                    Label_output_8_state.BackColor = Color.LightPink
                End If

                If Mid(myBytes_vxod, 16 - (offs * 2) - 1, 2).Equals("11") Then
                    Label_output_8_state.Text = (ext0_vxod_cfg(offs).vxod_no & " OBRIV")
                    Label_output_8_state.BackColor = Color.LightPink
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the 8x4 socket grid from an 8-hex-digit field: hex pair k (digits 2k+1 and 2k+2)
    ''' becomes column k, and bit offs of that byte becomes row offs. Unlike the ext-0 labels, every
    ''' cell is rewritten on each call, so no earlier state survives a complete run.
    ''' </summary>
    Private Sub plot_sockets(ByVal row_sockets As String)
        Try
            Dim myByte As String
            myByte = to_bin("&H" & Mid(row_sockets, 1, 2), 8)
            Dim offs As Integer
            For offs = 0 To 7
                ' Resetting text and colour first means the 0 branch only needs to set text, since
                ' white is already in place.
                DataGridView_sockets.Item(0, offs).Value = ""
                DataGridView_sockets.Item(0, offs).Style.BackColor = Color.White
                ' Example: first pair "05" gives 00000101, so rows 0 and 2 of column 0 read ВКЛ on
                ' light green and the other six read выкл on white.
                If Mid(myByte, 8 - offs, 1).Equals("0") Then
                    DataGridView_sockets.Item(0, offs).Value = ("Розетка-" & (offs + 1) & ": выкл")
                Else
                    DataGridView_sockets.Item(0, offs).Value = ("Розетка-" & (offs + 1) & ": ВКЛ")
                    DataGridView_sockets.Item(0, offs).Style.BackColor = Color.LightGreen
                End If
            Next

            ' Digits 3-4 feed column 1; the next two blocks take digits 5-6 and 7-8 for columns 2
            ' and 3 in the same way.
            myByte = to_bin("&H" & Mid(row_sockets, 3, 2), 8)
            For offs = 0 To 7
                DataGridView_sockets.Item(1, offs).Value = ""
                DataGridView_sockets.Item(1, offs).Style.BackColor = Color.White
                If Mid(myByte, 8 - offs, 1).Equals("0") Then
                    DataGridView_sockets.Item(1, offs).Value = ("Розетка-" & (offs + 1) & ": выкл")
                Else
                    DataGridView_sockets.Item(1, offs).Value = ("Розетка-" & (offs + 1) & ": ВКЛ")
                    DataGridView_sockets.Item(1, offs).Style.BackColor = Color.LightGreen
                End If
            Next

            myByte = to_bin("&H" & Mid(row_sockets, 5, 2), 8)
            For offs = 0 To 7
                DataGridView_sockets.Item(2, offs).Value = ""
                DataGridView_sockets.Item(2, offs).Style.BackColor = Color.White
                If Mid(myByte, 8 - offs, 1).Equals("0") Then
                    DataGridView_sockets.Item(2, offs).Value = ("Розетка-" & (offs + 1) & ": выкл")
                Else
                    DataGridView_sockets.Item(2, offs).Value = ("Розетка-" & (offs + 1) & ": ВКЛ")
                    DataGridView_sockets.Item(2, offs).Style.BackColor = Color.LightGreen
                End If
            Next

            myByte = to_bin("&H" & Mid(row_sockets, 7, 2), 8)
            For offs = 0 To 7
                DataGridView_sockets.Item(3, offs).Value = ""
                DataGridView_sockets.Item(3, offs).Style.BackColor = Color.White
                If Mid(myByte, 8 - offs, 1).Equals("0") Then
                    DataGridView_sockets.Item(3, offs).Value = ("Розетка-" & (offs + 1) & ": выкл")
                Else
                    DataGridView_sockets.Item(3, offs).Value = ("Розетка-" & (offs + 1) & ": ВКЛ")
                    DataGridView_sockets.Item(3, offs).Style.BackColor = Color.LightGreen
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints one expansion board, numbered 1..4 by ext_board, into a pair of
    ''' DataGridView_ext_board columns from an 8-hex-digit field. Digits 1-2 are a configuration
    ''' byte, digits 3-6 hold two-bit input codes, and digits 7-8 hold output bits. Every row of
    ''' both columns is blanked and set to white before drawing, so channels the configuration
    ''' excludes end up empty.
    ''' </summary>
    Private Sub plot_ext_board(ByVal ext_board As Integer, ByVal row_board As String)
        Try
            Dim myBytes As String
            myBytes = to_bin("&H" & Mid(row_board, 1, 2), 8)
            ' The two lowest bits of the configuration byte select a mode: 00 draws channels 1-4
            ' in both columns, 01 draws all eight outputs, and 10 draws all eight inputs; no
            ' branch below tests for 11, so that mode draws no outputs and only the inputs that
            ' vxod1 enables.
            Dim work As String = Mid(myBytes, 7, 2)
            ' Bits 5..2 of the configuration byte: character 4 of vxod1 is bit 2 and marks channel
            ' 5 as an input, and character 1 is bit 5 and marks channel 8.
            Dim vxod1 As String = Mid(myBytes, 3, 4)

            Dim is_vxod As Boolean
            Dim offs As Integer

            myBytes = to_bin("&H" & Mid(row_board, 7, 2), 8)

            'выходы
            For offs = 0 To 7
                ' Board n uses column 2n-2 for inputs and 2n-1 for outputs, e.g. board 3 draws
                ' inputs in column 4 and outputs in column 5; ext_board 0 gives a negative column
                ' index, and the resulting exception ends the method silently.
                DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, offs).Value = ""
                DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, offs).Style.BackColor = Color.White
                ' Outputs are drawn for channels 1-4 in mode 00 and for every channel in mode 01;
                ' modes 10 and 11 leave the output column blank.
                If (work.Equals("00") And offs < 4) Or work.Equals("01") Then
                    If Mid(myBytes, 8 - offs, 1).Equals("0") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, offs).Value = ("Выход-" & (offs + 1) & ": выкл")
                    Else
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, offs).Value = ("Выход-" & (offs + 1) & ": ВКЛ")
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, offs).Style.BackColor = Color.LightGreen
                    End If
                End If
            Next

            'входы
            myBytes = to_bin("&H" & Mid(row_board, 3, 4), 16)
            ' An input cell is drawn when the mode is 10, when the mode is 00 and the channel is
            ' 1-4, or when the channel is 5-8 and its vxod1 bit is set, whatever the mode.
            For offs = 0 To 7
                DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Value = ""
                DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Style.BackColor = Color.White
                is_vxod = False
                If work.Equals("10") Then is_vxod = True
                If work.Equals("00") And offs < 4 Then is_vxod = True

                If offs > 3 Then
                    ' offs 4..7 map to characters 4..1 of vxod1. Example: configuration byte "11"
                    ' (00010001) gives mode 01 and vxod1 "0100", so channel 7 is drawn as an input
                    ' while also appearing as an output.
                    If Mid(vxod1, 4 - (offs - 4), 1).Equals("1") Then
                        is_vxod = True
                    End If
                End If

                If is_vxod Then
                    ' The two-bit code is decoded as in plot_ext0_board: 00 is vxod_ok on green,
                    ' 01 is vxod_no on red, and 10 or 11 is vxod_no with KZ or OBRIV on light
                    ' pink. The text comes from ext_vxod_cfg indexed by board 0..3 and channel.
                    If Mid(myBytes, 16 - (offs * 2) - 1, 2).Equals("00") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Value = ext_vxod_cfg(ext_board - 1, offs).vxod_ok
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Style.BackColor = Color.LightGreen
                    End If
                    If Mid(myBytes, 16 - (offs * 2) - 1, 2).Equals("01") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Value = ext_vxod_cfg(ext_board - 1, offs).vxod_no
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Style.BackColor = Color.Red
                    End If

                    If Mid(myBytes, 16 - (offs * 2) - 1, 2).Equals("10") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Value = ext_vxod_cfg(ext_board - 1, offs).vxod_no & " KZ"
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Style.BackColor = Color.LightPink
                    End If

                    If Mid(myBytes, 16 - (offs * 2) - 1, 2).Equals("11") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Value = ext_vxod_cfg(ext_board - 1, offs).vxod_no & " OBRIV"
                        DataGridView_ext_board.Item(2 * (ext_board - 1), offs).Style.BackColor = Color.LightPink
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles at most one queued message per tick, so a burst of n messages takes n ticks to show.
    ''' Tick runs on the UI thread, so processMessage may update controls directly. Unlike the
    ''' plot methods, errors here are shown in a message box, which repeats on every tick while the
    ''' cause persists.
    ''' </summary>
    Private Sub Timer_check_data_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_check_data.Tick

        Try
            Dim arr() As Object
            ' An empty queue skips message handling, but the connection label below is still
            ' refreshed on every tick.
            If DataQueue.Count > 0 Then
                ' Each queued item must be an array with at least four elements, and its first
                ' four are passed on as the message arguments.
                arr = DataQueue.Dequeue
                processMessage(arr(0), arr(1), arr(2), arr(3))
            End If
            ' The number of clients goes into placeholder {0}; the server address and port are
            ' joined into the format string as plain text.
            Label_connection.Text = String.Format("{0} соединений на ТСР-сервер " & online_server & ", порт " & online_server_port, clients.Count)

        Catch ex As Exception
            ' Exceptions from processMessage and from the label update both end up here.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ' Пакет состояния прибора без скобок, поля через запятую:
    '  0 IMEI; 1 связь с прибором ("1");
    '  2 флаги, 2 hex: бит 0 - охрана, бит 1 - тампер, бит 2 - сеть 220 В;
    '  3 плата ext-0, 12 hex (plot_ext0_board); 4 розетки, 8 hex (plot_sockets);
    '  5..8 платы расширения 1..4, по 8 hex (plot_ext_board);
    '  9..16 термодатчики 1..8, по 2 hex (Calc_T, "80" - нет датчика);
    '  17..19 АЦП 1..3, по 3 hex (0..FFF);
    '  20 последний код радиоприемника; 21 вес, 8 hex (Calc_weight).
    ' Пустое или неверное поле оставляет свою индикацию как есть.
    Private Sub RefreshGUI(ByVal data As String)
        ' Fields are located only by position, so each index below must match the packet layout;
        ' indexes past the end of the packet simply fail is_hex.
        Dim f() As String = Split(data, ",")
        ' Array order matches field order, so termo(i) takes field 9 + i and adc(i) takes field 17
        ' + i.
        Dim termo() As Label = {Label_termo_1_state, Label_termo_2_state, Label_termo_3_state, Label_termo_4_state, Label_termo_5_state, Label_termo_6_state, Label_termo_7_state, Label_termo_8_state}
        Dim adc() As Label = {Label_adc1, Label_adc2, Label_adc3}
        ' The Mid calls read the binary string with character 8 as bit 0, character 7 as bit 1 and
        ' character 6 as bit 2; e.g. flags "05" show guard on, tamper normal and mains present.
        If is_hex(f, 2, 2) Then
            Dim flags As String = hex_8bits(f(2))
            Label_ohrana_state.Text = If(Mid(flags, 8, 1) = "1", "Охрана: ВКЛ", "Охрана: выкл")
            Label_tamper_state.Text = If(Mid(flags, 7, 1) = "1", "Тампер: ТРЕВОГА", "Тампер: норма")
            Label_220_state.Text = If(Mid(flags, 6, 1) = "1", "220В: есть", "220В: нет")
        End If
        ' Each field must have exactly the length its plot method indexes into, so a shorter or
        ' longer value is skipped rather than partly decoded.
        If is_hex(f, 3, 12) Then plot_ext0_board(f(3))
        If is_hex(f, 4, 8) Then plot_sockets(f(4))
        ' Fields 5..8 go to boards 1..4, so field 4 + i pairs with board i.
        For i = 1 To 4
            If is_hex(f, 4 + i, 8) Then plot_ext_board(i, f(4 + i))
        Next
        For i = 0 To 7
            ' Each valid sensor field replaces its label with the text Calc_T returns; an absent
            ' or malformed field keeps the previous reading.
            If is_hex(f, 9 + i, 2) Then termo(i).Text = "Термо-" & (i + 1) & ": " & Calc_T(f(9 + i))
        Next
        For i = 0 To 2
            ' The three hex digits are parsed as base 16, scaled by opora / max_adc and rounded to
            ' two decimals; e.g. "800" is 2048, shown as 2048 * opora / max_adc volts. The is_hex
            ' check means Convert.ToInt32 always gets valid input here.
            If is_hex(f, 17 + i, 3) Then adc(i).Text = "ADC" & (i + 1) & ": " & Math.Round(Convert.ToInt32(f(17 + i), 16) * opora / max_adc, 2) & " В"
        Next
        ' The radio code is not checked for hex or length; any non-empty text is shown as is, and
        ' Timer_rf_data is enabled again on each arrival.
        If f.Length > 20 AndAlso f(20) <> "" Then
            Label_rf_data.Text = "Радиоприемник: " & f(20)
            Timer_rf_data.Enabled = True
        End If
        ' Field 21 must be exactly eight hex digits before Calc_weight is called, and its text
        ' replaces Label_current_data.
        If is_hex(f, 21, 8) Then Label_current_data.Text = Calc_weight(f(21))
    End Sub

    ''' <summary>
    ''' Returns False when the packet has no field n; otherwise it returns whether field n is
    ''' exactly len hex digits in either case. With len 12 the pattern is ^[0-9A-Fa-f]{12}$, so
    ''' "00060000FFFF" passes while "6" or "0x06" fails.
    ''' </summary>
    Private Function is_hex(ByVal f() As String, ByVal n As Integer, ByVal len As Integer) As Boolean
        Return f.Length > n AndAlso System.Text.RegularExpressions.Regex.IsMatch(f(n), "^[0-9A-Fa-f]{" & len & "}$")
    End Function

#Region "Design elements"
#End Region
End Class
