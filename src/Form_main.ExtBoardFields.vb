' Copies each edit made in the main form's expansion-board pages into in-memory configuration
' records: ext0_vyxod_cfg and ext0_vxod_cfg, indexed by sensor - 1, and ext_vxod_cfg and
' ext_vyxod_cfg, indexed by board - 1 and sensor - 1. Every handler writes to the record picked by
' the current sensor (and board) value at the moment its event fires, so those values decide where
' any change to a control lands, whether the user or other code made it. Several handlers change
' other controls by setting Checked, Text or SelectedIndex. Those changes raise further handlers
' in this class, so one selection can write several fields of the same record. Text handlers
' filter their box and assign the corrected text back, which raises the same handler again on the
' shorter text. The activation handlers also recolour paired TreeView_Config entries.
Option Strict Off
Option Explicit On

Imports System.IO.Ports


Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region " OUT EXT0 "

    ''' <summary>
    ''' Stores the chosen function for the current ext0 output, then shows or hides the captions,
    ''' the eight group boxes and the pulse length to suit it. An index of -1 (no selection) takes
    ''' the Else branch, and because none of the inner tests match, everything simply stays visible.
    ''' </summary>
    Private Sub ComboBox_out_function_ext0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out_function_ext0.SelectedIndexChanged
        'out - 
        Try
            ' Written before any control is touched, so the function is kept even if a later line
            ' throws into the Catch.
            ext0_vyxod_cfg(sensor - 1).func = ComboBox_out_function_ext0.SelectedIndex
            ' Functions 7 and 8 use neither groups nor pulse length, so every group-related
            ' control is hidden.
            If ComboBox_out_function_ext0.SelectedIndex = 7 Or ComboBox_out_function_ext0.SelectedIndex = 8 Then 'Управляющий выход 
                Label_wired_vxod_ext0.Visible = False
                Label_output_group_armed_ext0.Visible = False
                Label_output_group_trevoga_ext0.Visible = False
                Label_check_group_ext0.Visible = False
                CheckBox_output_gr1_ext0.Visible = False
                CheckBox_output_gr2_ext0.Visible = False
                CheckBox_output_gr3_ext0.Visible = False
                CheckBox_output_gr4_ext0.Visible = False
                CheckBox_output_gr5_ext0.Visible = False
                CheckBox_output_gr6_ext0.Visible = False
                CheckBox_output_gr7_ext0.Visible = False
                CheckBox_output_gr8_ext0.Visible = False
                ' Unchecking a box raises its CheckedChanged handler below, which clears the
                ' matching group flag for this output. A box that is already unchecked raises
                ' nothing.
                CheckBox_output_gr1_ext0.Checked = False
                CheckBox_output_gr2_ext0.Checked = False
                CheckBox_output_gr3_ext0.Checked = False
                CheckBox_output_gr4_ext0.Checked = False
                CheckBox_output_gr5_ext0.Checked = False
                CheckBox_output_gr6_ext0.Checked = False
                CheckBox_output_gr7_ext0.Checked = False
                CheckBox_output_gr8_ext0.Checked = False



                Label_output_len_ext0.Visible = False
                TextBox_output_len_ext0.Visible = False
                ' Assigning "0" raises TextBox_output_len_ext0_TextChanged, which stores pulse_len
                ' 0 for this output.
                TextBox_output_len_ext0.Text = "0"
            Else
                ' Every index other than 7 and 8, including -1, first makes everything visible.
                ' The branches below then hide what each function does not use.
                Label_wired_vxod_ext0.Visible = True
                Label_output_group_armed_ext0.Visible = True
                Label_output_group_trevoga_ext0.Visible = True
                Label_check_group_ext0.Visible = True
                CheckBox_output_gr1_ext0.Visible = True
                CheckBox_output_gr2_ext0.Visible = True
                CheckBox_output_gr3_ext0.Visible = True
                CheckBox_output_gr4_ext0.Visible = True
                CheckBox_output_gr5_ext0.Visible = True
                CheckBox_output_gr6_ext0.Visible = True
                CheckBox_output_gr7_ext0.Visible = True
                CheckBox_output_gr8_ext0.Visible = True
                Label_output_len_ext0.Visible = True
                TextBox_output_len_ext0.Visible = True
                ' Tips default to group numbering. Only function 6 renames them to input numbering
                ' further down.
                Dim temp As String = "Группа-"
                ToolTip1.SetToolTip(CheckBox_output_gr1_ext0, temp & "1")
                ToolTip1.SetToolTip(CheckBox_output_gr2_ext0, temp & "2")
                ToolTip1.SetToolTip(CheckBox_output_gr3_ext0, temp & "3")
                ToolTip1.SetToolTip(CheckBox_output_gr4_ext0, temp & "4")
                ToolTip1.SetToolTip(CheckBox_output_gr5_ext0, temp & "5")
                ToolTip1.SetToolTip(CheckBox_output_gr6_ext0, temp & "6")
                ToolTip1.SetToolTip(CheckBox_output_gr7_ext0, temp & "7")
                ToolTip1.SetToolTip(CheckBox_output_gr8_ext0, temp & "8")
                ' Worked case: index 5 keeps the alarm-group caption and the length visible and
                ' hides the armed, check-group and input captions. The group boxes stay visible
                ' from the block above.
                If ComboBox_out_function_ext0.SelectedIndex = 0 Or ComboBox_out_function_ext0.SelectedIndex = 5 Then 'трево выход "Тревога" 
                    Label_output_group_trevoga_ext0.Visible = True
                    Label_output_len_ext0.Visible = True
                    TextBox_output_len_ext0.Visible = True
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Function 1 hides the length, but the text and the stored pulse_len keep their
                ' values, unlike functions 7 and 8.
                If ComboBox_out_function_ext0.SelectedIndex = 1 Then 'отображение охраны
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = True
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = False

                End If
                ' Indexes 2, 3 and 4 share one layout: the check-group caption plus the length.
                If ComboBox_out_function_ext0.SelectedIndex = 2 _
                    Or ComboBox_out_function_ext0.SelectedIndex = 3 _
                    Or ComboBox_out_function_ext0.SelectedIndex = 4 Then 'состояние группы 
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = True
                    TextBox_output_len_ext0.Visible = True
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = True
                    Label_wired_vxod_ext0.Visible = False

                End If
                ' Function 9 shows the check-group caption without the length.
                If ComboBox_out_function_ext0.SelectedIndex = 9 Then 'Неисправность группы 
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = True
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Function 6 ties the eight boxes to inputs: the input caption shows and the tips
                ' are rewritten. The boxes still write group(0) to group(7) through their
                ' handlers.
                If ComboBox_out_function_ext0.SelectedIndex = 6 Then
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = True
                    temp = "Вход-"
                    ToolTip1.SetToolTip(CheckBox_output_gr1_ext0, temp & "1")
                    ToolTip1.SetToolTip(CheckBox_output_gr2_ext0, temp & "2")
                    ToolTip1.SetToolTip(CheckBox_output_gr3_ext0, temp & "3")
                    ToolTip1.SetToolTip(CheckBox_output_gr4_ext0, temp & "4")
                    ToolTip1.SetToolTip(CheckBox_output_gr5_ext0, temp & "5")
                    ToolTip1.SetToolTip(CheckBox_output_gr6_ext0, temp & "6")
                    ToolTip1.SetToolTip(CheckBox_output_gr7_ext0, temp & "7")
                    ToolTip1.SetToolTip(CheckBox_output_gr8_ext0, temp & "8")
                End If
            End If
        Catch ex As Exception
            ' Any exception, for example sensor pointing outside the array, is shown to the user.
            ' The layout is left as far as it had got.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only the leading run of digits and stores it as pulse_len. Example: typing "12a4"
    ''' stops the scan at position 3 and rewrites the box to "12"; that assignment raises this
    ''' handler again, which stores 12. With "a12" the very first character fails, so the box
    ''' becomes "0".
    ''' </summary>
    Private Sub TextBox_output_len_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_output_len_ext0.TextChanged
        'out - 
        Try
            Dim count_i As Integer
            Dim data_in As String
            Dim data_len As Integer
            data_in = TextBox_output_len_ext0.Text
            If data_in <> "" Then
                data_len = Len(data_in)
                For count_i = 1 To data_len
                    ' Each character is checked against the ten digits one by one, so signs,
                    ' spaces and decimal points all end the scan.
                    If Mid(data_in, count_i, 1) <> "0" And Mid(data_in, count_i, 1) <> "1" And Mid(data_in, count_i, 1) <> "2" And Mid(data_in, count_i, 1) <> "3" And Mid(data_in, count_i, 1) <> "4" And Mid(data_in, count_i, 1) <> "5" And Mid(data_in, count_i, 1) <> "6" And Mid(data_in, count_i, 1) <> "7" And Mid(data_in, count_i, 1) <> "8" And Mid(data_in, count_i, 1) <> "9" Then
                        data_in = Mid(data_in, 1, count_i - 1)
                        If count_i = 1 Then data_in = "0"
                        TextBox_output_len_ext0.Text = data_in
                        Exit For
                    End If
                Next count_i
                If data_in = "" Then
                    TextBox_output_len_ext0.Text = "0"
                Else
                    ' The pulse length must fit in 16 bits, so anything above 65535 (&HFFFF)
                    ' resets to "0" and "70000" stores 0, as does a digit run too long for Integer.
                    If CDbl(data_in) > &HFFFF Then TextBox_output_len_ext0.Text = "0"
                End If
            Else
                ' An empty box becomes "0". The re-raised handler stores 0, and the line below
                ' stores 0 again.
                If data_in = "" Then TextBox_output_len_ext0.Text = "0"
            End If

            ' Reads the box back rather than data_in, so whatever the corrections above wrote into
            ' the box is what gets stored.
            ext0_vyxod_cfg(sensor - 1).pulse_len = CInt(TextBox_output_len_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_invert_output_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_invert_output_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).invert = CheckBox_invert_output_ext0.Checked
    End Sub

    ''' <summary>
    ''' Box n writes group(n - 1) of the output record. The eight handlers differ only in that
    ''' index.
    ''' </summary>
    Private Sub CheckBox_output_gr1_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr1_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(0) = CheckBox_output_gr1_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr2_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr2_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(1) = CheckBox_output_gr2_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr3_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr3_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(2) = CheckBox_output_gr3_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr4_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr4_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(3) = CheckBox_output_gr4_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr5_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr5_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(4) = CheckBox_output_gr5_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr6_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr6_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(5) = CheckBox_output_gr6_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr7_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr7_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(6) = CheckBox_output_gr7_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr8_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr8_ext0.CheckedChanged
        'out - 
        ext0_vyxod_cfg(sensor - 1).group(7) = CheckBox_output_gr8_ext0.Checked
    End Sub

    ''' <summary>
    ''' Stores activate and recolours two tree entries for the same sensor in opposite colours. When
    ''' active, the entry under top node 1 turns gray and the one under node 5, child 8, turns
    ''' black. When inactive, the colours are reversed.
    ''' </summary>
    Private Sub CheckBox_ext0_out_active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ext0_out_active.CheckedChanged

        ext0_vyxod_cfg(sensor - 1).activate = CheckBox_ext0_out_active.Checked
        If CheckBox_ext0_out_active.Checked Then

            TreeView_Config.Nodes(1).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes(5).Nodes(8).Nodes(sensor - 1).ForeColor = Drawing.Color.Black

        Else

            TreeView_Config.Nodes(1).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes(5).Nodes(8).Nodes(sensor - 1).ForeColor = Drawing.Color.Gray

        End If

    End Sub

    ''' <summary>
    ''' Writes the negation of its own box into the same ext0_vyxod_cfg activate field and paints
    ''' the same two nodes. Checking this box therefore has the same effect as unchecking
    ''' CheckBox_ext0_out_active, and whichever box changed last decides the stored value.
    ''' </summary>
    Private Sub CheckBox_in_active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_in_active.CheckedChanged

        ext0_vyxod_cfg(sensor - 1).activate = Not CheckBox_in_active.Checked
        If Not CheckBox_in_active.Checked Then

            TreeView_Config.Nodes(1).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes(5).Nodes(8).Nodes(sensor - 1).ForeColor = Drawing.Color.Black

        Else

            TreeView_Config.Nodes(1).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes(5).Nodes(8).Nodes(sensor - 1).ForeColor = Drawing.Color.Gray

        End If

    End Sub

    ''' <summary>
    ''' Input counterpart, writing ext0_vxod_cfg activate. When active, the entry under node 5 turns
    ''' gray and the one under node 1, child 10, turns black.
    ''' </summary>
    Private Sub CheckBox_ext0_in_active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ext0_in_active.CheckedChanged

        ext0_vxod_cfg(sensor - 1).activate = CheckBox_ext0_in_active.Checked
        If CheckBox_ext0_in_active.Checked Then

            TreeView_Config.Nodes(5).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes(1).Nodes(10).Nodes(sensor - 1).ForeColor = Drawing.Color.Black

        Else

            TreeView_Config.Nodes(5).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes(1).Nodes(10).Nodes(sensor - 1).ForeColor = Drawing.Color.Gray

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the handler above with the box's value negated, writing the same ext0_vxod_cfg field
    ''' and recolouring the same two nodes.
    ''' </summary>
    Private Sub CheckBox_out_active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_out_active.CheckedChanged

        ext0_vxod_cfg(sensor - 1).activate = Not CheckBox_out_active.Checked
        If Not CheckBox_out_active.Checked Then

            TreeView_Config.Nodes(5).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes(1).Nodes(10).Nodes(sensor - 1).ForeColor = Drawing.Color.Black

        Else

            TreeView_Config.Nodes(5).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes(1).Nodes(10).Nodes(sensor - 1).ForeColor = Drawing.Color.Gray

        End If

    End Sub

#End Region

#Region "Обработка signal extender 1"
    ''' <summary>
    ''' Stores the loop type for the current ext0 input and adapts the 24-hour box. The box is
    ''' hidden first, then shown for types 1 and 2 with a caption naming the faults it covers. Type
    ''' 3 and no selection leave the box hidden and the combo's tip unchanged.
    ''' </summary>
    Private Sub ComboBox_vxod_type_ext0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_vxod_type_ext0.SelectedIndexChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).type = ComboBox_vxod_type_ext0.SelectedIndex
        ' Hidden on every change so that switching to type 0 or 3 does not leave it showing. Its
        ' Checked state and the stored kz_obriv_24h are left untouched.
        Me.CheckBox_kz_obriv_24h_ext0.Visible = False
        If (Me.ComboBox_vxod_type_ext0.SelectedIndex = 0) Then 'Без резистора
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика. Тревожные контакты датчика подключаются напрямую к шлейфу (без резистора)")
        End If
        If (Me.ComboBox_vxod_type_ext0.SelectedIndex = 1) Then 'Резистор 3кОм 
            CheckBox_kz_obriv_24h_ext0.Visible = True
            CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ шлейфа"
            ToolTip1.SetToolTip(Me.CheckBox_kz_obriv_24h_ext0, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм.")
        End If
        If (Me.ComboBox_vxod_type_ext0.SelectedIndex = 2) Then 'Резистор 3кОм + параллельно 2кОм 
            CheckBox_kz_obriv_24h_ext0.Visible = True
            CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
            ToolTip1.SetToolTip(Me.CheckBox_kz_obriv_24h_ext0, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно тревожным контактам датчика устанавливается резистор номиналом 2кОм.")
        End If
        If (Me.ComboBox_vxod_type_ext0.SelectedIndex = 3) Then
        End If

    End Sub

    Private Sub CheckBox_kz_obriv_24h_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_kz_obriv_24h_ext0.CheckedChanged
        'Круглосуточный контроль КЗ,ОБРЫВ
        ext0_vxod_cfg(sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h_ext0.Checked

    End Sub

    ''' <summary>
    ''' Limits the normal-state text to codes 32 to 126 and to ext0_len_text characters, then stores
    ''' it as vxod_ok.
    ''' </summary>
    Private Sub TextBox_vxod_ok_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_ok_ext0.TextChanged
        'Вход

        Try
            Dim count_i As Integer
            Dim data_in As String
            Dim data_len As Integer
            Dim code As Integer
            data_in = TextBox_vxod_ok_ext0.Text
            If data_in <> "" Then
                data_len = Len(data_in)
                For count_i = 1 To data_len

                    If Not (Len(data_in) = 0) Then

                        ' Asc takes the code from the system's ANSI code page, not from Unicode.
                        code = Asc(Mid(data_in, count_i, 1))
                        ' The three ranges join into the single span 32 to 126. The first
                        ' character outside it cuts the box text just before it; for example,
                        ' "ab", then a tab, then "c" becomes "ab". Assigning Text raises this
                        ' handler again on the shortened text.
                        If (code >= 32) And (code <= 64) Or (code >= 65) And (code <= 96) Or (code >= 97) And (code <= 126) Then
                        Else
                            TextBox_vxod_ok_ext0.Text = Mid(TextBox_vxod_ok_ext0.Text, 1, count_i - 1)
                        End If
                    End If
                Next

                ' Then comes the length cap: longer text keeps only its first ext0_len_text
                ' characters, and that assignment also re-raises this handler.
                If Len(TextBox_vxod_ok_ext0.Text) > ext0_len_text Then

                    TextBox_vxod_ok_ext0.Text = Mid(TextBox_vxod_ok_ext0.Text, 1, ext0_len_text)

                Else

                End If

            End If
            ' Reads the box after all trimming, so the stored string matches what is shown. An
            ' empty box stores an empty string.
            ext0_vxod_cfg(sensor - 1).vxod_ok = TextBox_vxod_ok_ext0.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub CheckBox_vxod_norma_event_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_norma_event_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).norma_event = CheckBox_vxod_norma_event_ext0.Checked
    End Sub

    Private Sub CheckBox_sms_vxod_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_vxod_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).sms = CheckBox_sms_vxod_ext0.Checked
    End Sub

    Private Sub CheckBox_ring_vxod_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_vxod_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).ring = CheckBox_ring_vxod_ext0.Checked
    End Sub

    ''' <summary>
    ''' Applies the same character filter and length cap as the normal-state text, storing the
    ''' result as vxod_no.
    ''' </summary>
    Private Sub TextBox_vxod_no_ext0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_no_ext0.TextChanged
        'Вход

        Try
            Dim count_i As Integer
            Dim data_in As String
            Dim data_len As Integer
            Dim code As Integer
            data_in = TextBox_vxod_no_ext0.Text
            If data_in <> "" Then
                data_len = Len(data_in)
                For count_i = 1 To data_len

                    If Not (Len(data_in) = 0) Then

                        code = Asc(Mid(data_in, count_i, 1))

                        If (code >= 32) And (code <= 64) Or (code >= 65) And (code <= 96) Or (code >= 97) And (code <= 126) Then
                        Else
                            TextBox_vxod_no_ext0.Text = Mid(TextBox_vxod_no_ext0.Text, 1, count_i - 1)
                        End If
                    End If
                Next

                If Len(TextBox_vxod_no_ext0.Text) > ext0_len_text Then

                    TextBox_vxod_no_ext0.Text = Mid(TextBox_vxod_no_ext0.Text, 1, ext0_len_text)

                Else

                End If

            End If
            ext0_vxod_cfg(sensor - 1).vxod_no = TextBox_vxod_no_ext0.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only indexes 0 and 1 are mapped. Any other index, including -1 when nothing is selected,
    ''' leaves invert unchanged.
    ''' </summary>
    Private Sub ComboBox_invert_ext0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_invert_ext0.SelectedIndexChanged
        'Вход
        If ComboBox_invert_ext0.SelectedIndex = 1 Then ext0_vxod_cfg(sensor - 1).invert = True
        If ComboBox_invert_ext0.SelectedIndex = 0 Then ext0_vxod_cfg(sensor - 1).invert = False
    End Sub

    ''' <summary>
    ''' Stores the mode and picks tips. The mode combo gets a description per mode, and the delay
    ''' box and its label share one tip chosen by mode.
    ''' </summary>
    Private Sub ComboBox_vxod_mode_ext0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_vxod_mode_ext0.SelectedIndexChanged
        'Вход
        Dim vxod_delay As String = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
        Dim vxod_delay_push As String = "Установить задержку постановки на охрану этим входом."
        ' Default delay tip, kept for mode 1 and for any index outside 0 to 4. Mode 0 replaces it
        ' with the alarm-delay text, and modes 2 to 4 with the arming-delay text.
        Dim vxod_delay_shield As String = "Никак не влияет в этом режиме"
        ext0_vxod_cfg(sensor - 1).mode = ComboBox_vxod_mode_ext0.SelectedIndex

        If (ComboBox_vxod_mode_ext0.SelectedIndex = 0) Then 'Охранный вход
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "Охранный вход")
            vxod_delay_shield = vxod_delay
        End If
        If (ComboBox_vxod_mode_ext0.SelectedIndex = 1) Then
            ' Mode 1 takes its tip from Language_set, while the other modes use literal strings.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, Language_set.Wired_Input_tooltip_2)
        End If
        If (ComboBox_vxod_mode_ext0.SelectedIndex = 2) Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При переходе входа в состояние НОРМА происходит постановка на охрану указанных Групп, при ТРЕВОГА - снятие с охраны")
            vxod_delay_shield = vxod_delay_push

        End If

        If (ComboBox_vxod_mode_ext0.SelectedIndex = 3) Then
            vxod_delay_shield = vxod_delay_push
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При переходе входа в состояние ТРЕВОГА происходит постановка на охрану указанных Групп, при НОРМА - снятие с охраны")
        End If
        If (ComboBox_vxod_mode_ext0.SelectedIndex = 4) Then
            vxod_delay_shield = vxod_delay_push
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны указанных Групп на противоположенное значение")
        End If
        ' Applied after all the branches so that both controls always get the same text.
        ToolTip1.SetToolTip(Me.TextBox_vxod_delay_ext0, vxod_delay_shield)
        ToolTip1.SetToolTip(Me.Label_vxod_delay_ext0, vxod_delay_shield)
    End Sub

    ''' <summary>
    ''' Input box n writes group(n - 1) of ext0_vxod_cfg. These flags are kept apart from the output
    ''' groups above.
    ''' </summary>
    Private Sub CheckBox_vxod_gr1_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr1_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(0) = CheckBox_vxod_gr1_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr2_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr2_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(1) = CheckBox_vxod_gr2_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr3_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr3_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(2) = CheckBox_vxod_gr3_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr4_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr4_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(3) = CheckBox_vxod_gr4_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr5_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr5_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(4) = CheckBox_vxod_gr5_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr6_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr6_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(5) = CheckBox_vxod_gr6_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr7_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr7_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(6) = CheckBox_vxod_gr7_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr8_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr8_ext0.CheckedChanged
        'Вход
        ext0_vxod_cfg(sensor - 1).group(7) = CheckBox_vxod_gr8_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_silent_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).silent = CheckBox_vxod_silent_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_proxodnoi_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_proxodnoi_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_ext0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_24h_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1)._24h = CheckBox_vxod_24h_ext0.Checked
    End Sub

#End Region

#Region "Платы расширения RS485"
    ' The ext0 twins above, writing ext_vxod_cfg(board - 1, sensor - 1) and
    ' ext_vyxod_cfg(board - 1, sensor - 1).

    Private Sub ComboBox_vxod_type_ext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_vxod_type_ext.SelectedIndexChanged
        ' Both board and sensor are used as 1-based numbers, giving the two-index lookup board -
        ' 1, sensor - 1 in each record array.
        ext_vxod_cfg(board - 1, sensor - 1).type = ComboBox_vxod_type_ext.SelectedIndex
        ' Loops with resistors offer the 24-hour control: type 1 of the short circuit, types 2 and
        ' 3 of the short circuit and the break.
        CheckBox_kz_obriv_24h_ext.Visible = ComboBox_vxod_type_ext.SelectedIndex > 0
        ' Index 0 leaves the caption as it was, since the box is hidden in that case.
        If ComboBox_vxod_type_ext.SelectedIndex = 1 Then CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ шлейфа"
        If ComboBox_vxod_type_ext.SelectedIndex > 1 Then CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
    End Sub

    Private Sub CheckBox_kz_obriv_24h_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_kz_obriv_24h_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h_ext.Checked
    End Sub

    Private Sub TextBox_vxod_ok_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_ok_ext.TextChanged
        Try
            ' Unlike the ext0 twin, filtering and trimming are left to cut_text, with ext_len_text
            ' as the limit. The box is read back afterwards, so whatever cut_text leaves in it is
            ' what gets stored.
            cut_text(TextBox_vxod_ok_ext, Nothing, ext_len_text)
            ext_vxod_cfg(board - 1, sensor - 1).vxod_ok = TextBox_vxod_ok_ext.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_vxod_no_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_no_ext.TextChanged
        Try
            cut_text(TextBox_vxod_no_ext, Nothing, ext_len_text)
            ext_vxod_cfg(board - 1, sensor - 1).vxod_no = TextBox_vxod_no_ext.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_vxod_delay_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_delay_ext.TextChanged
        Try
            ' The return value of cut_number is stored directly. The delay, filter, timeout and
            ' pulse-length handlers differ only in the two string arguments and the last value:
            ' 255 for the first three, &HFFFF for pulse length.
            ext_vxod_cfg(board - 1, sensor - 1).delay = cut_number(TextBox_vxod_delay_ext, "0", "0", 255)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_filtr_len_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_len_ext.TextChanged
        Try
            ' Filter passes "1" and "10" as its string arguments, where delay passes "0" twice.
            ext_vxod_cfg(board - 1, sensor - 1).filtr = cut_number(TextBox_filtr_len_ext, "1", "10", 255)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox_vxod_timeout_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_timeout_ext.TextChanged
        Try
            ' Timeout passes "30" for both string arguments.
            ext_vxod_cfg(board - 1, sensor - 1).timeout = cut_number(TextBox_vxod_timeout_ext, "30", "30", 255)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_vxod_norma_event_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_norma_event_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).norma_event = CheckBox_vxod_norma_event_ext.Checked
    End Sub

    Private Sub CheckBox_sms_vxod_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_vxod_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).sms = CheckBox_sms_vxod_ext.Checked
    End Sub

    Private Sub CheckBox_ring_vxod_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_vxod_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).ring = CheckBox_ring_vxod_ext.Checked
    End Sub

    Private Sub ComboBox_invert_ext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_invert_ext.SelectedIndexChanged
        ' As in the ext0 twin, any index other than 0 or 1 leaves invert as it was.
        If ComboBox_invert_ext.SelectedIndex = 1 Then ext_vxod_cfg(board - 1, sensor - 1).invert = True
        If ComboBox_invert_ext.SelectedIndex = 0 Then ext_vxod_cfg(board - 1, sensor - 1).invert = False
    End Sub

    Private Sub ComboBox_vxod_mode_ext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_vxod_mode_ext.SelectedIndexChanged
        ' Unlike the ext0 twin, changing the mode here sets no tooltips.
        ext_vxod_cfg(board - 1, sensor - 1).mode = ComboBox_vxod_mode_ext.SelectedIndex
    End Sub

    Private Sub CheckBox_vxod_gr_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_gr1_ext.CheckedChanged, _
        CheckBox_vxod_gr2_ext.CheckedChanged, CheckBox_vxod_gr3_ext.CheckedChanged, CheckBox_vxod_gr4_ext.CheckedChanged, CheckBox_vxod_gr5_ext.CheckedChanged, _
        CheckBox_vxod_gr6_ext.CheckedChanged, CheckBox_vxod_gr7_ext.CheckedChanged, CheckBox_vxod_gr8_ext.CheckedChanged
        ' One handler serves all eight boxes: gr_index maps the raising box to its slot. Because
        ' sender is an Object, sender.Checked is resolved at run time, which Option Strict Off
        ' allows.
        ext_vxod_cfg(board - 1, sensor - 1).group(gr_index(sender)) = sender.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_silent_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).silent = CheckBox_vxod_silent_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_proxodnoi_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_proxodnoi_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_24h_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1)._24h = CheckBox_vxod_24h_ext.Checked
    End Sub

    ''' <summary>
    ''' Stores the function, then shows the controls it uses, as the built-in output and the ext0
    ''' twin do: 0, 5 and 9 take a schedule (the others reset it to its first item); 7 and 8 hide and
    ''' clear the groups and the length; 0 and 5 show the alarm-group caption and the length, 1 the
    ''' armed-group caption, 2 to 4 the check-group caption and the length, 9 the check-group
    ''' caption, 6 the input caption with "Вход-n" tips on the boxes; no selection shows all.
    ''' </summary>
    Private Sub ComboBox_out_function_ext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out_function_ext.SelectedIndexChanged
        Try
            ' Each flag is worked out once from f. Example, f = 2: timetable is false, so the
            ' schedule combo resets to item 0; used and length are true; the alarm, armed and
            ' input captions hide, and only the check-group caption shows.
            Dim f As Integer = ComboBox_out_function_ext.SelectedIndex
            Dim timetable As Boolean = (f = 0 Or f = 5 Or f = 9)
            Dim used As Boolean = Not (f = 7 Or f = 8)
            Dim length As Boolean = used And Not (f = 1 Or f = 6 Or f = 9)
            ' Stored before the controls change, because the resets below raise other handlers
            ' that write into the same board and sensor record.
            ext_vyxod_cfg(board - 1, sensor - 1).func = f
            Label_output_timetable_ext.Visible = timetable
            ComboBox_output_timetable_ext.Visible = timetable
            ' Changing the index raises ComboBox_output_timetable_ext_SelectedIndexChanged, which
            ' stores timetable 0. If the combo already shows item 0, no event fires and the stored
            ' value stays as it is.
            If Not timetable Then ComboBox_output_timetable_ext.SelectedIndex = 0
            Label_output_group_trevoga_ext.Visible = used And Not ((f >= 1 And f <= 4) Or f = 6 Or f = 9)
            Label_output_group_armed_ext.Visible = used And Not (f = 0 Or (f >= 2 And f <= 6) Or f = 9)
            Label_check_group_ext.Visible = used And Not (f = 0 Or f = 1 Or f = 5 Or f = 6)
            Label_wired_vxod_ext.Visible = used And Not ((f >= 0 And f <= 5) Or f = 9)
            Label_output_len_ext.Visible = length
            TextBox_output_len_ext.Visible = length
            For i As Integer = 1 To 8
                ' The boxes are found by the built name, so renaming any CheckBox_output_grN_ext
                ' control breaks this lookup.
                Dim box As CheckBox = find_control("CheckBox_output_gr" & i & "_ext")
                box.Visible = used
                If used Then
                    ' For f = 6 the tips read "Вход-1" to "Вход-8". For every other used function
                    ' they read "Группа-1" to "Группа-8".
                    ToolTip1.SetToolTip(box, If(f = 6, "Вход-", "Группа-") & i)
                Else
                    ' Unchecking raises CheckBox_output_gr_ext_CheckedChanged, which clears that
                    ' group flag in the record.
                    box.Checked = False
                End If
            Next
            ' The "0" raises TextBox_output_len_ext_TextChanged, which stores the resulting pulse
            ' length. Functions 1, 6 and 9 only hide the length, so their old text and value
            ' remain.
            If Not used Then TextBox_output_len_ext.Text = "0"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_output_timetable_ext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_output_timetable_ext.SelectedIndexChanged
        ' Also reached when the function handler above resets this combo to item 0.
        ext_vyxod_cfg(board - 1, sensor - 1).timetable = ComboBox_output_timetable_ext.SelectedIndex
    End Sub

    Private Sub TextBox_output_len_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_output_len_ext.TextChanged
        Try
            ' Pulse length allows up to &HFFFF, the same ceiling the ext0 handler checks by hand.
            ext_vyxod_cfg(board - 1, sensor - 1).pulse_len = cut_number(TextBox_output_len_ext, "0", "0", &HFFFF)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_invert_output_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_invert_output_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).invert = CheckBox_invert_output_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr_ext_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr1_ext.CheckedChanged, _
        CheckBox_output_gr2_ext.CheckedChanged, CheckBox_output_gr3_ext.CheckedChanged, CheckBox_output_gr4_ext.CheckedChanged, CheckBox_output_gr5_ext.CheckedChanged, _
        CheckBox_output_gr6_ext.CheckedChanged, CheckBox_output_gr7_ext.CheckedChanged, CheckBox_output_gr8_ext.CheckedChanged
        ' Output counterpart of the shared group handler, writing the group slot from gr_index
        ' into ext_vyxod_cfg.
        ext_vyxod_cfg(board - 1, sensor - 1).group(gr_index(sender)) = sender.Checked
    End Sub

#End Region

End Class
