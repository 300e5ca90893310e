Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    'Комментарий: правила именования переменных 
    '"Pult_"-ПУЛЬТ, "Ext0_"- 1-е расширение платы, "Ext1_"-2-е расширение платы, "Ext2_"-3-е расширение платы, "Ext3_"-4-е расширение платы
    '"input_"-проводной вход, "dtmf_"-звонок и нажатия на кнопки в телефоне, "KB_"-клавиатура, "Key_"- брелок, "termo_"-термодатчик, "Reley_"- проводной вход с тестированием
    '"_alarm"- тревожная группа, "_armed"- охранная группа, "_arm_"-взятие-снятие, "_bug"- жучок(мекаюшие вкл-выкл оборудование, не попадает в журнал)

    'ПЕРЕДАВАЕМЫЕ ДАННЫЕ НАСТРОЕК ПО RS-232
    Dim s As String 'Строка забираемых или передоваемых данных
    ''' <summary>
    ''' Declared with Dim at class level, so it is a Private field of Form_main, visible from every
    ''' partial part of the class but not from outside it.
    ''' </summary>
    Dim HEX_data As String 'Строка шестнадцатиричных данных

    '-----------------------ВСЕ СОСТОЯНИЯ УСТРОЙСТВА ПО ПРОВОДАМ-----------------------
    Private Sub Panel_state_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Draws one diode per state label, 26 in all: 8 inputs, 8 outputs, 8 temperature sensors,
        ' tamper and 220 V. The colours come only from the labels, so a diode changes when its
        ' label's ForeColor or BackColor changes and the panel repaints.
        Dim pen_for_draw As New Drawing.Pen(Drawing.Brushes.Black, 1) 'объявляем ручку
        ' One variable is reused for all 52 fills (two per diode, 26 diodes); each assignment
        ' points it at a new SolidBrush built from the current label's colour.
        Dim brush_for_write As SolidBrush
        ' Top edge of the current diode row; STATE_LEFT_POS never changes in this method, so only
        ' this value moves from one diode to the next.
        Dim ypos As Integer
        ' "/" divides as Double, and storing the result in the Integer ypos rounds half to even.
        ' For example, with BLOCK_2_STATE_TOP_POS = 25 the start is 12.5, stored as 12. Every
        ' later step is rounded the same way on the whole sum: with ypos = 12 and DIOD_POS_W = 10,
        ' 12 + 12.5 - 10 = 14.5 is stored as 14.
        ypos = BLOCK_2_STATE_TOP_POS / 2

        '----------------------БЛОК 1-----------------------
        'прорисовка квадратика и зачернение при необходимости
        '1
        brush_for_write = New SolidBrush(Label_input_1_state.ForeColor)
        ' Each diode is three strokes in this order: a full disc in the label's ForeColor, a
        ' 1-pixel black outline, then a disc inset by 2 pixels on every side in the label's
        ' BackColor. The ForeColor stays visible only as a ring about 2 pixels wide. Filling the
        ' inner disc first would let the outer fill cover it. DIOD_POS_W must be larger than 4, or
        ' the inner disc has no size.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        ' The outline uses the same rectangle as the outer fill, so it sits on the disc's edge and
        ' separates the coloured ring from the panel background.
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        ' The inner colour is read from the label at paint time, so whatever last set the label's
        ' BackColor decides the centre of this diode.
        brush_for_write = New SolidBrush(Label_input_1_state.BackColor)
        ' With DIOD_POS_W = 10, the inner disc is 6 by 6 at an offset of (2, 2) from the outer
        ' one, which leaves the ForeColor as a band 2 pixels wide around it.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '2
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' Within a block, each row sits BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W below the one
        ' before. The drawing order must stay inputs, outputs, temperature sensors, then tamper
        ' and 220 V, matching the label order.
        brush_for_write = New SolidBrush(Label_input_2_state.ForeColor)
        ' Example with BLOCK_2_STATE_TOP_POS = 50 and DIOD_POS_W = 10: the start is 25 and the
        ' step is a whole 15, so this second row lands at 40 with no rounding at all.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        ' Each row rebuilds both of its brushes from its own label, so no colour is carried over
        ' from the row above.
        brush_for_write = New SolidBrush(Label_input_2_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '3
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' Continuing that example, the third input row lands at 55; every row is computed from the
        ' one before it, so removing or reordering a row shifts every diode below it.
        brush_for_write = New SolidBrush(Label_input_3_state.ForeColor)
        ' All rows use the same x, STATE_LEFT_POS, so the diodes form one vertical column.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_3_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '4
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' In the same example the fourth input row sits at 70.
        brush_for_write = New SolidBrush(Label_input_4_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_4_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '5
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_input_5_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_5_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '6
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_input_6_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_6_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '7
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_input_7_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_7_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '8
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' The eighth input row ends block 1; in the example it sits at 130, and block 2 starts
        ' counting from this value.
        brush_for_write = New SolidBrush(Label_input_8_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_input_8_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '----------------------БЛОК 2-----------------------
        'прорисовка квадратика и зачернение при необходимости
        '1
        ypos = ypos + BLOCK_3_DOWN_POS
        ' Between blocks the step is BLOCK_3_DOWN_POS, added to the last row's position instead of
        ' the in-block step.
        brush_for_write = New SolidBrush(Label_output_1_state.ForeColor)
        ' If BLOCK_3_DOWN_POS were 30 in the example, the first output row would sit at 130 + 30 =
        ' 160; BLOCK_3_DOWN_POS is added whole, without the halving used for
        ' BLOCK_2_STATE_TOP_POS.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_1_state.BackColor)
        ' Outputs are drawn with the same three strokes as inputs; only the source label differs.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '2
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_2_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_2_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '3
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_3_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_3_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '4
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_4_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_4_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '5
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_5_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_5_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '6
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_6_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_6_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '7
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_output_7_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_7_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '8
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' Last output row; in the example the outputs run 160, 175, 190 and so on up to 265.
        brush_for_write = New SolidBrush(Label_output_8_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_output_8_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '----------------------БЛОК 3-----------------------
        'прорисовка квадратика и зачернение при необходимости
        '1
        ypos = ypos + BLOCK_3_DOWN_POS
        brush_for_write = New SolidBrush(Label_termo_1_state.ForeColor)
        ' First temperature row; in the example it sits at 265 + 30 = 295.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_1_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '2
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_2_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_2_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '3
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_3_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_3_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '4
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_4_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_4_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '5
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_5_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_5_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '6
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_6_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_6_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '7
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        brush_for_write = New SolidBrush(Label_termo_7_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_7_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '8
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' Last temperature row; in the example it sits at 295 + 7 × 15 = 400.
        brush_for_write = New SolidBrush(Label_termo_8_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_termo_8_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        'Тампер
        ypos = ypos + BLOCK_3_DOWN_POS
        ' The tamper row is reached by BLOCK_3_DOWN_POS after the eighth temperature sensor. The
        ' 220 V row follows at the normal in-block step.
        brush_for_write = New SolidBrush(Label_tamper_state.ForeColor)
        ' In the example the tamper row sits at 400 + 30 = 430.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_tamper_state.BackColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка

        '(Общее) Питание сети 220 В.
        ypos = ypos + BLOCK_2_STATE_TOP_POS / 2 - DIOD_POS_W
        ' In the example the 220 V row sits at 445, the lowest diode on the panel.
        brush_for_write = New SolidBrush(Label_220_state.ForeColor)
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
        e.Graphics.DrawEllipse(pen_for_draw, STATE_LEFT_POS, ypos, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        brush_for_write = New SolidBrush(Label_220_state.BackColor)
        ' The 220 V inner disc is the final stroke of every paint, so nothing drawn in this method
        ' can cover it.
        e.Graphics.FillEllipse(brush_for_write, STATE_LEFT_POS + 2, ypos + 2, DIOD_POS_W - 4, DIOD_POS_W - 4) 'зачернение кружка
        ' Disposed only here, after the last outline, so all 26 outlines share this single pen.
        pen_for_draw.Dispose()

    End Sub
    '-----------------------ТЕСТ СВЯЗИ ПО RS232-----------------------
    Private Sub com_protocol_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_check_data.Tick
        'Если обратного ответа от МК не пришло за 1 с то разоединяемся
        Dim com_ans As Integer 'принятые данные
        ' The link check runs only in TX_MODE_COMM_STATUS. In any other mode a tick does nothing
        ' and the timer stays enabled.
        If Mode = TX_MODE_COMM_STATUS Then 'Активный тест связи по RS232
            ' CheckData starts its clock on its own first call rather than when the timer is
            ' enabled; the first tick at least 1000 ms after that yields RESULT_Disconnect_Lost,
            ' and once link_lost_shown is True every call yields 0.
            com_ans = CheckData()
            ' Only RESULT_Disconnect_Lost ends the check. Any other result from CheckData leaves
            ' the timer running for the next tick.
            If com_ans = RESULT_Disconnect_Lost Then
                ' The timer is disabled before the message, so no tick runs while it is shown, and
                ' the port box turns NEGATIV_COLOR. No further checks run until the timer is
                ' enabled again.
                Timer_check_data.Enabled = False 'отключаем таймер
                ' MsgBox with 0 shows only an OK button, and the call blocks this handler until
                ' the user closes it.
                MsgBox("Связь потеряна!", 0, "Ошибка чтения")
                ' Because MsgBox blocks, the port box changes to NEGATIV_COLOR only after the
                ' message has been closed.
                ComboBox_port.BackColor = NEGATIV_COLOR
            End If
        End If

    End Sub
    '-----------------------СЧИТЫВАНИЯ СОСТОЯНИЯ С ПУЛЬТА------------------------------------------
    Private Sub Timer_rf_data_state_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_rf_data.Tick
        ' The live state is refreshed only while Timer_rf_data is enabled; each tick calls
        ' Download_state once.
        Download_state()
    End Sub

    ''' <summary>
    ''' Date.MinValue marks the clock as not started; CheckData replaces it with Now on its first
    ''' call and never sets it back.
    ''' </summary>
    Private link_check_start As Date = Date.MinValue
    ''' <summary>
    ''' Latch that lets CheckData report the loss a single time; while it is True the 1 s test is
    ''' skipped entirely.
    ''' </summary>
    Private link_lost_shown As Boolean = False

    ''' <summary>
    ''' Called on each Timer_check_data tick while the handshake reply is awaited. Gives
    ''' RESULT_Disconnect_Lost once, when no reply came for 1 s, and 0 otherwise.
    ''' </summary>
    Private Function CheckData() As Integer
        ' The start comes from Now, the local wall clock, so a change of system time between ticks
        ' shifts the measured interval.
        If link_check_start = Date.MinValue Then link_check_start = Now
        ' Example: first call at t = 0 s; a call at 0.9 s measures 900 ms and falls through to 0,
        ' while a call at 1.05 s measures 1050 ms and returns the loss code. AndAlso skips the
        ' time test once the latch is set.
        If Not link_lost_shown AndAlso Now.Subtract(link_check_start).TotalMilliseconds >= 1000 Then
            ' Set before returning, so the following tick gets 0 whatever the elapsed time is.
            link_lost_shown = True
            Return RESULT_Disconnect_Lost
        End If
        ' 0 only means that no loss is being reported; the caller compares the result with
        ' RESULT_Disconnect_Lost and nothing else.
        Return 0
    End Function

    ''' <summary>
    ''' Asks the panel for its input states when the cable is open and no other exchange runs;
    ''' ReadData's StateMode branch shows the answer.
    ''' </summary>
    Private Sub Download_state()
        ' Any exception from the checks or from SendCommand ends the call without a message; Mode
        ' keeps the value it had reached, and the next Timer_rf_data tick tries again.
        Try
            ' AndAlso reads port.IsOpen only when COMconnected is True; the Or inside the brackets
            ' evaluates both Mode comparisons. A request goes out only from the idle mode or from
            ' a state exchange already running, so an exchange of any other kind is left
            ' undisturbed.
            If COMconnected AndAlso port.IsOpen AndAlso (Mode = UsbIdleMode Or Mode = StateMode) Then
                ' Mode is switched before sending, so it is already StateMode when the answer
                ' arrives; from then on the StateMode half of the test lets each later tick send
                ' again.
                Mode = StateMode
                ' One request per tick, so the request rate follows the Timer_rf_data interval.
                port.SendCommand(State_Command)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '-----------------------ОТОБРАЖЕНИЕ СОСТОЯНИЙ ВХОДОВ--------------------------
    Private Sub state_port_scan_i(ByVal state_direct_scan As Integer, ByVal state_invert_scan As Integer, ByVal port_address_scan As Integer)
        ' Shows one byte of port states. state_direct_scan and state_invert_scan each hold 8 bits
        ' for ports port_address_scan to port_address_scan + 7.
        Dim b As Integer
        ' Each bit is tested twice per pass, against the direct byte and against the inverted
        ' byte, so one call makes 16 calls to set_color_state_port.
        For i = 0 To 7 Step 1
            ' The mask is 1, 2, 4 up to 128 for i = 0 to 7; the Double from "^" is stored in an
            ' Integer. Bit i belongs to port port_address_scan + i. For example, with address 9
            ' and state_direct_scan = 5, ports 9 and 11 are passed black and ports 10 and 12 to 16
            ' white.
            b = 2 ^ i
            '----------------------------------------ПРЯМОЕ СЧИТЫВАНИЕ ПОРТОВ
            If (state_direct_scan And b) = b Then 'только первый включен?
                ' Addresses below 33 pass 0 as the last argument, and addresses from 33 up pass
                ' EXT0_START_N - 1. The same split is repeated in all four branches and has to be
                ' changed in all of them together.
                If port_address_scan < 33 Then
                    ' Example: address 17 gives ports 17 to 24, all below 33, so every bit of that
                    ' scan takes the branch that passes 0.
                    set_color_state_port(port_address_scan + i, BLACK_SMALL_FONT_COLOR, TRUE, 0)
                Else
                    ' Reached only when port_address_scan is 33 or more, such as the scan at 33
                    ' that covers tamper and 220 V.
                    set_color_state_port(port_address_scan + i, BLACK_SMALL_FONT_COLOR, TRUE, EXT0_START_N - 1)
                End If
            Else
                If port_address_scan < 33 Then
                    ' A clear bit is not skipped: it passes WHITE_SMALL_FONT_COLOR, so a label
                    ' whose ForeColor is that white gets its diode redrawn.
                    set_color_state_port(port_address_scan + i, WHITE_SMALL_FONT_COLOR, TRUE, 0)
                Else
                    set_color_state_port(port_address_scan + i, WHITE_SMALL_FONT_COLOR, TRUE, EXT0_START_N - 1)
                End If
            End If
            '----------------------------------------ОТРИЦАТЕЛЬНОЕ СЧИТЫВАНИЕ ПОРТОВ
            If (state_invert_scan And b) = b Then 'только первый включен?
                If port_address_scan < 33 Then
                    ' Passing False makes set_color_state_line compare the label's BackColor
                    ' instead of its ForeColor. Example: an inverted byte of 1 at address 1
                    ' redraws input 1 only if that label's BackColor equals
                    ' BLACK_SMALL_FONT_COLOR.
                    set_color_state_port(port_address_scan + i, BLACK_SMALL_FONT_COLOR, FALSE, 0)
                Else
                    set_color_state_port(port_address_scan + i, BLACK_SMALL_FONT_COLOR, FALSE, EXT0_START_N - 1)
                End If
            Else
                If port_address_scan < 33 Then
                    set_color_state_port(port_address_scan + i, WHITE_SMALL_FONT_COLOR, FALSE, 0)
                Else
                    set_color_state_port(port_address_scan + i, WHITE_SMALL_FONT_COLOR, FALSE, EXT0_START_N - 1)
                End If
            End If


        Next i
    End Sub
    '-----------------------ЗАЖИГАНИЕ ДИОДОВ В ЗАВИСИМОСТИ ОТ СОСТОЯНИЯ ВХОДОВ-----------------------
    Private Sub set_color_state_port(ByVal port_number As Integer, ByVal color_for_write As Color, ByVal direct_invert As Boolean, ByVal line_for_write As Integer)
        ' Port numbers with no case, such as 25 to 32 or 35 to 100, are ignored without error. A
        ' scan starting at 33 reaches 33 to 40, but only 33 and 34 have labels.
        Select Case port_number
                '-----------------------БЛОК СОСТОЯНИЙ "004"-----------------------
            Case 33 'тампер
                ' Ports 33 and 34 match the two rows that Panel_state_Paint draws after the eighth
                ' temperature sensor.
                set_color_state_line(Label_tamper_state, color_for_write, direct_invert)

            Case 34 '220 В.
                set_color_state_line(Label_220_state, color_for_write, direct_invert)
            ' Ports 1 to 8 map to the same input labels that Panel_state_Paint reads, in the same
            ' order, so a redraw here and a later Paint both take their colours from one label.
            Case 1 'вход АДС-1
                set_color_state_line(Label_input_1_state, color_for_write, direct_invert)
            Case 2 'вход АДС-2
                set_color_state_line(Label_input_2_state, color_for_write, direct_invert)
            Case 3 'вход АДС-3
                set_color_state_line(Label_input_3_state, color_for_write, direct_invert)
            Case 4 'вход АДС-4
                set_color_state_line(Label_input_4_state, color_for_write, direct_invert)
            Case 5 'вход АДС-5
                set_color_state_line(Label_input_5_state, color_for_write, direct_invert)
            Case 6 'вход АДС-6
                set_color_state_line(Label_input_6_state, color_for_write, direct_invert)
            Case 7 'вход АДС-7
                set_color_state_line(Label_input_7_state, color_for_write, direct_invert)
            Case 8 'вход АДС-8
                set_color_state_line(Label_input_8_state, color_for_write, direct_invert)

            ' Ports 9 to 16 go to the output labels; a scan at address 9 covers exactly this run.
            Case 9 'ВЫХОД-1
                set_color_state_line(Label_output_1_state, color_for_write, direct_invert)
            Case 10 'ВЫХОД-2
                set_color_state_line(Label_output_2_state, color_for_write, direct_invert)
            Case 11 'ВЫХОД-3
                set_color_state_line(Label_output_3_state, color_for_write, direct_invert)
            Case 12 'ВЫХОД-4
                set_color_state_line(Label_output_4_state, color_for_write, direct_invert)
            Case 13 'ВЫХОД-5
                set_color_state_line(Label_output_5_state, color_for_write, direct_invert)
            Case 14 'ВЫХОД-6
                set_color_state_line(Label_output_6_state, color_for_write, direct_invert)
            Case 15 'ВЫХОД-7
                set_color_state_line(Label_output_7_state, color_for_write, direct_invert)
            Case 16 'ВЫХОД-8
                set_color_state_line(Label_output_8_state, color_for_write, direct_invert)

            ' Ports 17 to 24 go to the temperature labels; a scan at address 17 covers exactly
            ' this run.
            Case 17 'termo to gr-1
                set_color_state_line(Label_termo_1_state, color_for_write, direct_invert)
            Case 18 'termo to gr-2
                set_color_state_line(Label_termo_2_state, color_for_write, direct_invert)
            Case 19 'termo to gr-3
                set_color_state_line(Label_termo_3_state, color_for_write, direct_invert)
            Case 20 'termo to gr-4
                set_color_state_line(Label_termo_4_state, color_for_write, direct_invert)
            Case 21 'termo to gr-5
                set_color_state_line(Label_termo_5_state, color_for_write, direct_invert)
            Case 22 'termo to gr-6
                set_color_state_line(Label_termo_6_state, color_for_write, direct_invert)
            Case 23 'termo to gr-7
                set_color_state_line(Label_termo_7_state, color_for_write, direct_invert)
            Case 24 'termo to gr-8
                set_color_state_line(Label_termo_8_state, color_for_write, direct_invert)

            ' The four codes in each group case (101, 1001, 2001, 3001 and so on) all land on the
            ' same label. These cases always pass True, so an inverted pass for a group code is
            ' handled as a direct one and only the label's ForeColor is compared.
            Case 101, 1001, 2001, 3001 'пожар
                ' Panel_state_Paint draws none of the group labels below, so their diodes come
                ' from DiodUpdate, placed at each label's own Top.
                set_color_state_line(Label_fire_state, color_for_write, True)
            Case 102, 1002, 2002, 3002 '24 ч.
                set_color_state_line(Label_gr_24H_state, color_for_write, True)

            ' A scan at 101 reaches 101 to 108, so the codes 109 and 110 need a scan whose eight
            ' ports cover them, such as one starting at 103.
            Case 103, 1003, 2003, 3003 'гр.1
                set_color_state_line(Label_gr_1, color_for_write, True)
            Case 104, 1004, 2004, 3004 'гр.2
                set_color_state_line(Label_gr_2, color_for_write, True)
            Case 105, 1005, 2005, 3005 'гр.3
                set_color_state_line(Label_gr_3, color_for_write, True)
            Case 106, 1006, 2006, 3006 'гр.4
                set_color_state_line(Label_gr_4, color_for_write, True)
            Case 107, 1007, 2007, 3007 'гр.5
                set_color_state_line(Label_gr_5, color_for_write, True)
            Case 108, 1008, 2008, 3008 'гр.6
                set_color_state_line(Label_gr_6, color_for_write, True)
            Case 109, 1009, 2009, 3009 'гр.7
                set_color_state_line(Label_gr_7, color_for_write, True)
            Case 110, 1010, 2010, 3010 'гр.8
                set_color_state_line(Lable_gr_8, color_for_write, True)
        End Select
    End Sub
    '-----------------------ЗАКРАСКА ЭЛЛИПСА И ПОДПИСИ В РАМКУ-----------------------
    Private Sub set_color_state_line(ByVal label_for_paint As Label, ByVal color_for_write As Color, ByVal invert_direct As Boolean)
        'invert_direct-механизм проверки прямых и отрицательных состояний. При True-проверяется только прямое состояние, при False-только отрицательное
        If (label_for_paint.ForeColor = color_for_write) And (invert_direct = True) Then 'закрашиываем передний план только если прямой активный уровень
            ' A new brush is made from the matched colour for every redraw and handed to
            ' DiodUpdate together with the label.
            Dim brush_for_write = New SolidBrush(label_for_paint.ForeColor) 'устанавливаем цвет 
            ' The brush is built from the label's ForeColor, which here equals color_for_write, so
            ' the disc takes exactly the matched colour.
            DiodUpdate(brush_for_write, label_for_paint)
        End If
        ' invert_direct decides which of the two tests can pass, so at most one DiodUpdate runs
        ' per call, even when a label's ForeColor and BackColor are equal.
        If (label_for_paint.BackColor = color_for_write) And (invert_direct = False) Then 'закрашиываем задний план только если прямой не активный уровень
            ' Here BackColor is compared, so the inverted pass redraws only a label whose
            ' BackColor equals the requested colour.
            Dim brush_for_write = New SolidBrush(label_for_paint.BackColor) 'устанавливаем цвет
            ' Example: with BackColor white, color_for_write white and invert_direct False, the
            ' label's diode is redrawn as a white disc.
            DiodUpdate(brush_for_write, label_for_paint)
        End If

    End Sub

    ' рисует диод подписи кистью, как Panel_state_Paint
    Private Sub DiodUpdate(ByVal brush_for_write As SolidBrush, ByVal label_for_paint As Label)
        ' A label without a Parent has no surface to draw on, so the call returns without drawing
        ' anything.
        If label_for_paint Is Nothing OrElse label_for_paint.Parent Is Nothing Then Exit Sub
        ' CreateGraphics draws straight onto the parent's current image and stores nothing, so the
        ' parent's next Paint draws over it; Using disposes the Graphics when the block ends.
        Using g As Graphics = label_for_paint.Parent.CreateGraphics()
            ' The row comes from the label's Top, not from the ypos sequence in Panel_state_Paint,
            ' and no inset BackColor disc follows, so this diode shows as one solid colour until
            ' the next Paint.
            g.FillEllipse(brush_for_write, STATE_LEFT_POS, label_for_paint.Top, DIOD_POS_W, DIOD_POS_W) 'зачернение кружка
            ' Pens.Black is a shared pen from the framework, so it is used here without being
            ' created or disposed.
            g.DrawEllipse(Pens.Black, STATE_LEFT_POS, label_for_paint.Top, DIOD_POS_W, DIOD_POS_W) 'прорисовка кружка
        End Using
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Пользователи", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Тампер")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Питание")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расширение-0", New System.Windows.Forms.TreeNode() {TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27})
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Проводные зоны", New System.Windows.Forms.TreeNode() {TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("9")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("10")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("11")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("12")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("13")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("14")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("15")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("16")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Беспроводные датчики", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31, TreeNode32, TreeNode33, TreeNode34, TreeNode35, TreeNode36, TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41, TreeNode42, TreeNode43, TreeNode44, TreeNode45})
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Адресные датчики", New System.Windows.Forms.TreeNode() {TreeNode47, TreeNode48, TreeNode49, TreeNode50, TreeNode51, TreeNode52, TreeNode53, TreeNode54})
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("9")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("10")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("11")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("12")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ключи IButton (Touch-Memory)", New System.Windows.Forms.TreeNode() {TreeNode56, TreeNode57, TreeNode58, TreeNode59, TreeNode60, TreeNode61, TreeNode62, TreeNode63, TreeNode64, TreeNode65, TreeNode66, TreeNode67})
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расширение-0", New System.Windows.Forms.TreeNode() {TreeNode77, TreeNode78, TreeNode79, TreeNode80, TreeNode81, TreeNode82, TreeNode83, TreeNode84})
        Dim TreeNode86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Выходы", New System.Windows.Forms.TreeNode() {TreeNode69, TreeNode70, TreeNode71, TreeNode72, TreeNode73, TreeNode74, TreeNode75, TreeNode76, TreeNode85})
        Dim TreeNode87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Передача данных ( GPRS / WI-FI )")
        Dim TreeNode88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Общие")
        Dim TreeNode89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Тип платы")
        Dim TreeNode90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Проводные зоны", New System.Windows.Forms.TreeNode() {TreeNode90, TreeNode91, TreeNode92, TreeNode93, TreeNode94, TreeNode95, TreeNode96, TreeNode97})
        Dim TreeNode99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Выходы", New System.Windows.Forms.TreeNode() {TreeNode99, TreeNode100, TreeNode101, TreeNode102, TreeNode103, TreeNode104, TreeNode105, TreeNode106})
        Dim TreeNode108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1", New System.Windows.Forms.TreeNode() {TreeNode89, TreeNode98, TreeNode107})
        Dim TreeNode109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Тип платы")
        Dim TreeNode110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode116 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode117 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode118 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Проводные зоны", New System.Windows.Forms.TreeNode() {TreeNode110, TreeNode111, TreeNode112, TreeNode113, TreeNode114, TreeNode115, TreeNode116, TreeNode117})
        Dim TreeNode119 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode120 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode121 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode122 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode123 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode124 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode125 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode126 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode127 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Выходы", New System.Windows.Forms.TreeNode() {TreeNode119, TreeNode120, TreeNode121, TreeNode122, TreeNode123, TreeNode124, TreeNode125, TreeNode126})
        Dim TreeNode128 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2", New System.Windows.Forms.TreeNode() {TreeNode109, TreeNode118, TreeNode127})
        Dim TreeNode129 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Тип платы")
        Dim TreeNode130 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode131 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode132 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode133 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode134 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode135 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode136 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode137 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode138 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Проводные зоны", New System.Windows.Forms.TreeNode() {TreeNode130, TreeNode131, TreeNode132, TreeNode133, TreeNode134, TreeNode135, TreeNode136, TreeNode137})
        Dim TreeNode139 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode140 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode141 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode142 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode143 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode144 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode145 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode146 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode147 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Выходы", New System.Windows.Forms.TreeNode() {TreeNode139, TreeNode140, TreeNode141, TreeNode142, TreeNode143, TreeNode144, TreeNode145, TreeNode146})
        Dim TreeNode148 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3", New System.Windows.Forms.TreeNode() {TreeNode129, TreeNode138, TreeNode147})
        Dim TreeNode149 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Тип платы")
        Dim TreeNode150 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode151 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode152 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode153 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode154 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode155 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode156 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode157 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode158 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Проводные зоны", New System.Windows.Forms.TreeNode() {TreeNode150, TreeNode151, TreeNode152, TreeNode153, TreeNode154, TreeNode155, TreeNode156, TreeNode157})
        Dim TreeNode159 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode160 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode161 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode162 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode163 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode164 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode165 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode166 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim TreeNode167 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Выходы", New System.Windows.Forms.TreeNode() {TreeNode159, TreeNode160, TreeNode161, TreeNode162, TreeNode163, TreeNode164, TreeNode165, TreeNode166})
        Dim TreeNode168 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4", New System.Windows.Forms.TreeNode() {TreeNode149, TreeNode158, TreeNode167})
        Dim TreeNode169 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Платы расширения по RS485", New System.Windows.Forms.TreeNode() {TreeNode108, TreeNode128, TreeNode148, TreeNode168})
        Dim TreeNode170 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-1 (24 ч, ежедневно)")
        Dim TreeNode171 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-2 (24 ч, ежедневно)")
        Dim TreeNode172 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-3 (24 ч, ПН-ПТ)")
        Dim TreeNode173 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-4 (24 ч, ПН-ПТ)")
        Dim TreeNode174 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-5 (24 ч, СБ-ВС)")
        Dim TreeNode175 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-6 (24 ч, СБ-ВС)")
        Dim TreeNode176 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-7 (24 ч/2, неделя)")
        Dim TreeNode177 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписание-8 (24 ч/2, неделя)")
        Dim TreeNode178 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Расписания", New System.Windows.Forms.TreeNode() {TreeNode170, TreeNode171, TreeNode172, TreeNode173, TreeNode174, TreeNode175, TreeNode176, TreeNode177})
        Dim TreeNode179 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Аналоговый вход-1")
        Dim TreeNode180 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Аналоговый вход-2")
        Dim TreeNode181 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Аналоговый вход-3")
        Dim TreeNode182 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Аналоговые входа", New System.Windows.Forms.TreeNode() {TreeNode179, TreeNode180, TreeNode181})
        Dim TreeNode183 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode184 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode185 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode186 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode187 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode188 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode189 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode190 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode191 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Блок-1", New System.Windows.Forms.TreeNode() {TreeNode183, TreeNode184, TreeNode185, TreeNode186, TreeNode187, TreeNode188, TreeNode189, TreeNode190})
        Dim TreeNode192 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode193 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode194 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode195 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode196 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode197 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode198 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode199 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode200 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Блок-2", New System.Windows.Forms.TreeNode() {TreeNode192, TreeNode193, TreeNode194, TreeNode195, TreeNode196, TreeNode197, TreeNode198, TreeNode199})
        Dim TreeNode201 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode202 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode203 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode204 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode205 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode206 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode207 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode208 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode209 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Блок-3", New System.Windows.Forms.TreeNode() {TreeNode201, TreeNode202, TreeNode203, TreeNode204, TreeNode205, TreeNode206, TreeNode207, TreeNode208})
        Dim TreeNode210 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1")
        Dim TreeNode211 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2")
        Dim TreeNode212 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode213 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode214 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode215 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode216 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode217 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode218 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Блок-4", New System.Windows.Forms.TreeNode() {TreeNode210, TreeNode211, TreeNode212, TreeNode213, TreeNode214, TreeNode215, TreeNode216, TreeNode217})
        Dim TreeNode219 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Радиорозетки Expert", New System.Windows.Forms.TreeNode() {TreeNode191, TreeNode200, TreeNode209, TreeNode218})
        Me.ComboBox_port = New System.Windows.Forms.ComboBox()
        Me.Button_open_port = New System.Windows.Forms.Button()
        Me.TabControl_main = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button_default = New System.Windows.Forms.Button()
        Me.Button_save_file = New System.Windows.Forms.Button()
        Me.Button_open_file = New System.Windows.Forms.Button()
        Me.Button_download = New System.Windows.Forms.Button()
        Me.Button_upload = New System.Windows.Forms.Button()
        Me.TreeView_Config = New System.Windows.Forms.TreeView()
        Me.TabControl_config = New System.Windows.Forms.TabControl()
        Me.TabPage_input = New System.Windows.Forms.TabPage()
        Me.GroupBox_acc = New System.Windows.Forms.GroupBox()
        Me.Label_filtr_AKB_len = New System.Windows.Forms.Label()
        Me.Label_vxod_low = New System.Windows.Forms.Label()
        Me.Label_acc_capacity = New System.Windows.Forms.Label()
        Me.TextBox_vxod_low = New System.Windows.Forms.TextBox()
        Me.ComboBox_acc_capacity = New System.Windows.Forms.ComboBox()
        Me.TextBox_filtr_AKB_len = New System.Windows.Forms.TextBox()
        Me.Label_external_bbp = New System.Windows.Forms.Label()
        Me.TextBox_external_bbp = New System.Windows.Forms.TextBox()
        Me.CheckBox_ext0_out_active = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_proxodnoi = New System.Windows.Forms.CheckBox()
        Me.CheckBox_kz_obriv_24h = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_mode = New System.Windows.Forms.Label()
        Me.ComboBox_vxod_mode = New System.Windows.Forms.ComboBox()
        Me.ComboBox_vxod_type = New System.Windows.Forms.ComboBox()
        Me.Label_vxod_type = New System.Windows.Forms.Label()
        Me.CheckBox_vxod_obriv = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_KZ = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ring_vxod = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_vxod = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_norma_event = New System.Windows.Forms.CheckBox()
        Me.Label_invert = New System.Windows.Forms.Label()
        Me.ComboBox_invert = New System.Windows.Forms.ComboBox()
        Me.TextBox_vxod_timeout = New System.Windows.Forms.TextBox()
        Me.Label_vxod_timeout = New System.Windows.Forms.Label()
        Me.TextBox_filtr_len = New System.Windows.Forms.TextBox()
        Me.Label_filtr_len = New System.Windows.Forms.Label()
        Me.TextBox_vxod_no = New System.Windows.Forms.TextBox()
        Me.TextBox_vxod_ok = New System.Windows.Forms.TextBox()
        Me.Label_vxod_no = New System.Windows.Forms.Label()
        Me.Label_vxod_ok = New System.Windows.Forms.Label()
        Me.Label_vxod_delay = New System.Windows.Forms.Label()
        Me.ComboBox_vxod_delay = New System.Windows.Forms.ComboBox()
        Me.CheckBox_vxod_24h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_silent = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_gr = New System.Windows.Forms.Label()
        Me.Label_input = New System.Windows.Forms.Label()
        Me.TabPage_owner = New System.Windows.Forms.TabPage()
        Me.CheckBox_owner_sms_first = New System.Windows.Forms.CheckBox()
        Me.TextBox_owner_name = New System.Windows.Forms.TextBox()
        Me.Label_owner_name = New System.Windows.Forms.Label()
        Me.Label_owner_code = New System.Windows.Forms.Label()
        Me.TextBox_owner_code = New System.Windows.Forms.TextBox()
        Me.CheckBox_owner_sms_fraud = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_timeout = New System.Windows.Forms.CheckBox()
        Me.ComboBox_owner_ring_mode = New System.Windows.Forms.ComboBox()
        Me.CheckBox_owner_arm_callback = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_sms_jumming = New System.Windows.Forms.CheckBox()
        Me.CheckBox_dtmf_owner_denied = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_owner_denied = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_sms_disarm = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_sms_arm = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_ring = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_sms = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_owner_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_owner_gr = New System.Windows.Forms.Label()
        Me.TextBox_phone = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_owner = New System.Windows.Forms.Label()
        Me.TabPage_output = New System.Windows.Forms.TabPage()
        Me.CheckBox_ext0_in_active = New System.Windows.Forms.CheckBox()
        Me.ComboBox_output_timetable = New System.Windows.Forms.ComboBox()
        Me.Label_output_timetable = New System.Windows.Forms.Label()
        Me.Label_tx_code = New System.Windows.Forms.Label()
        Me.TextBox_tx_code = New System.Windows.Forms.TextBox()
        Me.Label_wired_vxod = New System.Windows.Forms.Label()
        Me.CheckBox_invert_output = New System.Windows.Forms.CheckBox()
        Me.Label_check_group = New System.Windows.Forms.Label()
        Me.Label_output_group_armed = New System.Windows.Forms.Label()
        Me.CheckBox_output_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_output_group_trevoga = New System.Windows.Forms.Label()
        Me.TextBox_output_len = New System.Windows.Forms.TextBox()
        Me.Label_output_len = New System.Windows.Forms.Label()
        Me.CheckBox_output_state = New System.Windows.Forms.CheckBox()
        Me.Label_output_state = New System.Windows.Forms.Label()
        Me.Label_output_function = New System.Windows.Forms.Label()
        Me.ComboBox_out_function = New System.Windows.Forms.ComboBox()
        Me.Label_output = New System.Windows.Forms.Label()
        Me.TabPage_IButton = New System.Windows.Forms.TabPage()
        Me.CheckBox_ibutton_multimode = New System.Windows.Forms.CheckBox()
        Me.ComboBox_ibutton_out = New System.Windows.Forms.ComboBox()
        Me.Label_ibutton_out = New System.Windows.Forms.Label()
        Me.TextBox_ibutton_name = New System.Windows.Forms.TextBox()
        Me.Label_ibutton_name = New System.Windows.Forms.Label()
        Me.CheckBox_IButton_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IButton_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_IButton_gr = New System.Windows.Forms.Label()
        Me.TextBox_IButton_code = New System.Windows.Forms.TextBox()
        Me.Label_IButton_code = New System.Windows.Forms.Label()
        Me.Label_IButton = New System.Windows.Forms.Label()
        Me.TabPage_radio = New System.Windows.Forms.TabPage()
        Me.ComboBox_radio_ohlazhdenie = New System.Windows.Forms.ComboBox()
        Me.CheckBox_radio_proxodnoi = New System.Windows.Forms.CheckBox()
        Me.ComboBox_radio_out = New System.Windows.Forms.ComboBox()
        Me.Label_radio_out = New System.Windows.Forms.Label()
        Me.CheckBox_brelok_home_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_home_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_brelok_home = New System.Windows.Forms.Label()
        Me.CheckBox_brelok_disarm_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_disarm_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_brelok_Disarm = New System.Windows.Forms.Label()
        Me.CheckBox_brelok_arm_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_brelok_arm_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_brelok_Arm = New System.Windows.Forms.Label()
        Me.Label_radio_type = New System.Windows.Forms.Label()
        Me.TextBox_radio_hyst = New System.Windows.Forms.TextBox()
        Me.Label_radio_hyst = New System.Windows.Forms.Label()
        Me.CheckBox_ring_radio = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_radio = New System.Windows.Forms.CheckBox()
        Me.TextBox_radio_timeout = New System.Windows.Forms.TextBox()
        Me.Label_radio_timeout = New System.Windows.Forms.Label()
        Me.TextBox_radio_Tn = New System.Windows.Forms.TextBox()
        Me.Label_radio_Tn = New System.Windows.Forms.Label()
        Me.TextBox_radio_Tmax = New System.Windows.Forms.TextBox()
        Me.Label_radio_Tmax = New System.Windows.Forms.Label()
        Me.TextBox_radio_Tmin = New System.Windows.Forms.TextBox()
        Me.Label_radio_Tmin = New System.Windows.Forms.Label()
        Me.TextBox_radio_code = New System.Windows.Forms.TextBox()
        Me.Label_radio_code = New System.Windows.Forms.Label()
        Me.TextBox_radio_name = New System.Windows.Forms.TextBox()
        Me.Label_radio_name = New System.Windows.Forms.Label()
        Me.Label_radio_delay = New System.Windows.Forms.Label()
        Me.ComboBox_radio_delay = New System.Windows.Forms.ComboBox()
        Me.CheckBox_radio_24h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_silent = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radio_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_radio_gr = New System.Windows.Forms.Label()
        Me.Label_radio = New System.Windows.Forms.Label()
        Me.TabPage_DS1820 = New System.Windows.Forms.TabPage()
        Me.ComboBox_ds1820_ohlazhdenie = New System.Windows.Forms.ComboBox()
        Me.ComboBox_ds1820_out = New System.Windows.Forms.ComboBox()
        Me.Label_ds1820_out = New System.Windows.Forms.Label()
        Me.TextBox_termo_hyst = New System.Windows.Forms.TextBox()
        Me.Label_termo_hyst = New System.Windows.Forms.Label()
        Me.CheckBox_termo_24h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_silent = New System.Windows.Forms.CheckBox()
        Me.TextBox_termo_Tn = New System.Windows.Forms.TextBox()
        Me.Label_termo_Tn = New System.Windows.Forms.Label()
        Me.TextBox_termo_Tmax = New System.Windows.Forms.TextBox()
        Me.Label_termo_Tmax = New System.Windows.Forms.Label()
        Me.TextBox_termo_Tmin = New System.Windows.Forms.TextBox()
        Me.Label_termo_Tmin = New System.Windows.Forms.Label()
        Me.TextBox_termo_code = New System.Windows.Forms.TextBox()
        Me.Label_termo_code = New System.Windows.Forms.Label()
        Me.TextBox_termo_name = New System.Windows.Forms.TextBox()
        Me.Label_termo_name = New System.Windows.Forms.Label()
        Me.CheckBox_termo_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_termo_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_DS1820 = New System.Windows.Forms.Label()
        Me.TabPage_GPRS = New System.Windows.Forms.TabPage()
        Me.GroupBox_wifi = New System.Windows.Forms.GroupBox()
        Me.Label_wifi_password = New System.Windows.Forms.Label()
        Me.TextBox_SSID = New System.Windows.Forms.TextBox()
        Me.Label_wifi_ssid = New System.Windows.Forms.Label()
        Me.TextBox_wifi_password = New System.Windows.Forms.TextBox()
        Me.GroupBox_GPRS = New System.Windows.Forms.GroupBox()
        Me.TextBox_APN = New System.Windows.Forms.TextBox()
        Me.Label_APN = New System.Windows.Forms.Label()
        Me.Label_gprs_password = New System.Windows.Forms.Label()
        Me.TextBox_gprs_username = New System.Windows.Forms.TextBox()
        Me.Label_gprs_username = New System.Windows.Forms.Label()
        Me.TextBox_gprs_password = New System.Windows.Forms.TextBox()
        Me.GroupBox_clock = New System.Windows.Forms.GroupBox()
        Me.CheckBox_time_sync = New System.Windows.Forms.CheckBox()
        Me.CheckBox_timezone_summer = New System.Windows.Forms.CheckBox()
        Me.Label_timezone = New System.Windows.Forms.Label()
        Me.ComboBox_timezone = New System.Windows.Forms.ComboBox()
        Me.LinkLabel_tcp_server_midalio = New System.Windows.Forms.LinkLabel()
        Me.Label_ID = New System.Windows.Forms.Label()
        Me.TextBox_ID = New System.Windows.Forms.TextBox()
        Me.Label_port2 = New System.Windows.Forms.Label()
        Me.TextBox_Port2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Server2 = New System.Windows.Forms.TextBox()
        Me.Label_server2 = New System.Windows.Forms.Label()
        Me.Label_protocol = New System.Windows.Forms.Label()
        Me.ComboBox_protocol = New System.Windows.Forms.ComboBox()
        Me.Label_port1 = New System.Windows.Forms.Label()
        Me.TextBox_Port1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Server1 = New System.Windows.Forms.TextBox()
        Me.Label_server1 = New System.Windows.Forms.Label()
        Me.Label_gprs_period = New System.Windows.Forms.Label()
        Me.TextBox_gprs_period = New System.Windows.Forms.TextBox()
        Me.CheckBox_gprs_on = New System.Windows.Forms.CheckBox()
        Me.TabPage_start = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage_common = New System.Windows.Forms.TabPage()
        Me.GroupBox_sirena = New System.Windows.Forms.GroupBox()
        Me.Label_jumming_beep = New System.Windows.Forms.Label()
        Me.Label_sirena_len = New System.Windows.Forms.Label()
        Me.TextBox_Sirena_Len = New System.Windows.Forms.TextBox()
        Me.TextBox_jumming_beep = New System.Windows.Forms.TextBox()
        Me.CheckBox_arm_silent = New System.Windows.Forms.CheckBox()
        Me.GroupBox_kbm = New System.Windows.Forms.GroupBox()
        Me.Label_KB_group = New System.Windows.Forms.Label()
        Me.ComboBox_485_arm_delay = New System.Windows.Forms.ComboBox()
        Me.Label_485_arm_delay = New System.Windows.Forms.Label()
        Me.CheckBox_KB_group1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KB_group7 = New System.Windows.Forms.CheckBox()
        Me.GroupBox_1w1 = New System.Windows.Forms.GroupBox()
        Me.Label_1W_arm_delay = New System.Windows.Forms.Label()
        Me.ComboBox_oxr_vxod_type = New System.Windows.Forms.ComboBox()
        Me.ComboBox_1W_arm_delay = New System.Windows.Forms.ComboBox()
        Me.Label_input_group = New System.Windows.Forms.Label()
        Me.CheckBox_input_group1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_input_group7 = New System.Windows.Forms.CheckBox()
        Me.Label_midalio_kb_code = New System.Windows.Forms.Label()
        Me.TextBox_midalio_kb_code = New System.Windows.Forms.TextBox()
        Me.CheckBox_block_arm = New System.Windows.Forms.CheckBox()
        Me.CheckBox_arm_wireless_control = New System.Windows.Forms.CheckBox()
        Me.TextBox_force_code = New System.Windows.Forms.TextBox()
        Me.Label_force_code = New System.Windows.Forms.Label()
        Me.Label_balance_ussd = New System.Windows.Forms.Label()
        Me.Label_balance_level = New System.Windows.Forms.Label()
        Me.CheckBox_dtmf_not_owner_denied = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_not_owner_denied = New System.Windows.Forms.CheckBox()
        Me.TextBox_balance_ussd = New System.Windows.Forms.TextBox()
        Me.TextBox_balance_level = New System.Windows.Forms.TextBox()
        Me.CheckBox_armed_gr8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_armed_gr1 = New System.Windows.Forms.CheckBox()
        Me.Label_armed_gr = New System.Windows.Forms.Label()
        Me.CheckBox_clear_buffer = New System.Windows.Forms.CheckBox()
        Me.CheckBox_arm_wire_control = New System.Windows.Forms.CheckBox()
        Me.TextBox_code = New System.Windows.Forms.TextBox()
        Me.Label_code = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage_ext_type = New System.Windows.Forms.TabPage()
        Me.ComboBox_ext_type = New System.Windows.Forms.ComboBox()
        Me.Label_ext_type = New System.Windows.Forms.Label()
        Me.Label_ext = New System.Windows.Forms.Label()
        Me.TabPage_ext_input = New System.Windows.Forms.TabPage()
        Me.TextBox_vxod_delay_ext = New System.Windows.Forms.TextBox()
        Me.CheckBox_vxod_proxodnoi_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_kz_obriv_24h_ext = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_mode_ext = New System.Windows.Forms.Label()
        Me.ComboBox_vxod_mode_ext = New System.Windows.Forms.ComboBox()
        Me.ComboBox_vxod_type_ext = New System.Windows.Forms.ComboBox()
        Me.Label_vxod_type_ext = New System.Windows.Forms.Label()
        Me.CheckBox_ring_vxod_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_vxod_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_norma_event_ext = New System.Windows.Forms.CheckBox()
        Me.Label_invert_ext = New System.Windows.Forms.Label()
        Me.ComboBox_invert_ext = New System.Windows.Forms.ComboBox()
        Me.TextBox_vxod_timeout_ext = New System.Windows.Forms.TextBox()
        Me.Label_vxod_timeout_ext = New System.Windows.Forms.Label()
        Me.TextBox_filtr_len_ext = New System.Windows.Forms.TextBox()
        Me.Label_filtr_len_ext = New System.Windows.Forms.Label()
        Me.TextBox_vxod_no_ext = New System.Windows.Forms.TextBox()
        Me.TextBox_vxod_ok_ext = New System.Windows.Forms.TextBox()
        Me.Label_vxod_no_ext = New System.Windows.Forms.Label()
        Me.Label_vxod_ok_ext = New System.Windows.Forms.Label()
        Me.Label_vxod_delay_ext = New System.Windows.Forms.Label()
        Me.CheckBox_vxod_24h_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_silent_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr8_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr7_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr6_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr5_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr4_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr3_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr2_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr1_ext = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_gr_ext = New System.Windows.Forms.Label()
        Me.Label_input_ext = New System.Windows.Forms.Label()
        Me.TabPage_ext_output = New System.Windows.Forms.TabPage()
        Me.ComboBox_output_timetable_ext = New System.Windows.Forms.ComboBox()
        Me.Label_output_timetable_ext = New System.Windows.Forms.Label()
        Me.Label_check_group_ext = New System.Windows.Forms.Label()
        Me.Label_wired_vxod_ext = New System.Windows.Forms.Label()
        Me.CheckBox_invert_output_ext = New System.Windows.Forms.CheckBox()
        Me.Label_output_group_armed_ext = New System.Windows.Forms.Label()
        Me.CheckBox_output_gr8_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr7_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr6_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr5_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr4_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr3_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr2_ext = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr1_ext = New System.Windows.Forms.CheckBox()
        Me.Label_output_group_trevoga_ext = New System.Windows.Forms.Label()
        Me.TextBox_output_len_ext = New System.Windows.Forms.TextBox()
        Me.Label_output_len_ext = New System.Windows.Forms.Label()
        Me.Label_output_function_ext = New System.Windows.Forms.Label()
        Me.ComboBox_out_function_ext = New System.Windows.Forms.ComboBox()
        Me.Label_output_ext = New System.Windows.Forms.Label()
        Me.TabPage_timetable = New System.Windows.Forms.TabPage()
        Me.DataGridView_timetable = New System.Windows.Forms.DataGridView()
        Me.Label_timetable = New System.Windows.Forms.Label()
        Me.TabPage_adc = New System.Windows.Forms.TabPage()
        Me.ComboBox_adc_output = New System.Windows.Forms.ComboBox()
        Me.Label_adc_output = New System.Windows.Forms.Label()
        Me.CheckBox_adc_group8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_adc_group1 = New System.Windows.Forms.CheckBox()
        Me.Label_adc_group = New System.Windows.Forms.Label()
        Me.TextBox_adc_Vmax = New System.Windows.Forms.TextBox()
        Me.Label_adc_Vmax = New System.Windows.Forms.Label()
        Me.TextBox_adc_Vmin = New System.Windows.Forms.TextBox()
        Me.Label_adc_Vmin = New System.Windows.Forms.Label()
        Me.CheckBox_tamper = New System.Windows.Forms.CheckBox()
        Me.Label_adc = New System.Windows.Forms.Label()
        Me.TabPage_expert = New System.Windows.Forms.TabPage()
        Me.ComboBox_socket_timetable = New System.Windows.Forms.ComboBox()
        Me.Label_socket_timetable = New System.Windows.Forms.Label()
        Me.GroupBox_expert_number = New System.Windows.Forms.GroupBox()
        Me.CheckBox_expert_9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox_expert_code = New System.Windows.Forms.GroupBox()
        Me.CheckBox_expert_3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_expert_5 = New System.Windows.Forms.CheckBox()
        Me.Label_expert_dip = New System.Windows.Forms.Label()
        Me.CheckBox_expert_sync_out = New System.Windows.Forms.CheckBox()
        Me.Label_expert = New System.Windows.Forms.Label()
        Me.TabPage_ext0_input = New System.Windows.Forms.TabPage()
        Me.CheckBox_out_active = New System.Windows.Forms.CheckBox()
        Me.TextBox_vxod_delay_ext0 = New System.Windows.Forms.TextBox()
        Me.CheckBox_vxod_proxodnoi_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_kz_obriv_24h_ext0 = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_mode_ext0 = New System.Windows.Forms.Label()
        Me.ComboBox_vxod_mode_ext0 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_vxod_type_ext0 = New System.Windows.Forms.ComboBox()
        Me.Label_vxod_type_ext0 = New System.Windows.Forms.Label()
        Me.CheckBox_ring_vxod_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_sms_vxod_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_norma_event_ext0 = New System.Windows.Forms.CheckBox()
        Me.Label_invert_ext0 = New System.Windows.Forms.Label()
        Me.ComboBox_invert_ext0 = New System.Windows.Forms.ComboBox()
        Me.TextBox_vxod_timeout_ext0 = New System.Windows.Forms.TextBox()
        Me.Label_vxod_timeout_ext0 = New System.Windows.Forms.Label()
        Me.TextBox_filtr_len_ext0 = New System.Windows.Forms.TextBox()
        Me.Label_filtr_len_ext0 = New System.Windows.Forms.Label()
        Me.TextBox_vxod_no_ext0 = New System.Windows.Forms.TextBox()
        Me.TextBox_vxod_ok_ext0 = New System.Windows.Forms.TextBox()
        Me.Label_vxod_no_ext0 = New System.Windows.Forms.Label()
        Me.Label_vxod_ok_ext0 = New System.Windows.Forms.Label()
        Me.Label_vxod_delay_ext0 = New System.Windows.Forms.Label()
        Me.CheckBox_vxod_24h_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_silent_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr8_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr7_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr6_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr5_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr4_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr3_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr2_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_vxod_gr1_ext0 = New System.Windows.Forms.CheckBox()
        Me.Label_vxod_gr_ext0 = New System.Windows.Forms.Label()
        Me.Label_input_ext0 = New System.Windows.Forms.Label()
        Me.TabPage_ext0_output = New System.Windows.Forms.TabPage()
        Me.CheckBox_in_active = New System.Windows.Forms.CheckBox()
        Me.Label_check_group_ext0 = New System.Windows.Forms.Label()
        Me.Label_wired_vxod_ext0 = New System.Windows.Forms.Label()
        Me.CheckBox_invert_output_ext0 = New System.Windows.Forms.CheckBox()
        Me.Label_output_group_armed_ext0 = New System.Windows.Forms.Label()
        Me.CheckBox_output_gr8_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr7_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr6_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr5_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr4_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr3_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr2_ext0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_output_gr1_ext0 = New System.Windows.Forms.CheckBox()
        Me.Label_output_group_trevoga_ext0 = New System.Windows.Forms.Label()
        Me.TextBox_output_len_ext0 = New System.Windows.Forms.TextBox()
        Me.Label_output_len_ext0 = New System.Windows.Forms.Label()
        Me.Label_output_function_ext0 = New System.Windows.Forms.Label()
        Me.ComboBox_out_function_ext0 = New System.Windows.Forms.ComboBox()
        Me.Label_output_ext0 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label_tcp_server = New System.Windows.Forms.Label()
        Me.TextBox_tcp_server = New System.Windows.Forms.TextBox()
        Me.Label_sockets = New System.Windows.Forms.Label()
        Me.DataGridView_sockets = New System.Windows.Forms.DataGridView()
        Me.socket_blk1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.socket_blk2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.socket_blk3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.socket_blk4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label_adc3 = New System.Windows.Forms.Label()
        Me.Label_adc2 = New System.Windows.Forms.Label()
        Me.Label_adc1 = New System.Windows.Forms.Label()
        Me.Label_ext_board_state = New System.Windows.Forms.Label()
        Me.DataGridView_ext_board = New System.Windows.Forms.DataGridView()
        Me.ext1_input = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext1_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext2_input = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext2_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext3_input = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext3_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext4_input = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ext4_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label_code_ = New System.Windows.Forms.Label()
        Me.TextBox_code_ = New System.Windows.Forms.TextBox()
        Me.Label_connection = New System.Windows.Forms.Label()
        Me.Button_server = New System.Windows.Forms.Button()
        Me.Label_imei = New System.Windows.Forms.Label()
        Me.TextBox_imei = New System.Windows.Forms.TextBox()
        Me.Label_rf_data = New System.Windows.Forms.Label()
        Me.Label_power = New System.Windows.Forms.Label()
        Me.Label_tamper_state = New System.Windows.Forms.Label()
        Me.Label_220_state = New System.Windows.Forms.Label()
        Me.Label_termo_8_state = New System.Windows.Forms.Label()
        Me.Label_termo_7_state = New System.Windows.Forms.Label()
        Me.Label_termo_6_state = New System.Windows.Forms.Label()
        Me.Label_termo_5_state = New System.Windows.Forms.Label()
        Me.Label_termo_4_state = New System.Windows.Forms.Label()
        Me.Label_termo_3_state = New System.Windows.Forms.Label()
        Me.Label_termo_2_state = New System.Windows.Forms.Label()
        Me.Label_termo_1_state = New System.Windows.Forms.Label()
        Me.Label_output_8_state = New System.Windows.Forms.Label()
        Me.Label_output_7_state = New System.Windows.Forms.Label()
        Me.Label_output_6_state = New System.Windows.Forms.Label()
        Me.Label_output_5_state = New System.Windows.Forms.Label()
        Me.Label_output_4_state = New System.Windows.Forms.Label()
        Me.Label_output_3_state = New System.Windows.Forms.Label()
        Me.Label_output_2_state = New System.Windows.Forms.Label()
        Me.Label_output_1_state = New System.Windows.Forms.Label()
        Me.Label_GSM_level = New System.Windows.Forms.Label()
        Me.Button_stop_state = New System.Windows.Forms.Button()
        Me.Label_input_8_state = New System.Windows.Forms.Label()
        Me.Label_input_7_state = New System.Windows.Forms.Label()
        Me.Label_input_6_state = New System.Windows.Forms.Label()
        Me.Label_input_5_state = New System.Windows.Forms.Label()
        Me.Label_input_4_state = New System.Windows.Forms.Label()
        Me.Label_input_3_state = New System.Windows.Forms.Label()
        Me.Label_input_2_state = New System.Windows.Forms.Label()
        Me.Label_input_1_state = New System.Windows.Forms.Label()
        Me.Label_current_data = New System.Windows.Forms.Label()
        Me.Label_ohrana_state = New System.Windows.Forms.Label()
        Me.Button_start_state = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label_path = New System.Windows.Forms.Label()
        Me.Button_stop = New System.Windows.Forms.Button()
        Me.Button_start = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.Label_server_file_name = New System.Windows.Forms.Label()
        Me.TextBox_server_file_name = New System.Windows.Forms.TextBox()
        Me.Button_server_delete_file = New System.Windows.Forms.Button()
        Me.Button_server_download_file = New System.Windows.Forms.Button()
        Me.Button_server_upload_file = New System.Windows.Forms.Button()
        Me.LinkLabel_server_midalio = New System.Windows.Forms.LinkLabel()
        Me.Button_exit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_version = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_device_type = New System.Windows.Forms.ComboBox()
        Me.Timer_rf_data = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_check_data = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl_main.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl_config.SuspendLayout()
        Me.TabPage_input.SuspendLayout()
        Me.GroupBox_acc.SuspendLayout()
        Me.TabPage_owner.SuspendLayout()
        Me.TabPage_output.SuspendLayout()
        Me.TabPage_IButton.SuspendLayout()
        Me.TabPage_radio.SuspendLayout()
        Me.TabPage_DS1820.SuspendLayout()
        Me.TabPage_GPRS.SuspendLayout()
        Me.GroupBox_wifi.SuspendLayout()
        Me.GroupBox_GPRS.SuspendLayout()
        Me.GroupBox_clock.SuspendLayout()
        Me.TabPage_start.SuspendLayout()
        Me.TabPage_common.SuspendLayout()
        Me.GroupBox_sirena.SuspendLayout()
        Me.GroupBox_kbm.SuspendLayout()
        Me.GroupBox_1w1.SuspendLayout()
        Me.TabPage_ext_type.SuspendLayout()
        Me.TabPage_ext_input.SuspendLayout()
        Me.TabPage_ext_output.SuspendLayout()
        Me.TabPage_timetable.SuspendLayout()
        CType(Me.DataGridView_timetable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_adc.SuspendLayout()
        Me.TabPage_expert.SuspendLayout()
        Me.GroupBox_expert_number.SuspendLayout()
        Me.GroupBox_expert_code.SuspendLayout()
        Me.TabPage_ext0_input.SuspendLayout()
        Me.TabPage_ext0_output.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView_sockets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_ext_board, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox_port
        '
        Me.ComboBox_port.FormattingEnabled = True
        Me.ComboBox_port.Location = New System.Drawing.Point(182, 6)
        Me.ComboBox_port.Name = "ComboBox_port"
        Me.ComboBox_port.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox_port.TabIndex = 0
        '
        'Button_open_port
        '
        Me.Button_open_port.Location = New System.Drawing.Point(248, 3)
        Me.Button_open_port.Name = "Button_open_port"
        Me.Button_open_port.Size = New System.Drawing.Size(93, 25)
        Me.Button_open_port.TabIndex = 1
        Me.Button_open_port.Text = "Открыть порт"
        Me.Button_open_port.UseVisualStyleBackColor = True
        '
        'TabControl_main
        '
        Me.TabControl_main.Controls.Add(Me.TabPage1)
        Me.TabControl_main.Controls.Add(Me.TabPage2)
        Me.TabControl_main.Controls.Add(Me.TabPage3)
        Me.TabControl_main.Controls.Add(Me.TabPage4)
        Me.TabControl_main.Location = New System.Drawing.Point(3, 57)
        Me.TabControl_main.Name = "TabControl_main"
        Me.TabControl_main.SelectedIndex = 0
        Me.TabControl_main.Size = New System.Drawing.Size(881, 580)
        Me.TabControl_main.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button_default)
        Me.TabPage1.Controls.Add(Me.Button_save_file)
        Me.TabPage1.Controls.Add(Me.Button_open_file)
        Me.TabPage1.Controls.Add(Me.Button_download)
        Me.TabPage1.Controls.Add(Me.Button_upload)
        Me.TabPage1.Controls.Add(Me.TreeView_Config)
        Me.TabPage1.Controls.Add(Me.TabControl_config)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(873, 554)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Настройки"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button_default
        '
        Me.Button_default.Location = New System.Drawing.Point(320, 6)
        Me.Button_default.Name = "Button_default"
        Me.Button_default.Size = New System.Drawing.Size(152, 26)
        Me.Button_default.TabIndex = 6
        Me.Button_default.Text = "Настройки по умолчанию"
        Me.Button_default.UseVisualStyleBackColor = True
        '
        'Button_save_file
        '
        Me.Button_save_file.Location = New System.Drawing.Point(601, 6)
        Me.Button_save_file.Name = "Button_save_file"
        Me.Button_save_file.Size = New System.Drawing.Size(113, 26)
        Me.Button_save_file.TabIndex = 5
        Me.Button_save_file.Text = "Сохранить в файл"
        Me.Button_save_file.UseVisualStyleBackColor = True
        '
        'Button_open_file
        '
        Me.Button_open_file.Location = New System.Drawing.Point(494, 6)
        Me.Button_open_file.Name = "Button_open_file"
        Me.Button_open_file.Size = New System.Drawing.Size(101, 26)
        Me.Button_open_file.TabIndex = 4
        Me.Button_open_file.Text = "Открыть файл"
        Me.Button_open_file.UseVisualStyleBackColor = True
        '
        'Button_download
        '
        Me.Button_download.Enabled = False
        Me.Button_download.Location = New System.Drawing.Point(128, 6)
        Me.Button_download.Name = "Button_download"
        Me.Button_download.Size = New System.Drawing.Size(133, 26)
        Me.Button_download.TabIndex = 3
        Me.Button_download.Text = "Записать настройки"
        Me.Button_download.UseVisualStyleBackColor = True
        '
        'Button_upload
        '
        Me.Button_upload.Enabled = False
        Me.Button_upload.Location = New System.Drawing.Point(6, 6)
        Me.Button_upload.Name = "Button_upload"
        Me.Button_upload.Size = New System.Drawing.Size(116, 26)
        Me.Button_upload.TabIndex = 2
        Me.Button_upload.Text = "Считать настройки"
        Me.Button_upload.UseVisualStyleBackColor = True
        '
        'TreeView_Config
        '
        Me.TreeView_Config.Location = New System.Drawing.Point(0, 34)
        Me.TreeView_Config.Name = "TreeView_Config"
        TreeNode1.Name = "Node_owner_1"
        TreeNode1.Text = "1"
        TreeNode2.Name = "Node_owner_2"
        TreeNode2.Text = "2"
        TreeNode3.Name = "Node_owner_3"
        TreeNode3.Text = "3"
        TreeNode4.Name = "Node_owner_4"
        TreeNode4.Text = "4"
        TreeNode5.Name = "Node_owner_5"
        TreeNode5.Text = "5"
        TreeNode6.Name = "Node_owner_6"
        TreeNode6.Text = "6"
        TreeNode7.Name = "Node_owner_7"
        TreeNode7.Text = "7"
        TreeNode8.Name = "Node_owner_8"
        TreeNode8.Text = "8"
        TreeNode9.Name = "Node_owner"
        TreeNode9.Text = "Пользователи"
        TreeNode10.Name = "Node_input_1"
        TreeNode10.Text = "1"
        TreeNode11.Name = "Node_input_2"
        TreeNode11.Text = "2"
        TreeNode12.Name = "Node_input_3"
        TreeNode12.Text = "3"
        TreeNode13.Name = "Node_input_4"
        TreeNode13.Text = "4"
        TreeNode14.Name = "Node_input_5"
        TreeNode14.Text = "5"
        TreeNode15.Name = "Node_input_6"
        TreeNode15.Text = "6"
        TreeNode16.Name = "Node_input_7"
        TreeNode16.Text = "7"
        TreeNode17.Name = "Node_input_8"
        TreeNode17.Text = "8"
        TreeNode18.Name = "Node_input_tamper"
        TreeNode18.Text = "Тампер"
        TreeNode19.Name = "Node_power"
        TreeNode19.Text = "Питание"
        TreeNode20.Name = "Node_ext0_input_1"
        TreeNode20.Text = "1"
        TreeNode21.Name = "Node_ext0_input_2"
        TreeNode21.Text = "2"
        TreeNode22.Name = "Node_ext0_input_3"
        TreeNode22.Text = "3"
        TreeNode23.Name = "Node_ext0_input_4"
        TreeNode23.Text = "4"
        TreeNode24.Name = "Node_ext0_input_5"
        TreeNode24.Text = "5"
        TreeNode25.Name = "Node_ext0_input_6"
        TreeNode25.Text = "6"
        TreeNode26.Name = "Node_ext0_input_7"
        TreeNode26.Text = "7"
        TreeNode27.Name = "Node_ext0_input_8"
        TreeNode27.Text = "8"
        TreeNode28.Name = "Node_ext0_input"
        TreeNode28.Text = "Расширение-0"
        TreeNode29.Name = "Node_input"
        TreeNode29.Text = "Проводные зоны"
        TreeNode30.Name = "Node_radio_1"
        TreeNode30.Text = "1"
        TreeNode31.Name = "Node_radio_2"
        TreeNode31.Text = "2"
        TreeNode32.Name = "Node_radio_3"
        TreeNode32.Text = "3"
        TreeNode33.Name = "Node_radio_4"
        TreeNode33.Text = "4"
        TreeNode34.Name = "Node_radio_5"
        TreeNode34.Text = "5"
        TreeNode35.Name = "Node_radio_6"
        TreeNode35.Text = "6"
        TreeNode36.Name = "Node_radio_7"
        TreeNode36.Text = "7"
        TreeNode37.Name = "Node_radio_8"
        TreeNode37.Text = "8"
        TreeNode38.Name = "Node_radio_9"
        TreeNode38.Text = "9"
        TreeNode39.Name = "Node_radio_10"
        TreeNode39.Text = "10"
        TreeNode40.Name = "Node_radio_11"
        TreeNode40.Text = "11"
        TreeNode41.Name = "Node_radio_12"
        TreeNode41.Text = "12"
        TreeNode42.Name = "Node_radio_13"
        TreeNode42.Text = "13"
        TreeNode43.Name = "Node_radio_14"
        TreeNode43.Text = "14"
        TreeNode44.Name = "Node_radio_15"
        TreeNode44.Text = "15"
        TreeNode45.Name = "Node_radio_16"
        TreeNode45.Text = "16"
        TreeNode46.Name = "Node_radio"
        TreeNode46.Text = "Беспроводные датчики"
        TreeNode47.Name = "Node_DS1820_1"
        TreeNode47.Text = "1"
        TreeNode48.Name = "Node_DS1820_2"
        TreeNode48.Text = "2"
        TreeNode49.Name = "Node_DS1820_3"
        TreeNode49.Text = "3"
        TreeNode50.Name = "Node_DS1820_4"
        TreeNode50.Text = "4"
        TreeNode51.Name = "Node_DS1820_5"
        TreeNode51.Text = "5"
        TreeNode52.Name = "Node_DS1820_6"
        TreeNode52.Text = "6"
        TreeNode53.Name = "Node_DS1820_7"
        TreeNode53.Text = "7"
        TreeNode54.Name = "Node_DS1820_"
        TreeNode54.Text = "8"
        TreeNode55.Name = "Node_DS1820"
        TreeNode55.Text = "Адресные датчики"
        TreeNode56.Name = "Node_IButton_1"
        TreeNode56.Text = "1"
        TreeNode57.Name = "Node_IButton_2"
        TreeNode57.Text = "2"
        TreeNode58.Name = "Node_IButton_3"
        TreeNode58.Text = "3"
        TreeNode59.Name = "Node_IButton_4"
        TreeNode59.Text = "4"
        TreeNode60.Name = "Node_IButton_5"
        TreeNode60.Text = "5"
        TreeNode61.Name = "Node_IButton_6"
        TreeNode61.Text = "6"
        TreeNode62.Name = "Node_IButton_7"
        TreeNode62.Text = "7"
        TreeNode63.Name = "Node_IButton_8"
        TreeNode63.Text = "8"
        TreeNode64.Name = "Node_IButton_9"
        TreeNode64.Text = "9"
        TreeNode65.Name = "Node_IButton_10"
        TreeNode65.Text = "10"
        TreeNode66.Name = "Node_IButton_11"
        TreeNode66.Text = "11"
        TreeNode67.Name = "Node_IButton_12"
        TreeNode67.Text = "12"
        TreeNode68.Name = "Node_IButton"
        TreeNode68.Text = "Ключи IButton (Touch-Memory)"
        TreeNode69.Name = "Node_output_1"
        TreeNode69.Text = "1"
        TreeNode70.Name = "Node_output_2"
        TreeNode70.Text = "2"
        TreeNode71.Name = "Node_output_3"
        TreeNode71.Text = "3"
        TreeNode72.Name = "Node_output_4"
        TreeNode72.Text = "4"
        TreeNode73.Name = "Node_output_5"
        TreeNode73.Text = "5"
        TreeNode74.Name = "Node_output_6"
        TreeNode74.Text = "6"
        TreeNode75.Name = "Node_output_7"
        TreeNode75.Text = "7"
        TreeNode76.Name = "Node_output_8"
        TreeNode76.Text = "8"
        TreeNode77.Name = "Node_ext0_output_1"
        TreeNode77.Text = "1"
        TreeNode78.Name = "Node_ext0_output_2"
        TreeNode78.Text = "2"
        TreeNode79.Name = "Node_ext0_output_3"
        TreeNode79.Text = "3"
        TreeNode80.Name = "Node_ext0_output_4"
        TreeNode80.Text = "4"
        TreeNode81.Name = "Node_ext0_output_5"
        TreeNode81.Text = "5"
        TreeNode82.Name = "Node_ext0_output_6"
        TreeNode82.Text = "6"
        TreeNode83.Name = "Node_ext0_output_7"
        TreeNode83.Text = "7"
        TreeNode84.Name = "Node_ext0_output_8"
        TreeNode84.Text = "8"
        TreeNode85.Name = "Node_ext0_output"
        TreeNode85.Text = "Расширение-0"
        TreeNode86.Name = "Node_output"
        TreeNode86.Text = "Выходы"
        TreeNode87.Name = "Node_GPRS"
        TreeNode87.Text = "Передача данных ( GPRS / WI-FI )"
        TreeNode88.Name = "Node_common"
        TreeNode88.Text = "Общие"
        TreeNode89.Name = "Node_extension_1_type"
        TreeNode89.Text = "Тип платы"
        TreeNode90.Name = "Node_extension_1_input_1"
        TreeNode90.Text = "1"
        TreeNode91.Name = "Node_extension_1_input_2"
        TreeNode91.Text = "2"
        TreeNode92.Name = "Node_extension_1_input_3"
        TreeNode92.Text = "3"
        TreeNode93.Name = "Node_extension_1_input_4"
        TreeNode93.Text = "4"
        TreeNode94.Name = "Node_extension_1_input_5"
        TreeNode94.Text = ""
        TreeNode95.Name = "Node_extension_1_input_6"
        TreeNode95.Text = ""
        TreeNode96.Name = "Node_extension_1_input_7"
        TreeNode96.Text = ""
        TreeNode97.Name = "Node_extension_1_input_8"
        TreeNode97.Text = ""
        TreeNode98.Name = "Node_extension_1_input"
        TreeNode98.Text = "Проводные зоны"
        TreeNode99.Name = "Node_extension_1_output_1"
        TreeNode99.Text = "1"
        TreeNode100.Name = "Node_extension_1_output_2"
        TreeNode100.Text = "2"
        TreeNode101.Name = "Node_extension_1_output_3"
        TreeNode101.Text = "3"
        TreeNode102.Name = "Node_extension_1_output_4"
        TreeNode102.Text = "4"
        TreeNode103.Name = "Node_extension_1_output_5"
        TreeNode103.Text = ""
        TreeNode104.Name = "Node_extension_1_output_6"
        TreeNode104.Text = ""
        TreeNode105.Name = "Node_extension_1_output_7"
        TreeNode105.Text = ""
        TreeNode106.Name = "Node_extension_1_output_8"
        TreeNode106.Text = ""
        TreeNode107.Name = "Node_extension_1_output"
        TreeNode107.Text = "Выходы"
        TreeNode108.Name = "Node_extension_1"
        TreeNode108.Text = "1"
        TreeNode109.Name = "Node_extension_2_type"
        TreeNode109.Text = "Тип платы"
        TreeNode110.Name = "Node_extension_2_input_1"
        TreeNode110.Text = "1"
        TreeNode111.Name = "Node_extension_2_input_2"
        TreeNode111.Text = "2"
        TreeNode112.Name = "Node_extension_2_input_3"
        TreeNode112.Text = "3"
        TreeNode113.Name = "Node_extension_2_input_4"
        TreeNode113.Text = "4"
        TreeNode114.Name = "Node_extension_2_input_5"
        TreeNode114.Text = ""
        TreeNode115.Name = "Node_extension_2_input_6"
        TreeNode115.Text = ""
        TreeNode116.Name = "Node_extension_2_input_7"
        TreeNode116.Text = ""
        TreeNode117.Name = "Node_extension_2_input_8"
        TreeNode117.Text = ""
        TreeNode118.Name = "Node_extension_2_input"
        TreeNode118.Text = "Проводные зоны"
        TreeNode119.Name = "Node_extension_2_output_1"
        TreeNode119.Text = "1"
        TreeNode120.Name = "Node_extension_2_output_2"
        TreeNode120.Text = "2"
        TreeNode121.Name = "Node_extension_2_output_3"
        TreeNode121.Text = "3"
        TreeNode122.Name = "Node_extension_2_output_4"
        TreeNode122.Text = "4"
        TreeNode123.Name = "Node_extension_2_output_5"
        TreeNode123.Text = ""
        TreeNode124.Name = "Node_extension_2_output_6"
        TreeNode124.Text = ""
        TreeNode125.Name = "Node_extension_2_output_7"
        TreeNode125.Text = ""
        TreeNode126.Name = "Node_extension_2_output_8"
        TreeNode126.Text = ""
        TreeNode127.Name = "Node_extension_2_output"
        TreeNode127.Text = "Выходы"
        TreeNode128.Name = "Node_extension_2"
        TreeNode128.Text = "2"
        TreeNode129.Name = "Node_extension_3_type"
        TreeNode129.Text = "Тип платы"
        TreeNode130.Name = "Node_extension_3_input_1"
        TreeNode130.Text = "1"
        TreeNode131.Name = "Node_extension_3_input_2"
        TreeNode131.Text = "2"
        TreeNode132.Name = "Node_extension_3_input_3"
        TreeNode132.Text = "3"
        TreeNode133.Name = "Node_extension_3_input_4"
        TreeNode133.Text = "4"
        TreeNode134.Name = "Node_extension_3_input_5"
        TreeNode134.Text = ""
        TreeNode135.Name = "Node_extension_3_input_6"
        TreeNode135.Text = ""
        TreeNode136.Name = "Node_extension_3_input_7"
        TreeNode136.Text = ""
        TreeNode137.Name = "Node_extension_3_input_8"
        TreeNode137.Text = ""
        TreeNode138.Name = "Node_extension_3_input"
        TreeNode138.Text = "Проводные зоны"
        TreeNode139.Name = "Node_extension_3_output_1"
        TreeNode139.Text = "1"
        TreeNode140.Name = "Node_extension_3_output_2"
        TreeNode140.Text = "2"
        TreeNode141.Name = "Node_extension_3_output_3"
        TreeNode141.Text = "3"
        TreeNode142.Name = "Node_extension_3_output_4"
        TreeNode142.Text = "4"
        TreeNode143.Name = "Node_extension_3_output_5"
        TreeNode143.Text = ""
        TreeNode144.Name = "Node_extension_3_output_6"
        TreeNode144.Text = ""
        TreeNode145.Name = "Node_extension_3_output_7"
        TreeNode145.Text = ""
        TreeNode146.Name = "Node_extension_3_output_8"
        TreeNode146.Text = ""
        TreeNode147.Name = "Node_extension_3_output"
        TreeNode147.Text = "Выходы"
        TreeNode148.Name = "Node_extension_3"
        TreeNode148.Text = "3"
        TreeNode149.Name = "Node_extension_4_type"
        TreeNode149.Text = "Тип платы"
        TreeNode150.Name = "Node_extension_4_input_1"
        TreeNode150.Text = "1"
        TreeNode151.Name = "Node_extension_4_input_2"
        TreeNode151.Text = "2"
        TreeNode152.Name = "Node_extension_4_input_3"
        TreeNode152.Text = "3"
        TreeNode153.Name = "Node_extension_4_input_4"
        TreeNode153.Text = "4"
        TreeNode154.Name = "Node_extension_4_input_5"
        TreeNode154.Text = ""
        TreeNode155.Name = "Node_extension_4_input_6"
        TreeNode155.Text = ""
        TreeNode156.Name = "Node_extension_4_input_7"
        TreeNode156.Text = ""
        TreeNode157.Name = "Node_extension_4_input_8"
        TreeNode157.Text = ""
        TreeNode158.Name = "Node_extension_4_input"
        TreeNode158.Text = "Проводные зоны"
        TreeNode159.Name = "Node_extension_4_output_1"
        TreeNode159.Text = "1"
        TreeNode160.Name = "Node_extension_4_output_2"
        TreeNode160.Text = "2"
        TreeNode161.Name = "Node_extension_4_output_3"
        TreeNode161.Text = "3"
        TreeNode162.Name = "Node_extension_4_output_4"
        TreeNode162.Text = "4"
        TreeNode163.Name = "Node_extension_4_output_5"
        TreeNode163.Text = ""
        TreeNode164.Name = "Node_extension_4_output_6"
        TreeNode164.Text = ""
        TreeNode165.Name = "Node_extension_4_output_7"
        TreeNode165.Text = ""
        TreeNode166.Name = "Node_extension_4_output_8"
        TreeNode166.Text = ""
        TreeNode167.Name = "Node_extension_4_output"
        TreeNode167.Text = "Выходы"
        TreeNode168.Name = "Node_extension_4"
        TreeNode168.Text = "4"
        TreeNode169.Name = "Node_extension"
        TreeNode169.Text = "Платы расширения по RS485"
        TreeNode170.Name = "Node_timetable_1"
        TreeNode170.Text = "Расписание-1 (24 ч, ежедневно)"
        TreeNode171.Name = "Node_timetable_2"
        TreeNode171.Text = "Расписание-2 (24 ч, ежедневно)"
        TreeNode172.Name = "Node_timetable_3"
        TreeNode172.Text = "Расписание-3 (24 ч, ПН-ПТ)"
        TreeNode173.Name = "Node_timetable_4"
        TreeNode173.Text = "Расписание-4 (24 ч, ПН-ПТ)"
        TreeNode174.Name = "Node_timetable_5"
        TreeNode174.Text = "Расписание-5 (24 ч, СБ-ВС)"
        TreeNode175.Name = "Node_timetable_6"
        TreeNode175.Text = "Расписание-6 (24 ч, СБ-ВС)"
        TreeNode176.Name = "Node_timetable_7"
        TreeNode176.Text = "Расписание-7 (24 ч/2, неделя)"
        TreeNode177.Name = "Node_timetable_8"
        TreeNode177.Text = "Расписание-8 (24 ч/2, неделя)"
        TreeNode178.Name = "Node_timetable"
        TreeNode178.Text = "Расписания"
        TreeNode179.Name = "Node_adc_1"
        TreeNode179.Text = "Аналоговый вход-1"
        TreeNode180.Name = "Node_adc_2"
        TreeNode180.Text = "Аналоговый вход-2"
        TreeNode181.Name = "Node_adc_3"
        TreeNode181.Text = "Аналоговый вход-3"
        TreeNode182.Name = "Node_adc"
        TreeNode182.Text = "Аналоговые входа"
        TreeNode183.Name = "Node_expert_1_1"
        TreeNode183.Text = "1"
        TreeNode184.Name = "Node_expert_1_2"
        TreeNode184.Text = "2"
        TreeNode185.Name = "Node_expert_1_3"
        TreeNode185.Text = "3"
        TreeNode186.Name = "Node_expert_1_4"
        TreeNode186.Text = "4"
        TreeNode187.Name = "Node_expert_1_5"
        TreeNode187.Text = "5"
        TreeNode188.Name = "Node_expert_1_6"
        TreeNode188.Text = "6"
        TreeNode189.Name = "Node_expert_1_7"
        TreeNode189.Text = "7"
        TreeNode190.Name = "Node_expert_1_8"
        TreeNode190.Text = "8"
        TreeNode191.Name = "Node_expert_1"
        TreeNode191.Text = "Блок-1"
        TreeNode192.Name = "Node_expert_2_1"
        TreeNode192.Text = "1"
        TreeNode193.Name = "Node_expert_2_2"
        TreeNode193.Text = "2"
        TreeNode194.Name = "Node_expert_2_3"
        TreeNode194.Text = "3"
        TreeNode195.Name = "Node_expert_2_4"
        TreeNode195.Text = "4"
        TreeNode196.Name = "Node_expert_2_5"
        TreeNode196.Text = "5"
        TreeNode197.Name = "Node_expert_2_6"
        TreeNode197.Text = "6"
        TreeNode198.Name = "Node_expert_2_7"
        TreeNode198.Text = "7"
        TreeNode199.Name = "Node_expert_2_8"
        TreeNode199.Text = "8"
        TreeNode200.Name = "Node_expert_2"
        TreeNode200.Text = "Блок-2"
        TreeNode201.Name = "Node_expert_3_1"
        TreeNode201.Text = "1"
        TreeNode202.Name = "Node_expert_3_2"
        TreeNode202.Text = "2"
        TreeNode203.Name = "Node_expert_3_3"
        TreeNode203.Text = "3"
        TreeNode204.Name = "Node_expert_3_4"
        TreeNode204.Text = "4"
        TreeNode205.Name = "Node_expert_3_5"
        TreeNode205.Text = "5"
        TreeNode206.Name = "Node_expert_3_6"
        TreeNode206.Text = "6"
        TreeNode207.Name = "Node_expert_3_7"
        TreeNode207.Text = "7"
        TreeNode208.Name = "Node_expert_3_8"
        TreeNode208.Text = "8"
        TreeNode209.Name = "Node_expert_3"
        TreeNode209.Text = "Блок-3"
        TreeNode210.Name = "Node_expert_4_1"
        TreeNode210.Text = "1"
        TreeNode211.Name = "Node_expert_4_2"
        TreeNode211.Text = "2"
        TreeNode212.Name = "Node_expert_4_3"
        TreeNode212.Text = "3"
        TreeNode213.Name = "Node_expert_4_4"
        TreeNode213.Text = "4"
        TreeNode214.Name = "Node_expert_4_5"
        TreeNode214.Text = "5"
        TreeNode215.Name = "Node_expert_4_6"
        TreeNode215.Text = "6"
        TreeNode216.Name = "Node_expert_4_7"
        TreeNode216.Text = "7"
        TreeNode217.Name = "Node_expert_4_8"
        TreeNode217.Text = "8"
        TreeNode218.Name = "Node_expert_4"
        TreeNode218.Text = "Блок-4"
        TreeNode219.Name = "Node_expert"
        TreeNode219.Text = "Радиорозетки Expert"
        Me.TreeView_Config.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode29, TreeNode46, TreeNode55, TreeNode68, TreeNode86, TreeNode87, TreeNode88, TreeNode169, TreeNode178, TreeNode182, TreeNode219})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
