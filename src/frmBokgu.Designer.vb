<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBokgu
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBokgu))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprTableList = New FarPoint.Win.Spread.FpSpread()
        Me.sprTableList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbDB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprRepairList = New FarPoint.Win.Spread.FpSpread()
        Me.sprRepairList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbBokgu = New System.Windows.Forms.ComboBox()
        Me.cmbCheck = New System.Windows.Forms.ComboBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnFlush1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFlush2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFlush3 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFlush4 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFlush5 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFlush6 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnStart = New DevComponents.DotNetBar.ButtonX()
        Me.chk3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeEngineAriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.sprTableList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTableList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.sprRepairList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRepairList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(919, 45)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = "데이터 복구"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 45)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.sprTableList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.sprRepairList)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(919, 517)
        Me.SplitContainer1.SplitterDistance = 204
        Me.SplitContainer1.TabIndex = 4
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.Location = New System.Drawing.Point(51, 62)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(117, 21)
        Me.txtCode.TabIndex = 2
        Me.txtCode.Visible = False
        '
        'sprTableList
        '
        Me.sprTableList.AccessibleDescription = "sprTableList, Sheet1, Row 0, Column 0, "
        Me.sprTableList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTableList.Location = New System.Drawing.Point(0, 38)
        Me.sprTableList.Name = "sprTableList"
        Me.sprTableList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTableList_Sheet1})
        Me.sprTableList.Size = New System.Drawing.Size(204, 479)
        Me.sprTableList.TabIndex = 1
        '
        'sprTableList_Sheet1
        '
        Me.sprTableList_Sheet1.Reset()
        Me.sprTableList_Sheet1.SheetName = "Sheet1"
        Me.sprTableList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTableList_Sheet1.ColumnCount = 2
        Me.sprTableList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprTableList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprTableList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprTableList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "테이블명"
        Me.sprTableList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprTableList_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprTableList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTableList_Sheet1.Columns.Get(0).Label = "C"
        Me.sprTableList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTableList_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprTableList_Sheet1.Columns.Get(1).Label = "테이블명"
        Me.sprTableList_Sheet1.Columns.Get(1).Locked = True
        Me.sprTableList_Sheet1.Columns.Get(1).Tag = "테이블명"
        Me.sprTableList_Sheet1.Columns.Get(1).Width = 128.0!
        Me.sprTableList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.DefaultStyle.Locked = False
        Me.sprTableList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprTableList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprTableList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTableList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprTableList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTableList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprTableList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTableList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.cmbDB)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(204, 38)
        Me.Panel1.TabIndex = 0
        '
        'cmbDB
        '
        Me.cmbDB.FormattingEnabled = True
        Me.cmbDB.Location = New System.Drawing.Point(85, 7)
        Me.cmbDB.Name = "cmbDB"
        Me.cmbDB.Size = New System.Drawing.Size(112, 20)
        Me.cmbDB.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "데이터베이스"
        '
        'sprRepairList
        '
        Me.sprRepairList.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.sprRepairList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprRepairList.Location = New System.Drawing.Point(0, 65)
        Me.sprRepairList.Name = "sprRepairList"
        Me.sprRepairList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRepairList_Sheet1})
        Me.sprRepairList.Size = New System.Drawing.Size(711, 452)
        Me.sprRepairList.TabIndex = 2
        '
        'sprRepairList_Sheet1
        '
        Me.sprRepairList_Sheet1.Reset()
        Me.sprRepairList_Sheet1.SheetName = "Sheet1"
        Me.sprRepairList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRepairList_Sheet1.ColumnCount = 3
        Me.sprRepairList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprRepairList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprRepairList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "테이블명"
        Me.sprRepairList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "상태"
        Me.sprRepairList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "처리사항"
        Me.sprRepairList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprRepairList_Sheet1.Columns.Get(0).Label = "테이블명"
        Me.sprRepairList_Sheet1.Columns.Get(0).Locked = True
        Me.sprRepairList_Sheet1.Columns.Get(0).Width = 128.0!
        Me.sprRepairList_Sheet1.Columns.Get(1).Label = "상태"
        Me.sprRepairList_Sheet1.Columns.Get(1).Locked = True
        Me.sprRepairList_Sheet1.Columns.Get(1).Width = 261.0!
        Me.sprRepairList_Sheet1.Columns.Get(2).Label = "처리사항"
        Me.sprRepairList_Sheet1.Columns.Get(2).Locked = True
        Me.sprRepairList_Sheet1.Columns.Get(2).Width = 261.0!
        Me.sprRepairList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.DefaultStyle.Locked = False
        Me.sprRepairList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprRepairList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprRepairList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprRepairList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprRepairList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprRepairList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepairList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprRepairList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprRepairList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.LabelX1)
        Me.Panel2.Controls.Add(Me.cmbBokgu)
        Me.Panel2.Controls.Add(Me.cmbCheck)
        Me.Panel2.Controls.Add(Me.ButtonX1)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Controls.Add(Me.btnStart)
        Me.Panel2.Controls.Add(Me.chk3)
        Me.Panel2.Controls.Add(Me.chk2)
        Me.Panel2.Controls.Add(Me.chk1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(711, 65)
        Me.Panel2.TabIndex = 1
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(16, 37)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 23)
        Me.LabelX1.TabIndex = 8
        Me.LabelX1.Text = "진행 옵션 :"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbBokgu
        '
        Me.cmbBokgu.FormattingEnabled = True
        Me.cmbBokgu.Location = New System.Drawing.Point(225, 37)
        Me.cmbBokgu.Name = "cmbBokgu"
        Me.cmbBokgu.Size = New System.Drawing.Size(112, 20)
        Me.cmbBokgu.TabIndex = 7
        '
        'cmbCheck
        '
        Me.cmbCheck.FormattingEnabled = True
        Me.cmbCheck.Location = New System.Drawing.Point(102, 37)
        Me.cmbCheck.Name = "cmbCheck"
        Me.cmbCheck.Size = New System.Drawing.Size(112, 20)
        Me.cmbCheck.TabIndex = 6
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ButtonX1.Location = New System.Drawing.Point(5, 3)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(86, 32)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ButtonX1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnFlush1, Me.btnFlush2, Me.btnFlush3, Me.btnFlush4, Me.btnFlush5, Me.btnFlush6})
        Me.ButtonX1.Symbol = ChrW(&HF006)
        Me.ButtonX1.TabIndex = 5
        Me.ButtonX1.Text = "Flush"
        Me.ButtonX1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'btnFlush1
        '
        Me.btnFlush1.Name = "btnFlush1"
        Me.btnFlush1.Text = "Hosts"
        '
        'btnFlush2
        '
        Me.btnFlush2.Name = "btnFlush2"
        Me.btnFlush2.Text = "Logs"
        '
        'btnFlush3
        '
        Me.btnFlush3.Name = "btnFlush3"
        Me.btnFlush3.Text = "Privileges"
        '
        'btnFlush4
        '
        Me.btnFlush4.Name = "btnFlush4"
        Me.btnFlush4.Text = "Tables"
        '
        'btnFlush5
        '
        Me.btnFlush5.Name = "btnFlush5"
        Me.btnFlush5.Text = "Tables with read Lock"
        '
        'btnFlush6
        '
        Me.btnFlush6.Name = "btnFlush6"
        Me.btnFlush6.Text = "Status"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(613, 12)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 36)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "종료"
        Me.btnExit.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'btnStart
        '
        Me.btnStart.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStart.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnStart.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnStart.Location = New System.Drawing.Point(521, 12)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(86, 36)
        Me.btnStart.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnStart.Symbol = ChrW(&HF0A9)
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "시작"
        Me.btnStart.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'chk3
        '
        '
        '
        '
        Me.chk3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk3.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk3.Location = New System.Drawing.Point(348, 7)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(100, 19)
        Me.chk3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk3.TabIndex = 2
        Me.chk3.Text = "자료최적화"
        Me.chk3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'chk2
        '
        '
        '
        '
        Me.chk2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk2.Location = New System.Drawing.Point(225, 7)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(100, 19)
        Me.chk2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk2.TabIndex = 1
        Me.chk2.Text = "자료복구"
        '
        'chk1
        '
        '
        '
        '
        Me.chk1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk1.Checked = True
        Me.chk1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1.CheckValue = "Y"
        Me.chk1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk1.Location = New System.Drawing.Point(102, 7)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(100, 19)
        Me.chk1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk1.TabIndex = 0
        Me.chk1.Text = "자료체크"
        Me.chk1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'bar
        '
        '
        '
        '
        Me.bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bar.Location = New System.Drawing.Point(0, 609)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(919, 16)
        Me.bar.TabIndex = 5
        Me.bar.Text = "ssss"
        Me.bar.TextVisible = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblInfo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 562)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(919, 47)
        Me.Panel3.TabIndex = 10
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(22, 18)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(48, 12)
        Me.lblInfo.TabIndex = 10
        Me.lblInfo.Text = "Label2"
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeEngineAriaToolStripMenuItem})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(186, 26)
        '
        'ChangeEngineAriaToolStripMenuItem
        '
        Me.ChangeEngineAriaToolStripMenuItem.Name = "ChangeEngineAriaToolStripMenuItem"
        Me.ChangeEngineAriaToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ChangeEngineAriaToolStripMenuItem.Text = "ChangeEngine->Aria"
        '
        'frmBokgu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(919, 625)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.PanelEx1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBokgu"
        Me.Text = "데이터 복구"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.sprTableList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTableList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.sprRepairList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRepairList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprTableList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTableList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbDB As System.Windows.Forms.ComboBox
    Friend WithEvents sprRepairList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRepairList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnStart As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chk3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblInfo As Label
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnFlush1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnFlush2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnFlush3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnFlush4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnFlush5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnFlush6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ctms As ContextMenuStrip
    Friend WithEvents ChangeEngineAriaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmbBokgu As ComboBox
    Friend WithEvents cmbCheck As ComboBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
End Class
