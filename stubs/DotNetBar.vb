' Stand-in for the DevComponents DotNetBar controls that frmBokgu uses, written for this project
' from how frmBokgu calls them. It is not DevComponents' code. Designer-only settings are stored
' and otherwise ignored; only the behaviour frmBokgu relies on is implemented.

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        Office2007
    End Enum
    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum
    Public Enum eBorderType
        SingleLine
    End Enum
    Public Enum eCornerType
        Square
    End Enum
    Public Enum eButtonColor
        Office2007WithBackground
    End Enum
    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    ''' <summary>A colour given by its colour-scheme part (stored only).</summary>
    Public Class SchemeColor
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>The Style object of PanelEx. Alignment places the panel's text.</summary>
    Public Class PanelStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property BackColor1 As New SchemeColor
        Public ReadOnly Property BackColor2 As New SchemeColor
        Public ReadOnly Property BorderColor As New SchemeColor
        Public ReadOnly Property ForeColor As New SchemeColor
        Public Property Border As eBorderType
        Public Property GradientAngle As Integer
    End Class

    ''' <summary>The Border / BackgroundStyle objects (stored only).</summary>
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
    End Class

    ''' <summary>A panel that paints its Text inside a single-line border.</summary>
    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New PanelStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As Rectangle = ClientRectangle
            If r.Width <= 1 OrElse r.Height <= 1 Then Return
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            Using sf As New StringFormat(), br As New SolidBrush(ForeColor)
                sf.Alignment = Style.Alignment
                sf.LineAlignment = StringAlignment.Center
                r.Inflate(-4, -2)
                e.Graphics.DrawString(Text, Font, br, r, sf)
            End Using
        End Sub
    End Class

    ''' <summary>A label whose TextAlignment (Near / Center / Far) places the text horizontally.</summary>
    Public Class LabelX
        Inherits Label
        Private _alignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public Property TextAlignment As StringAlignment
            Get
                Return _alignment
            End Get
            Set(value As StringAlignment)
                _alignment = value
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property
    End Class

    ''' <summary>An item of a ButtonX drop-down: a component with a Name and a Text.</summary>
    Public Class BaseItem
        Inherits System.ComponentModel.Component
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    ''' <summary>A drop-down entry; Click is raised with the ButtonItem itself as sender.</summary>
    Public Class ButtonItem
        Inherits BaseItem
        Public Event Click As EventHandler

        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A button; with SubItems, a click drops them down as a menu below the button.</summary>
    Public Class ButtonX
        Inherits Button
        Private _menu As ContextMenuStrip
        Public ReadOnly Property SubItems As New List(Of BaseItem)
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property Style As eDotNetBarStyle
        Public Property ColorTable As eButtonColor

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If SubItems.Count = 0 Then Return
            If _menu Is Nothing Then _menu = New ContextMenuStrip()
            _menu.Items.Clear()
            For Each item As BaseItem In SubItems
                Dim entry As New ToolStripMenuItem(item.Text) With {.Tag = item}
                AddHandler entry.Click, AddressOf MenuEntryClick
                _menu.Items.Add(entry)
            Next
            _menu.Show(Me, New Point(0, Height))
        End Sub

        Private Sub MenuEntryClick(sender As Object, e As EventArgs)
            Dim item As ButtonItem = TryCast(DirectCast(sender, ToolStripItem).Tag, ButtonItem)
            If item IsNot Nothing Then item.RaiseClick()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SubItems.Count = 0 Then Return
            ' A small arrow at the right edge marks a button that drops down a menu.
            Dim x As Integer = Width - 12, y As Integer = Height \ 2 - 1
            Using br As New SolidBrush(ForeColor)
                e.Graphics.FillPolygon(br, New Point() {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then _menu.Dispose() : _menu = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>A TextBox with stored Border settings; PreventEnterBeep swallows the Enter key press.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public Property PreventEnterBeep As Boolean

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>
    ''' A check box. With CheckBoxStyle = RadioButton it is drawn as a radio button, a click only
    ''' checks it, and checking it (by code or by the user) unchecks the other radio-style
    ''' CheckBoxX controls in the same parent. Checked and CheckState are CheckBox's own and stay
    ''' in step; CheckedChanged is raised for each control that changes.
    ''' </summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Private _boxStyle As eCheckBoxStyle = eCheckBoxStyle.CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
        Public Property Style As eDotNetBarStyle

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _boxStyle
            End Get
            Set(value As eCheckBoxStyle)
                _boxStyle = value
                ' A radio button is not toggled off by a click; OnClick only checks it.
                AutoCheck = (value = eCheckBoxStyle.CheckBox)
                Invalidate()
            End Set
        End Property

        Private Function IsRadio() As Boolean
            Return _boxStyle = eCheckBoxStyle.RadioButton
        End Function

        Protected Overrides Sub OnClick(e As EventArgs)
            If IsRadio AndAlso Not Checked Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If IsRadio AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckBoxX = TryCast(c, CheckBoxX)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.IsRadio Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not IsRadio Then
                MyBase.OnPaint(e)
                Return
            End If
            RadioMark.Paint(Me, e)
        End Sub
    End Class

    ''' <summary>
    ''' A progress bar filled in proportion Value / Maximum (minimum 0), with Text drawn over it
    ''' when TextVisible. A Value outside 0..Maximum is kept as assigned; only the drawn fill is
    ''' clamped to 0-100%, so setting it never throws.
    ''' </summary>
    Public Class ProgressBarX
        Inherits Control
        Private _value As Integer
        Private _maximum As Integer = 100
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TextVisible As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                If v <> _value Then _value = v : Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                If v <> _maximum Then _maximum = v : Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            g.Clear(SystemColors.Window)
            If r.Width <= 2 OrElse r.Height <= 2 Then Return
            Dim fraction As Double = 0
            If _maximum > 0 Then fraction = Math.Max(0.0, Math.Min(1.0, _value / CDbl(_maximum)))
            Dim fillWidth As Integer = CInt(Math.Round((r.Width - 2) * fraction))
            If fillWidth > 0 Then
                Using br As New SolidBrush(Color.FromArgb(110, 170, 230))
                    g.FillRectangle(br, 1, 1, fillWidth, r.Height - 2)
                End Using
            End If
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, r.Width - 1, r.Height - 1)
            If TextVisible AndAlso Text <> "" Then
                TextRenderer.DrawText(g, Text, Font, r, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
