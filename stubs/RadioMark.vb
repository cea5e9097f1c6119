' Part of the stand-ins in this folder (not vendor code): draws a check box that acts as a radio
' choice (DevExpress CheckEdit in a radio group, DotNetBar CheckBoxX in RadioButton style).
Friend Module RadioMark
    Friend Sub Paint(box As CheckBox, e As PaintEventArgs)
        Using b As New SolidBrush(box.BackColor)
            e.Graphics.FillRectangle(b, box.ClientRectangle)
        End Using
        Dim state As ButtonState = If(box.Checked, ButtonState.Checked, ButtonState.Normal)
        If Not box.Enabled Then state = state Or ButtonState.Inactive
        ControlPaint.DrawRadioButton(e.Graphics, New Rectangle(1, Math.Max(0, (box.Height - 13) \ 2), 13, 13), state)
        Dim textRect As New Rectangle(17, 0, Math.Max(0, box.Width - 17), box.Height)
        TextRenderer.DrawText(e.Graphics, box.Text, box.Font, textRect, If(box.Enabled, box.ForeColor, SystemColors.GrayText),
                              TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        If box.Focused Then ControlPaint.DrawFocusRectangle(e.Graphics, textRect)
    End Sub
End Module
