' Stand-in for the DevExpress WinForms controls that FrmMain uses, written for this project from how
' FrmMain calls them; it is not DevExpress's code. Designer-only settings are just stored; the behaviour
' the program relies on is built on the ordinary Windows Forms controls.
Imports System.ComponentModel
Imports System.Linq

Namespace DevExpress.Utils
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
    End Class

    ''' <summary>
    ''' The Use flags here are plain settings that nothing reads or sets, unlike DevExpress, where
    ''' assigning Font or BackColor to an appearance turns on the matching UseFont or UseBackColor.
    ''' </summary>
    Public Class AppearanceObject
        Public Property Font As Font
        Public Property FontStyleDelta As FontStyle
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions()
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ' Blank vector art: images are only carried, never drawn.
    Public Class SvgImage
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public Enum LineAnimationElementType : [Default] : Circular : End Enum
    Public Enum WaitingAnimatorType : [Default] : OneCirculeWithFade : End Enum
End Namespace

Namespace DevExpress.Utils.Layout
    Public Enum TablePanelEntityStyle : Absolute : Relative : End Enum

    Public MustInherit Class TablePanelEntity
        Friend ReadOnly Style As TablePanelEntityStyle
        Friend ReadOnly Size As Single
        Protected Sub New(style As TablePanelEntityStyle, size As Single)
            Me.Style = style
            Me.Size = size
        End Sub
        Friend Function Kind() As SizeType
            Return If(Style = TablePanelEntityStyle.Absolute, SizeType.Absolute, SizeType.Percent)
        End Function
    End Class

    Public Class TablePanelColumn
        Inherits TablePanelEntity
        Public Sub New(style As TablePanelEntityStyle, width As Single)
            MyBase.New(style, width)
        End Sub
    End Class

    Public Class TablePanelRow
        Inherits TablePanelEntity
        Public Sub New(style As TablePanelEntityStyle, height As Single)
            MyBase.New(style, height)
        End Sub
    End Class

    Public Class TablePanelEntityCollection(Of T As TablePanelEntity)
        Friend ReadOnly Items As New List(Of T)()
        Private ReadOnly _changed As Action
        Friend Sub New(changed As Action)
            _changed = changed
        End Sub
        Public Sub AddRange(entities As T())
            Items.AddRange(entities)
            _changed()
        End Sub
    End Class

    ' A grid panel: Absolute columns and rows keep their pixel size, Relative ones share the space
    ' left in proportion to their values. Every child fills its cell.
    Public Class TablePanel
        Inherits TableLayoutPanel
        Implements ISupportInitialize
        Public ReadOnly Property Columns As TablePanelEntityCollection(Of TablePanelColumn)
        Public ReadOnly Property Rows As TablePanelEntityCollection(Of TablePanelRow)
        Public Sub New()
            Columns = New TablePanelEntityCollection(Of TablePanelColumn)(AddressOf ApplyColumns)
            Rows = New TablePanelEntityCollection(Of TablePanelRow)(AddressOf ApplyRows)
        End Sub
        ' Relative values become percentages adding up to 100, so their ratio is kept on any runtime.
        Private Shared Function Sizes(Of T As TablePanelEntity)(items As List(Of T)) As Single()
            Dim relative As Single = items.Where(Function(i) i.Style = TablePanelEntityStyle.Relative).Sum(Function(i) i.Size)
            Return items.Select(Function(i) If(i.Style = TablePanelEntityStyle.Absolute, i.Size, i.Size / relative * 100.0F)).ToArray()
        End Function
        Private Sub ApplyColumns()
            Dim widths As Single() = Sizes(Columns.Items)
            ColumnStyles.Clear()
            ColumnCount = widths.Length
            For i As Integer = 0 To widths.Length - 1
                ColumnStyles.Add(New ColumnStyle(Columns.Items(i).Kind(), widths(i)))
            Next
        End Sub
        Private Sub ApplyRows()
            Dim heights As Single() = Sizes(Rows.Items)
            RowStyles.Clear()
            RowCount = heights.Length
            For i As Integer = 0 To heights.Length - 1
                RowStyles.Add(New RowStyle(Rows.Items(i).Kind(), heights(i)))
            Next
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            e.Control.Dock = DockStyle.Fill
            MyBase.OnControlAdded(e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class

    Public Enum StackPanelLayoutDirection : LeftToRight : TopDown : End Enum

    ' Stacks its children one after another without wrapping.
    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements ISupportInitialize
        Private _direction As StackPanelLayoutDirection
        Public Sub New()
            WrapContents = False
        End Sub
        Public Property LayoutDirection As StackPanelLayoutDirection
            Get
                Return _direction
            End Get
            Set(value As StackPanelLayoutDirection)
                _direction = value
                FlowDirection = If(value = StackPanelLayoutDirection.TopDown, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum CheckBoxStyle : [Default] : SvgRadioButton2 : End Enum
    Public Enum TextEditStyles : Standard : DisableTextEditor : End Enum
    Public Enum ButtonPredefines : Combo : End Enum

    Public Class EditorButton
        Private ReadOnly _kind As ButtonPredefines
        ''' <summary>
        ''' The kind is only stored, and this stub draws no editor buttons, whereas DevExpress draws
        ''' one for each EditorButton in the collection.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines)
            _kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Private ReadOnly _items As New List(Of EditorButton)()
        Public Sub AddRange(buttons As EditorButton())
            _items.AddRange(buttons)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode : [Default] : Vertical : End Enum
    Public Enum ImageAlignToText : None : LeftCenter : End Enum
    Public Enum DropDownArrowStyle : [Default] : Show : End Enum

    Public Class FormIconOptions
        Public Property Image As Image
    End Class

    ''' <summary>
    ''' Appearance and IconOptions are only stored here, so neither the form's font, back colour nor
    ''' icon changes, unlike DevExpress's XtraForm, which applies them.
    ''' </summary>
    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        Public ReadOnly Property IconOptions As New FormIconOptions()
    End Class

    Public Class ButtonImageOptions
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
    End Class

    ''' <summary>
    ''' ImageOptions and Appearance are only stored, so this stub's button shows its plain text
    ''' without the image or font set through them, unlike DevExpress's SimpleButton.
    ''' </summary>
    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        Public ReadOnly Property ImageOptions As New ButtonImageOptions()
    End Class

    ' A button whose click opens its DropDownControl popup just below it.
    Public Class DropDownButton
        Inherits SimpleButton
        Public Property DropDownArrowStyle As DropDownArrowStyle
        Public Property DropDownControl As DevExpress.XtraBars.PopupMenu
        ''' <summary>
        ''' Any click both raises Click and opens the popup, whereas DevExpress's DropDownButton by
        ''' default raises Click from its main part and opens the popup only from its arrow part.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If DropDownControl IsNot Nothing Then DropDownControl.ShowPopup(PointToScreen(New Point(0, Height)))
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If DropDownArrowStyle <> DropDownArrowStyle.Show Then Return
            Dim x As Integer = Width - 14, y As Integer = Height \ 2 - 2
            Using b As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, New Point() {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
            End Using
        End Sub
    End Class

    Public Class LabelImageOptions
        Public Property Alignment As ContentAlignment
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
    End Class

    ''' <summary>
    ''' Appearance, AutoSizeMode, ImageAlignToText and ImageOptions are only stored; this stub's
    ''' label draws plain text with no image, unlike DevExpress's LabelControl.
    ''' </summary>
    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        Public Property AutoSizeMode As LabelAutoSizeMode
        Public Property ImageAlignToText As ImageAlignToText
        Public ReadOnly Property ImageOptions As New LabelImageOptions()
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class

    ' Base of the editors' Properties objects, which the designer brackets with BeginInit/EndInit.
    Public MustInherit Class EditorProperties
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class

    Public Class CheckBoxOptions
        Public Property Style As DevExpress.XtraEditors.Controls.CheckBoxStyle
    End Class

    Public Class CheckEditProperties
        Inherits EditorProperties
        Private ReadOnly _owner As CheckEdit
        Private _radioGroupIndex As Integer = -1
        Friend Sub New(owner As CheckEdit)
            _owner = owner
        End Sub
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        ''' <summary>
        ''' Stored only, like Appearance above; DevExpress sizes a CheckEdit to fit its caption when
        ''' AutoWidth is set, which this stub never does.
        ''' </summary>
        Public Property AutoWidth As Boolean
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions()
        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
        ' Edits of one parent with the same index (0 or more) form a radio group; -1 means none.
        Public Property RadioGroupIndex As Integer
            Get
                Return _radioGroupIndex
            End Get
            Set(value As Integer)
                _radioGroupIndex = value
                _owner.Invalidate()
            End Set
        End Property
    End Class

    ' A check box showing Properties.Caption; Checked and EditValue are one state. Checking a radio
    ' group member first unchecks the other members in the same parent (each raises CheckedChanged);
    ' a click on a checked member leaves it checked.
    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As CheckEditProperties
        Public Property MenuManager As DevExpress.XtraBars.BarManager
        Public Sub New()
            Properties = New CheckEditProperties(Me)
            AutoCheck = False
        End Sub
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso CBool(value)
            End Set
        End Property
        Private ReadOnly Property InGroup As Boolean
            Get
                Return Properties IsNot Nothing AndAlso Properties.RadioGroupIndex >= 0
            End Get
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            If Not (InGroup AndAlso Checked) Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso InGroup AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckEdit = TryCast(c, CheckEdit)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.Checked AndAlso
                            other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then
                        other.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
        ' Grouped or radio-styled edits get a round mark; plain ones keep the check box look.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Properties Is Nothing OrElse Not (InGroup OrElse Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2) Then
                MyBase.OnPaint(e)
                Return
            End If
            RadioMark.Paint(Me, e)
        End Sub
    End Class

    ' The pick list of a ComboBoxEdit; it edits the combo's own Items.
    Public Class ComboBoxItemCollection
        Private ReadOnly _owner As ComboBoxEdit
        Friend Sub New(owner As ComboBoxEdit)
            _owner = owner
        End Sub
        Public Sub Add(item As Object)
            _owner.Items.Add(item)
        End Sub
        Public Sub AddRange(items As Object())
            _owner.Items.AddRange(items)
        End Sub
        Public Sub Clear()
            _owner.Items.Clear()
            _owner.RaiseIfChoiceChanged()
        End Sub
    End Class

    Public Class ComboBoxProperties
        Inherits EditorProperties
        Private ReadOnly _owner As ComboBoxEdit
        Private _style As DevExpress.XtraEditors.Controls.TextEditStyles
        Friend Sub New(owner As ComboBoxEdit)
            _owner = owner
            Items = New ComboBoxItemCollection(owner)
        End Sub
        Public ReadOnly Property Items As ComboBoxItemCollection
        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection()
        ' DisableTextEditor makes the edit pick-only.
        Public Property TextEditStyle As DevExpress.XtraEditors.Controls.TextEditStyles
            Get
                Return _style
            End Get
            Set(value As DevExpress.XtraEditors.Controls.TextEditStyles)
                _style = value
                _owner.DropDownStyle = If(value = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
    End Class

    ' A pick list. EditValue is the chosen item (Nothing when none). SelectedIndexChanged is raised
    ' whenever the choice changes, also when clearing the items drops it.
    Public Class ComboBoxEdit
        Inherits ComboBox
        Private _lastIndex As Integer = -1
        Public ReadOnly Property Properties As ComboBoxProperties
        Public Sub New()
            Properties = New ComboBoxProperties(Me)
        End Sub
        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return SelectedItem
                If DropDownStyle <> ComboBoxStyle.DropDownList AndAlso Text <> "" Then Return Text
                Return Nothing
            End Get
            Set(value As Object)
                Dim index As Integer = If(value Is Nothing, -1, Items.IndexOf(value))
                SelectedIndex = index
                If index < 0 AndAlso value IsNot Nothing AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then Text = CStr(value)
                RaiseIfChoiceChanged()
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            _lastIndex = SelectedIndex
            MyBase.OnSelectedIndexChanged(e)
        End Sub
        Friend Sub RaiseIfChoiceChanged()
            If SelectedIndex <> _lastIndex Then OnSelectedIndexChanged(EventArgs.Empty)
        End Sub
    End Class

    Public Class ProgressBarProperties
        Inherits EditorProperties
        Private ReadOnly _owner As Control
        Private _showTitle As Boolean
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        ' True shows the percentage over the bar.
        Public Property ShowTitle As Boolean
            Get
                Return _showTitle
            End Get
            Set(value As Boolean)
                _showTitle = value
                _owner.Invalidate()
            End Set
        End Property
    End Class

    ' A bar filled to Position percent (0-100).
    Public Class ProgressBarControl
        Inherits Control
        Private _position As Integer
        Public ReadOnly Property Properties As ProgressBarProperties
        Public Property MenuManager As DevExpress.XtraBars.BarManager
        Public Sub New()
            Properties = New ProgressBarProperties(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        ''' <summary>
        ''' The range is fixed at 0 to 100 in this stub, while DevExpress's ProgressBarControl
        ''' clamps Position to Properties.Minimum and Maximum, which are 0 and 100 only by default.
        ''' </summary>
        Public Property Position As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = Math.Max(0, Math.Min(100, value))
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(SystemColors.Window)
            Dim filled As Integer = CInt((Width - 2) * _position / 100.0)
            e.Graphics.FillRectangle(SystemBrushes.Highlight, 1, 1, filled, Math.Max(0, Height - 2))
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If Properties.ShowTitle Then
                TextRenderer.DrawText(e.Graphics, _position & "%", Font, ClientRectangle, SystemColors.ControlText,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraWaitForm
    ' Shows Caption in bold with Description below it.
    Public Class ProgressPanel
        Inherits Control
        Private _caption As String = "Please Wait"
        Private _description As String = "Loading ..."
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        ''' <summary>
        ''' Both animation settings are only stored; this stub paints still text with no wait
        ''' indicator, whereas DevExpress's ProgressPanel draws an animated one beside the caption.
        ''' </summary>
        Public Property LineAnimationElementType As DevExpress.Utils.Animation.LineAnimationElementType
        Public Property WaitAnimationType As DevExpress.Utils.Animation.WaitingAnimatorType
        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Invalidate()
            End Set
        End Property
        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Using bold As New Font(Font, FontStyle.Bold)
                Dim lineHeight As Integer = TextRenderer.MeasureText("Ag", bold).Height
                Dim top As Integer = Math.Max(0, (Height - 2 * lineHeight) \ 2)
                Dim flags As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
                TextRenderer.DrawText(e.Graphics, _caption, bold, New Rectangle(8, top, Math.Max(0, Width - 16), lineHeight), ForeColor, flags)
                TextRenderer.DrawText(e.Graphics, _description, Font, New Rectangle(8, top + lineHeight, Math.Max(0, Width - 16), lineHeight), ForeColor, flags)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars
    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property LargeImage As Image
    End Class

    Public Class BarItem
        Inherits Component
        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property Name As String = ""
        Public ReadOnly Property ImageOptions As New BarItemImageOptions()
        ' Set when the item is added to a BarManager's Items.
        Public Property Manager As BarManager
        Public Event ItemClick As ItemClickEventHandler
        ' Raises this item's ItemClick, then its manager's.
        Public Sub PerformClick()
            Dim e As New ItemClickEventArgs(Me)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarItemCollection
        Private ReadOnly _owner As BarManager
        Private ReadOnly _items As New List(Of BarItem)()
        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub
        Public Sub AddRange(items As BarItem())
            For Each item As BarItem In items
                item.Manager = _owner
                _items.Add(item)
            Next
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
            Items = New BarItemCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub
        Public ReadOnly Property Items As BarItemCollection
        ''' <summary>
        ''' Form, DockControls and MaxItemId are only stored, so this stub docks no bars on the
        ''' form, unlike DevExpress's BarManager.
        ''' </summary>
        Public Property Form As Control
        Public ReadOnly Property DockControls As New List(Of BarDockControl)()
        Public Property MaxItemId As Integer
        Public Event ItemClick As ItemClickEventHandler
        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class

    ' An empty edge strip of a BarManager; it shows nothing.
    Public Class BarDockControl
        Inherits Control
        Public Property Manager As BarManager
    End Class

    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class LinkPersistInfoCollection
        Friend ReadOnly Items As New List(Of LinkPersistInfo)()
        Public Sub AddRange(links As LinkPersistInfo())
            Items.AddRange(links)
        End Sub
    End Class

    ' A context menu of the linked items; choosing one calls that item's PerformClick.
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Private _menu As ContextMenuStrip
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property LinksPersistInfo As New LinkPersistInfoCollection()
        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public Sub ShowPopup(screenPoint As Point)
            If _menu Is Nothing Then _menu = New ContextMenuStrip()
            _menu.Items.Clear()
            For Each link As LinkPersistInfo In LinksPersistInfo.Items
                Dim item As BarItem = link.Item
                _menu.Items.Add(item.Caption, item.ImageOptions.Image, Sub(s, e) item.PerformClick())
            Next
            _menu.Show(screenPoint)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class
End Namespace
