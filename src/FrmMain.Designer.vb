<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer5 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer6 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnStart = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnStop = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.bmFlush = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.bBtnHosts = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnLogs = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnPrivileges = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnTables = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnTwrl = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnStatus = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtnUnlockReadonly = New DevExpress.XtraBars.BarButtonItem()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.btnReStart = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.sprCrashed = New FarPoint.Win.Spread.FpSpread()
        Me.sprCrashed_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRepair = New FarPoint.Win.Spread.FpSpread()
        Me.sprRepair_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTbls = New FarPoint.Win.Spread.FpSpread()
        Me.sprTbls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.chkOptimize = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRepair = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCheck = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbOption = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ddBtnFlush = New DevExpress.XtraEditors.DropDownButton()
        Me.popFlush = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbDB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.prgBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.prgPnl = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.pnlProcess = New DevExpress.Utils.Layout.StackPanel()
        Me.popList = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.chkAnalyze = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.bmFlush, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.sprCrashed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCrashed_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRepair, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRepair_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTbls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTbls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkOptimize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRepair.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popFlush, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbDB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prgBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProcess.SuspendLayout()
        CType(Me.popList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAnalyze.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.SvgImage = CType(resources.GetObject("btnExit.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnExit.Location = New System.Drawing.Point(1119, 6)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(94, 40)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Appearance.Options.UseFont = True
        Me.btnStart.ImageOptions.SvgImage = CType(resources.GetObject("btnStart.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnStart.Location = New System.Drawing.Point(927, 6)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(94, 40)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "시작"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnStop)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnStart)
        Me.PanelControl1.Controls.Add(Me.btnExit)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1218, 51)
        Me.PanelControl1.TabIndex = 2
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Appearance.Options.UseFont = True
        Me.btnStop.ImageOptions.SvgImage = CType(resources.GetObject("btnStop.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnStop.Location = New System.Drawing.Point(1023, 6)
        Me.btnStop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(94, 40)
        Me.btnStop.TabIndex = 3
        Me.btnStop.Text = "일시정지"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.LabelControl1.ImageOptions.SvgImage = CType(resources.GetObject("LabelControl1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LabelControl1.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(164, 47)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "데이터 복구"
        '
        'bmFlush
        '
        Me.bmFlush.DockControls.Add(Me.barDockControlTop)
        Me.bmFlush.DockControls.Add(Me.barDockControlBottom)
        Me.bmFlush.DockControls.Add(Me.barDockControlLeft)
        Me.bmFlush.DockControls.Add(Me.barDockControlRight)
        Me.bmFlush.Form = Me
        Me.bmFlush.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bBtnHosts, Me.bBtnLogs, Me.bBtnPrivileges, Me.bBtnTables, Me.bBtnTwrl, Me.bBtnStatus, Me.bBtnUnlockReadonly})
        Me.bmFlush.MaxItemId = 7
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.bmFlush
        Me.barDockControlTop.Size = New System.Drawing.Size(1218, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 684)
        Me.barDockControlBottom.Manager = Me.bmFlush
        Me.barDockControlBottom.Size = New System.Drawing.Size(1218, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.bmFlush
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 684)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1218, 0)
        Me.barDockControlRight.Manager = Me.bmFlush
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 684)
        '
        'bBtnHosts
        '
        Me.bBtnHosts.Caption = "Hosts"
        Me.bBtnHosts.Id = 0
        Me.bBtnHosts.ImageOptions.Image = CType(resources.GetObject("bBtnHosts.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnHosts.ImageOptions.LargeImage = CType(resources.GetObject("bBtnHosts.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnHosts.Name = "bBtnHosts"
        '
        'bBtnLogs
        '
        Me.bBtnLogs.Caption = "Logs"
        Me.bBtnLogs.Id = 1
        Me.bBtnLogs.ImageOptions.Image = CType(resources.GetObject("bBtnLogs.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnLogs.ImageOptions.LargeImage = CType(resources.GetObject("bBtnLogs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnLogs.Name = "bBtnLogs"
        '
        'bBtnPrivileges
        '
        Me.bBtnPrivileges.Caption = "Privileges"
        Me.bBtnPrivileges.Id = 2
        Me.bBtnPrivileges.ImageOptions.Image = CType(resources.GetObject("bBtnPrivileges.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnPrivileges.ImageOptions.LargeImage = CType(resources.GetObject("bBtnPrivileges.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnPrivileges.Name = "bBtnPrivileges"
        '
        'bBtnTables
        '
        Me.bBtnTables.Caption = "Tables"
        Me.bBtnTables.Id = 3
        Me.bBtnTables.ImageOptions.Image = CType(resources.GetObject("bBtnTables.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnTables.ImageOptions.LargeImage = CType(resources.GetObject("bBtnTables.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnTables.Name = "bBtnTables"
        '
        'bBtnTwrl
        '
        Me.bBtnTwrl.Caption = "Tables With Read Lock"
        Me.bBtnTwrl.Id = 4
        Me.bBtnTwrl.ImageOptions.Image = CType(resources.GetObject("bBtnTwrl.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnTwrl.ImageOptions.LargeImage = CType(resources.GetObject("bBtnTwrl.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnTwrl.Name = "bBtnTwrl"
        '
        'bBtnStatus
        '
        Me.bBtnStatus.Caption = "Status"
        Me.bBtnStatus.Id = 5
        Me.bBtnStatus.ImageOptions.Image = CType(resources.GetObject("bBtnStatus.ImageOptions.Image"), System.Drawing.Image)
        Me.bBtnStatus.ImageOptions.LargeImage = CType(resources.GetObject("bBtnStatus.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.bBtnStatus.Name = "bBtnStatus"
        '
        'bBtnUnlockReadonly
        '
        Me.bBtnUnlockReadonly.Caption = "ReadOnly 해제"
        Me.bBtnUnlockReadonly.Id = 6
        Me.bBtnUnlockReadonly.Name = "bBtnUnlockReadonly"
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 229.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 278.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl4)
        Me.TablePanel1.Controls.Add(Me.sprCrashed)
        Me.TablePanel1.Controls.Add(Me.sprRepair)
        Me.TablePanel1.Controls.Add(Me.sprTbls)
        Me.TablePanel1.Controls.Add(Me.PanelControl3)
        Me.TablePanel1.Controls.Add(Me.PanelControl2)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 51)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1218, 544)
        Me.TablePanel1.TabIndex = 3
        '
        'PanelControl4
        '
        Me.TablePanel1.SetColumn(Me.PanelControl4, 2)
        Me.PanelControl4.Controls.Add(Me.btnReStart)
        Me.PanelControl4.Controls.Add(Me.LabelControl4)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(943, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.TablePanel1.SetRow(Me.PanelControl4, 0)
        Me.PanelControl4.Size = New System.Drawing.Size(272, 54)
        Me.PanelControl4.TabIndex = 8
        '
        'btnReStart
        '
        Me.btnReStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReStart.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReStart.Appearance.Options.UseFont = True
        Me.btnReStart.ImageOptions.SvgImage = CType(resources.GetObject("btnReStart.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnReStart.Location = New System.Drawing.Point(176, 6)
        Me.btnReStart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnReStart.Name = "btnReStart"
        Me.btnReStart.Size = New System.Drawing.Size(94, 40)
        Me.btnReStart.TabIndex = 8
        Me.btnReStart.Text = "재시도"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl4.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl4.ImageOptions.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.LabelControl4.ImageOptions.Image = CType(resources.GetObject("LabelControl4.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl4.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(272, 50)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "손상된 테이블"
        '
        'sprCrashed
        '
        Me.sprCrashed.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.sprCrashed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel1.SetColumn(Me.sprCrashed, 2)
        Me.sprCrashed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCrashed.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCrashed.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCrashed.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprCrashed.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprCrashed.Location = New System.Drawing.Point(943, 63)
        Me.sprCrashed.Name = "sprCrashed"
        Me.TablePanel1.SetRow(Me.sprCrashed, 1)
        Me.sprCrashed.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCrashed_Sheet1})
        Me.sprCrashed.Size = New System.Drawing.Size(272, 478)
        Me.sprCrashed.TabIndex = 7
        Me.sprCrashed.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCrashed.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprCrashed.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprCrashed_Sheet1
        '
        Me.sprCrashed_Sheet1.Reset()
        Me.sprCrashed_Sheet1.SheetName = "Sheet1"
        Me.sprCrashed_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCrashed_Sheet1.ColumnCount = 2
        Me.sprCrashed_Sheet1.RowCount = 1
        Me.sprCrashed_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprCrashed_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCrashed_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "테이블명"
        Me.sprCrashed_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "처리사항"
        Me.sprCrashed_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCrashed_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCrashed_Sheet1.Columns.Get(0).Label = "테이블명"
        Me.sprCrashed_Sheet1.Columns.Get(0).Locked = True
        Me.sprCrashed_Sheet1.Columns.Get(0).Tag = "테이블명"
        Me.sprCrashed_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCrashed_Sheet1.Columns.Get(0).Width = 128.0!
        Me.sprCrashed_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCrashed_Sheet1.Columns.Get(1).Label = "처리사항"
        Me.sprCrashed_Sheet1.Columns.Get(1).Locked = True
        Me.sprCrashed_Sheet1.Columns.Get(1).Tag = "처리사항"
        Me.sprCrashed_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCrashed_Sheet1.Columns.Get(1).Width = 90.0!
        Me.sprCrashed_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.DefaultStyle.Locked = False
        Me.sprCrashed_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprCrashed_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCrashed_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprCrashed_Sheet1.Protect = True
        Me.sprCrashed_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCrashed_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCrashed_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCrashed_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCrashed_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCrashed_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprRepair
        '
        Me.sprRepair.AccessibleDescription = "sprRepair, Sheet1, Row 0, Column 0"
        Me.sprRepair.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel1.SetColumn(Me.sprRepair, 1)
        Me.sprRepair.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprRepair.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRepair.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprRepair.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer3.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer3.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprRepair.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprRepair.Location = New System.Drawing.Point(232, 63)
        Me.sprRepair.Name = "sprRepair"
        Me.TablePanel1.SetRow(Me.sprRepair, 1)
        Me.sprRepair.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRepair_Sheet1})
        Me.sprRepair.Size = New System.Drawing.Size(705, 478)
        Me.sprRepair.TabIndex = 5
        Me.sprRepair.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprRepair.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer4.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer4.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprRepair.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprRepair_Sheet1
        '
        Me.sprRepair_Sheet1.Reset()
        Me.sprRepair_Sheet1.SheetName = "Sheet1"
        Me.sprRepair_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRepair_Sheet1.ColumnCount = 3
        Me.sprRepair_Sheet1.RowCount = 1
        Me.sprRepair_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprRepair_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprRepair_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "테이블명"
        Me.sprRepair_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "상태"
        Me.sprRepair_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "처리사항"
        Me.sprRepair_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprRepair_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprRepair_Sheet1.Columns.Get(0).Label = "테이블명"
        Me.sprRepair_Sheet1.Columns.Get(0).Locked = True
        Me.sprRepair_Sheet1.Columns.Get(0).Tag = "테이블명"
        Me.sprRepair_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprRepair_Sheet1.Columns.Get(0).Width = 128.0!
        Me.sprRepair_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprRepair_Sheet1.Columns.Get(1).Label = "상태"
        Me.sprRepair_Sheet1.Columns.Get(1).Locked = True
        Me.sprRepair_Sheet1.Columns.Get(1).Tag = "상태"
        Me.sprRepair_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprRepair_Sheet1.Columns.Get(1).Width = 250.0!
        Me.sprRepair_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprRepair_Sheet1.Columns.Get(2).Label = "처리사항"
        Me.sprRepair_Sheet1.Columns.Get(2).Locked = True
        Me.sprRepair_Sheet1.Columns.Get(2).Tag = "처리사항"
        Me.sprRepair_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprRepair_Sheet1.Columns.Get(2).Width = 261.0!
        Me.sprRepair_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.DefaultStyle.Locked = False
        Me.sprRepair_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprRepair_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprRepair_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprRepair_Sheet1.Protect = True
        Me.sprRepair_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprRepair_Sheet1.RowHeader.Columns.Get(0).Width = 41.0!
        Me.sprRepair_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprRepair_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprRepair_Sheet1.SheetCornerStyle.Locked = False
        Me.sprRepair_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprRepair_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprTbls
        '
        Me.sprTbls.AccessibleDescription = "sprTbls, Sheet1, Row 0, Column 0"
        Me.sprTbls.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TablePanel1.SetColumn(Me.sprTbls, 0)
        Me.sprTbls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTbls.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTbls.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprTbls.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer5.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer5.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer5.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprTbls.HorizontalScrollBar.Renderer = FlatScrollBarRenderer5
        Me.sprTbls.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.sprTbls.Location = New System.Drawing.Point(3, 63)
        Me.sprTbls.Name = "sprTbls"
        Me.TablePanel1.SetRow(Me.sprTbls, 1)
        Me.sprTbls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTbls_Sheet1})
        Me.sprTbls.Size = New System.Drawing.Size(223, 478)
        Me.sprTbls.TabIndex = 4
        Me.sprTbls.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprTbls.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer6.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer6.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer6.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprTbls.VerticalScrollBar.Renderer = FlatScrollBarRenderer6
        '
        'sprTbls_Sheet1
        '
        Me.sprTbls_Sheet1.Reset()
        Me.sprTbls_Sheet1.SheetName = "Sheet1"
        Me.sprTbls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTbls_Sheet1.ColumnCount = 2
        Me.sprTbls_Sheet1.RowCount = 1
        Me.sprTbls_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprTbls_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprTbls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprTbls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "테이블명"
        Me.sprTbls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprTbls_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprTbls_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTbls_Sheet1.Columns.Get(0).Label = "C"
        Me.sprTbls_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprTbls_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTbls_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprTbls_Sheet1.Columns.Get(1).Label = "테이블명"
        Me.sprTbls_Sheet1.Columns.Get(1).Locked = True
        Me.sprTbls_Sheet1.Columns.Get(1).Tag = "테이블명"
        Me.sprTbls_Sheet1.Columns.Get(1).Width = 140.0!
        Me.sprTbls_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.DefaultStyle.Locked = False
        Me.sprTbls_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprTbls_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprTbls_Sheet1.Protect = True
        Me.sprTbls_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTbls_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.sprTbls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprTbls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTbls_Sheet1.SheetCornerStyle.Locked = False
        Me.sprTbls_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTbls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelControl3
        '
        Me.TablePanel1.SetColumn(Me.PanelControl3, 1)
        Me.PanelControl3.Controls.Add(Me.chkAnalyze)
        Me.PanelControl3.Controls.Add(Me.chkOptimize)
        Me.PanelControl3.Controls.Add(Me.chkRepair)
        Me.PanelControl3.Controls.Add(Me.chkCheck)
        Me.PanelControl3.Controls.Add(Me.cmbOption)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.ddBtnFlush)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(232, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.TablePanel1.SetRow(Me.PanelControl3, 0)
        Me.PanelControl3.Size = New System.Drawing.Size(705, 54)
        Me.PanelControl3.TabIndex = 3
        '
        'chkOptimize
        '
        Me.chkOptimize.Location = New System.Drawing.Point(181, 5)
        Me.chkOptimize.MenuManager = Me.bmFlush
        Me.chkOptimize.Name = "chkOptimize"
        Me.chkOptimize.Properties.Appearance.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkOptimize.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.chkOptimize.Properties.Appearance.Options.UseFont = True
        Me.chkOptimize.Properties.AutoWidth = True
        Me.chkOptimize.Properties.Caption = "자료최적화"
        Me.chkOptimize.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.chkOptimize.Properties.RadioGroupIndex = 0
        Me.chkOptimize.Size = New System.Drawing.Size(98, 20)
        Me.chkOptimize.TabIndex = 8
        Me.chkOptimize.TabStop = False
        '
        'chkRepair
        '
        Me.chkRepair.Location = New System.Drawing.Point(93, 6)
        Me.chkRepair.MenuManager = Me.bmFlush
        Me.chkRepair.Name = "chkRepair"
        Me.chkRepair.Properties.Appearance.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkRepair.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.chkRepair.Properties.Appearance.Options.UseFont = True
        Me.chkRepair.Properties.AutoWidth = True
        Me.chkRepair.Properties.Caption = "자료복구"
        Me.chkRepair.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.chkRepair.Properties.RadioGroupIndex = 0
        Me.chkRepair.Size = New System.Drawing.Size(83, 20)
        Me.chkRepair.TabIndex = 7
        Me.chkRepair.TabStop = False
        '
        'chkCheck
        '
        Me.chkCheck.EditValue = True
        Me.chkCheck.Location = New System.Drawing.Point(5, 6)
        Me.chkCheck.MenuManager = Me.bmFlush
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Properties.Appearance.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkCheck.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.chkCheck.Properties.Appearance.Options.UseFont = True
        Me.chkCheck.Properties.AutoWidth = True
        Me.chkCheck.Properties.Caption = "자료체크"
        Me.chkCheck.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.chkCheck.Properties.RadioGroupIndex = 0
        Me.chkCheck.Size = New System.Drawing.Size(83, 20)
        Me.chkCheck.TabIndex = 6
        '
        'cmbOption
        '
        Me.cmbOption.Location = New System.Drawing.Point(92, 29)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOption.Size = New System.Drawing.Size(182, 20)
        Me.cmbOption.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl3.ImageOptions.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(5, 28)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 23)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "진행옵션"
        '
        'ddBtnFlush
        '
        Me.ddBtnFlush.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.ddBtnFlush.DropDownControl = Me.popFlush
        Me.ddBtnFlush.ImageOptions.Image = CType(resources.GetObject("ddBtnFlush.ImageOptions.Image"), System.Drawing.Image)
        Me.ddBtnFlush.Location = New System.Drawing.Point(402, 5)
        Me.ddBtnFlush.Name = "ddBtnFlush"
        Me.ddBtnFlush.Size = New System.Drawing.Size(94, 44)
        Me.ddBtnFlush.TabIndex = 3
        Me.ddBtnFlush.Text = "Flush"
        '
        'popFlush
        '
        Me.popFlush.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnHosts), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnPrivileges), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnTables), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnTwrl), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnStatus)})
        Me.popFlush.Manager = Me.bmFlush
        Me.popFlush.Name = "popFlush"
        '
        'PanelControl2
        '
        Me.TablePanel1.SetColumn(Me.PanelControl2, 0)
        Me.PanelControl2.Controls.Add(Me.cmbDB)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.TablePanel1.SetRow(Me.PanelControl2, 0)
        Me.PanelControl2.Size = New System.Drawing.Size(223, 54)
        Me.PanelControl2.TabIndex = 0
        '
        'cmbDB
        '
        Me.cmbDB.Location = New System.Drawing.Point(21, 29)
        Me.cmbDB.Name = "cmbDB"
        Me.cmbDB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDB.Size = New System.Drawing.Size(159, 20)
        Me.cmbDB.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(219, 23)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "데이터베이스"
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(166, 59)
        Me.prgBar.MenuManager = Me.bmFlush
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(886, 18)
        Me.prgBar.TabIndex = 10
        '
        'prgPnl
        '
        Me.prgPnl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.prgPnl.Appearance.Options.UseBackColor = True
        Me.prgPnl.LineAnimationElementType = DevExpress.Utils.Animation.LineAnimationElementType.Circular
        Me.prgPnl.Location = New System.Drawing.Point(167, 3)
        Me.prgPnl.Name = "prgPnl"
        Me.prgPnl.Size = New System.Drawing.Size(883, 50)
        Me.prgPnl.TabIndex = 9
        Me.prgPnl.Text = "ProgressPanel1"
        Me.prgPnl.WaitAnimationType = DevExpress.Utils.Animation.WaitingAnimatorType.OneCirculeWithFade
        '
        'pnlProcess
        '
        Me.pnlProcess.Controls.Add(Me.prgPnl)
        Me.pnlProcess.Controls.Add(Me.prgBar)
        Me.pnlProcess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlProcess.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.pnlProcess.Location = New System.Drawing.Point(0, 595)
        Me.pnlProcess.Name = "pnlProcess"
        Me.pnlProcess.Size = New System.Drawing.Size(1218, 89)
        Me.pnlProcess.TabIndex = 8
        '
        'popList
        '
        Me.popList.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bBtnUnlockReadonly)})
        Me.popList.Manager = Me.bmFlush
        Me.popList.Name = "popList"
        '
        'chkAnalyze
        '
        Me.chkAnalyze.Location = New System.Drawing.Point(285, 5)
        Me.chkAnalyze.MenuManager = Me.bmFlush
        Me.chkAnalyze.Name = "chkAnalyze"
        Me.chkAnalyze.Properties.Appearance.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkAnalyze.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.chkAnalyze.Properties.Appearance.Options.UseFont = True
        Me.chkAnalyze.Properties.AutoWidth = True
        Me.chkAnalyze.Properties.Caption = "자료분석"
        Me.chkAnalyze.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.chkAnalyze.Properties.RadioGroupIndex = 0
        Me.chkAnalyze.Size = New System.Drawing.Size(83, 20)
        Me.chkAnalyze.TabIndex = 9
        Me.chkAnalyze.TabStop = False
        '
        'FrmMain
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1218, 684)
        Me.Controls.Add(Me.TablePanel1)
        Me.Controls.Add(Me.pnlProcess)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Image = CType(resources.GetObject("FrmMain.IconOptions.Image"), System.Drawing.Image)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "데이터 복구"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.bmFlush, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.sprCrashed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCrashed_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRepair, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRepair_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTbls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTbls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.chkOptimize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRepair.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popFlush, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.cmbDB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prgBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlProcess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProcess.ResumeLayout(False)
        CType(Me.popList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAnalyze.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbOption As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ddBtnFlush As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmbDB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sprTbls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTbls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprRepair As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRepair_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents popFlush As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bBtnHosts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bBtnLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bBtnPrivileges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bBtnTables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bBtnTwrl As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmFlush As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bBtnStatus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkOptimize As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkRepair As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pnlProcess As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents prgPnl As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents prgBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sprCrashed As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCrashed_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnReStart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bBtnUnlockReadonly As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popList As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnStop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkAnalyze As DevExpress.XtraEditors.CheckEdit
End Class
