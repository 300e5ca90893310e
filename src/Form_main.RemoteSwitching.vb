' Event handlers for the main form's configuration and remote-control widgets. Combo boxes and
' check boxes write the chosen value into per-item configuration arrays, indexed by the 1-based
' board or sensor fields, and relabel or recolor TreeView_Config nodes. Clicks on output labels
' and on the sockets and extension-board grids send a command line through connClient, but only
' while client_start is true. That line is built from TextBox_imei and TextBox_code_ and ends in 0
' when the clicked text contains "ВКЛ" and in 9 when it contains "выкл". The timetable grid works
' as a clickable bitmap: on every click its green cells are packed into the bytes of timetable_cfg
' for the current sensor.
Imports System.IO.Ports

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the extension-board type for the current 1-based board and renumbers or blanks the
    ''' leaf nodes under TreeView_Config node 8, in the board's child 1 (inputs, per the comments)
    ''' and child 2 (outputs). Any exception, such as a missing node, is swallowed without a
    ''' message.
    ''' </summary>
    Private Sub ComboBox_ext_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ext_type.SelectedIndexChanged
        Try
            ' Stored before any tree edit, so the choice survives even if a node lookup below
            ' throws.
            ext_board_type(board - 1) = ComboBox_ext_type.SelectedIndex
            If ComboBox_ext_type.SelectedIndex = 0 Then 'Нет платы расширения контроллер М1000
                 ' Node 4 gets the text 5 here and is then blanked by the next loop. The net
                 ' result is inputs 1–4 labelled 1..4 and inputs 5–8 blank; the output loops below
                 ' give the same result.
                 For i = 0 To 4
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(1).Nodes(i).Text = i + 1
                Next
                For i = 4 To 7
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(1).Nodes(i).Text = "" 'Входы
                Next
                For i = 0 To 4
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(2).Nodes(i).Text = i + 1 'Выходы
                Next
                For i = 4 To 7
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(2).Nodes(i).Text = "" 'Выходы
                Next
            End If
            ' Index 1 numbers all eight inputs 1..8 and blanks every output, and index 2 below
            ' does the reverse. Any other index, including -1, only updates ext_board_type.
            If ComboBox_ext_type.SelectedIndex = 1 Then ' плата расширения контроллер бариэр
                For i = 0 To 7 'Входы
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(1).Nodes(i).Text = i + 1
                Next
                For i = 0 To 7 'Выходы
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(2).Nodes(i).Text = ""
                Next
            End If
            If ComboBox_ext_type.SelectedIndex = 2 Then ' плата расширения контроллер иприс
                For i = 0 To 7 'Входы
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(1).Nodes(i).Text = ""
                Next

                For i = 0 To 7 'Выходы
                    TreeView_Config.Nodes(8).Nodes(board - 1).Nodes(2).Nodes(i).Text = i + 1
                Next
            End If

        Catch ex As Exception
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sends a switch command for output 1 depending on the label's current text. Outputs 2–8 below
    ''' follow the same pattern with their own digit. Exceptions are shown in a message box.
    ''' </summary>
    Private Sub Label_output_1_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_1_state.Click
        Dim find As Integer
        Dim search As String
        Try
            ' With no client connection running, the click does nothing.
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            ' InStr returns a 1-based position, or 0 when the text is absent. "ВКЛ" is tested
            ' first, so it wins if both words appear, and a text with neither word sends nothing.
            find = InStr(Label_output_1_state.Text, search)
            If find > 0 Then
                ' For example, with imei 123 and code 0000 the line sent is
                ' "{123/COMMAND:0000*#10;/…}" plus CRLF. The "#1" picks output 1 and the trailing
                ' 0 marks the "ВКЛ" case.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#10;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_1_state.Text, search)
                If find > 0 Then
                    ' The same line, but ending in 9 for the "выкл" case.
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#19;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If

            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_2_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_2_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_2_state.Text, search)
            If find > 0 Then
                ' Output 2 uses #20 for "ВКЛ" and #29 for "выкл".
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#20;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_2_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#29;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_3_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_3_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_3_state.Text, search)
            If find > 0 Then
                ' Output 3 uses #30 and #39.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#30;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_3_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#39;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_4_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_4_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If Not client_start Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_4_state.Text, search)
            If find > 0 Then
                ' Output 4 uses #40 and #49. This handler tests Not client_start, which is
                ' equivalent to the others' = False check.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#40;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_4_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#49;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Label_output_5_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_5_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_5_state.Text, search)
            If find > 0 Then
                ' Output 5 uses #50 and #59.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#50;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_5_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#59;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_6_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_6_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_6_state.Text, search)
            If find > 0 Then
                ' Output 6 uses #60 and #69.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#60;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_6_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#69;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_7_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_7_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_7_state.Text, search)
            If find > 0 Then
                ' Output 7 uses #70 and #79.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#70;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_7_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#79;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub Label_output_8_state_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_output_8_state.Click
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            search = "ВКЛ"
            find = InStr(Label_output_8_state.Text, search)
            If find > 0 Then
                ' Output 8 uses #80 and #89.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#80;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
            Else
                search = "выкл"
                find = InStr(Label_output_8_state.Text, search)
                If find > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#89;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clearing the selection on every change keeps no cell selected, so the grid shows only the
    ''' back colors that CellClick sets.
    ''' </summary>
    Private Sub DataGridView_timetable_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_timetable.SelectionChanged
        Try
            DataGridView_timetable.ClearSelection()
        Catch ex As Exception
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Toggles the clicked cell between LightGreen and White, then rebuilds the whole timetable of
    ''' the current sensor from every cell color. The stored bytes therefore always match the grid
    ''' and do not depend on the click history.
    ''' </summary>
    Private Sub DataGridView_timetable_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_timetable.CellClick

        Dim cell As DataGridViewTextBoxCell
        Dim mass As Integer
        Dim a, b, c As Integer
        Try
            ' A header click gives RowIndex or ColumnIndex -1, and Rows(-1) throws. Like a failed
            ' cast to DataGridViewTextBoxCell, that exception is caught and ignored, so nothing is
            ' toggled or stored.
            cell = DataGridView_timetable.Rows(e.RowIndex).Cells(e.ColumnIndex)


            If (DataGridView_timetable(cell.ColumnIndex, cell.RowIndex).Style.BackColor = Color.LightGreen) Then
                DataGridView_timetable(cell.ColumnIndex, cell.RowIndex).Style.BackColor = Color.White
            Else
                DataGridView_timetable(cell.ColumnIndex, cell.RowIndex).Style.BackColor = Color.LightGreen
            End If

            If ((cell.ColumnIndex = 1) Or (cell.ColumnIndex = 3) Or (cell.ColumnIndex = 5) Or (cell.ColumnIndex = 7)) Then

            End If
            ' Sensors numbered above timetable_simple use the full grid of 7 rows by 48 columns,
            ' giving 42 bytes. Lower numbers use only row 0, columns 0–23, giving 3 bytes.
            If sensor > timetable_simple Then

                For a = 0 To 6
                    For b = 0 To 5
                        mass = 0
                        For c = 0 To 7
                            ' Column c + b*8 sets bit c of byte b in row a. For example, in row 1
                            ' with green columns 16 and 18 (b = 2, c = 0 and 2), mass becomes 1 +
                            ' 4 = 5. The eight bits keep mass within 0..255, so CByte cannot
                            ' overflow.
                            If (DataGridView_timetable((c + (b * 8)), a).Style.BackColor = Color.LightGreen) Then mass = mass + (2 ^ c)
                        Next c
                        ' The row-major index b + a*6 stores that example byte at position 2 + 6 =
                        ' 8, and the last byte of row 6 at 41.
                        timetable_cfg(sensor - 1).timetable((b + (a * 6))) = CByte(mass)
                    Next b
                Next a
            Else
                For b = 0 To 2 '0 1 2
                    mass = 0
                    For c = 0 To 7
                        If (DataGridView_timetable((c + (b * 8)), 0).Style.BackColor = Color.LightGreen) Then mass = mass + (2 ^ c)

                    Next c
                    ' Only bytes 0–2 are written in this layout; any higher entries of the
                    ' sensor's timetable are left unchanged.
                    timetable_cfg(sensor - 1).timetable((b)) = CByte(mass)
                Next b
            End If

            Exit Sub
        Catch ex As Exception
        End Try
        Exit Sub

    End Sub

    ''' <summary>
    ''' Keeps the sockets grid free of a selection highlight, in the same way as the timetable grid.
    ''' </summary>
    Private Sub DataGridView_sockets_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_sockets.SelectionChanged
        Try
            DataGridView_sockets.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A click in columns 0–3 sends a command whose first number is the column plus 5, so 5..8. The
    ''' next number is the 1-based row, followed by 0 or 9 depending on the cell text. Clicks in
    ''' other columns and header clicks send nothing, and errors are ignored.
    ''' </summary>
    Private Sub DataGridView_sockets_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_sockets.CellClick
        Dim cell As DataGridViewTextBoxCell
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            cell = DataGridView_sockets.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If (cell.ColumnIndex = 0) Or (cell.ColumnIndex = 1) Or (cell.ColumnIndex = 2) Or (cell.ColumnIndex = 3) Then
                search = "ВКЛ"
                ' The cell Value is passed to InStr as it is. An empty cell finds neither word, so
                ' nothing is sent.
                find = InStr(cell.Value, search)
                If find > 0 Then
                    ' For example, a click on column 2, row 0 with "ВКЛ" sends "*7#10;". The same
                    ' cell with "выкл" sends "*7#19;".
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*" & (cell.ColumnIndex + 5) & "#" & (cell.RowIndex + 1) & "0;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                Else
                    search = "выкл"
                    find = InStr(cell.Value, search)
                    If find > 0 Then
                        connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*" & (cell.ColumnIndex + 5) & "#" & (cell.RowIndex + 1) & "9;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
        End Try
        Exit Sub
    End Sub

    Private Sub DataGridView_ext_board_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_ext_board.SelectionChanged
        Try
            DataGridView_ext_board.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the odd columns 1, 3, 5 and 7 react. Integer division maps them to group numbers 1..4,
    ''' and the row is sent 1-based with a trailing 0 or 9, in the same way as the sockets grid.
    ''' </summary>
    Private Sub DataGridView_ext_board_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_ext_board.CellClick
        Dim cell As DataGridViewTextBoxCell
        Dim find As Integer
        Dim search As String
        Try
            If client_start = False Then Exit Sub
            cell = DataGridView_ext_board.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If (cell.ColumnIndex = 1) Or (cell.ColumnIndex = 3) Or (cell.ColumnIndex = 5) Or (cell.ColumnIndex = 7) Then
                search = "ВКЛ"
                find = InStr(cell.Value, search)
                If find > 0 Then
                    ' For example, column 5, row 2 with "ВКЛ" gives 5 \ 2 + 1 = 3 and sends
                    ' "*3#30;".
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*" & (cell.ColumnIndex \ 2 + 1) & "#" & (cell.RowIndex + 1) & "0;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                Else
                    search = "выкл"
                    find = InStr(cell.Value, search)
                    If find > 0 Then
                        connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*" & (cell.ColumnIndex \ 2 + 1) & "#" & (cell.RowIndex + 1) & "9;/MIDALIO-CONFIGURATOR" & "}" & vbCrLf)
                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
        End Try
        Exit Sub
    End Sub

    Private Sub DataGridView_ext_board_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_ext_board.CellContentClick
    End Sub

    ''' <summary>
    ''' Index 0 stores False. Every other index stores True, including -1 when the box is cleared.
    ''' </summary>
    Private Sub ComboBox_ds1820_ohlazhdenie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ds1820_ohlazhdenie.SelectedIndexChanged
        If ComboBox_ds1820_ohlazhdenie.SelectedIndex = 0 Then
            termo_cfg(sensor - 1).ohlazhdenie = False
        Else
            termo_cfg(sensor - 1).ohlazhdenie = True
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as the DS1820 box, but written to radio_cfg for the current sensor.
    ''' </summary>
    Private Sub ComboBox_radio_ohlazhdenie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_radio_ohlazhdenie.SelectedIndexChanged
        If ComboBox_radio_ohlazhdenie.SelectedIndex = 0 Then
            radio_cfg(sensor - 1).ohlazhdenie = False
        Else
            radio_cfg(sensor - 1).ohlazhdenie = True
        End If
    End Sub

    ''' <summary>
    ''' The raw SelectedIndex is stored, so an empty selection writes -1.
    ''' </summary>
    Private Sub ComboBox_ibutton_out_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ibutton_out.SelectedIndexChanged
        IButton_cfg(sensor - 1).out = ComboBox_ibutton_out.SelectedIndex
    End Sub

    ''' <summary>
    ''' The raw SelectedIndex is stored here too, with -1 for no selection.
    ''' </summary>
    Private Sub ComboBox_output_timetable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_output_timetable.SelectedIndexChanged
        vyxod_cfg(sensor - 1).timetable = ComboBox_output_timetable.SelectedIndex
    End Sub

    ''' <summary>
    ''' Tamper and ADC1 are kept mutually exclusive, and the tree nodes 1/8 and 10/0 are greyed to
    ''' match. Setting CheckBox_adc1 raises its own handler, which sets this box back to the value
    ''' it already has. Because CheckedChanged fires only on a real change, the two handlers stop
    ''' after one round.
    ''' </summary>
    Private Sub CheckBox_tamper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_tamper.CheckedChanged
        If CheckBox_tamper.Checked = True Then

            CheckBox_adc1.Checked = False
            TreeView_Config.Nodes(1).Nodes(8).ForeColor = Color.Black
            TreeView_Config.Nodes(10).Nodes(0).ForeColor = Color.Gray

        Else
            ' Unchecking tamper turns ADC1 on, so exactly one of the two boxes ends up checked.
            CheckBox_adc1.Checked = True
            TreeView_Config.Nodes(1).Nodes(8).ForeColor = Color.Gray
            TreeView_Config.Nodes(10).Nodes(0).ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the tamper handler. The two handlers must set identical node colors for each
    ''' state, or the final colors will depend on which box was clicked.
    ''' </summary>
    Private Sub CheckBox_adc1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_adc1.CheckedChanged
        If CheckBox_adc1.Checked = True Then
            CheckBox_tamper.Checked = False
            TreeView_Config.Nodes(1).Nodes(8).ForeColor = Color.Gray
            TreeView_Config.Nodes(10).Nodes(0).ForeColor = Color.Black
        Else
            CheckBox_tamper.Checked = True
            TreeView_Config.Nodes(1).Nodes(8).ForeColor = Color.Black
            TreeView_Config.Nodes(10).Nodes(0).ForeColor = Color.Gray
        End If
    End Sub

End Class
