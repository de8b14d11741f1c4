Partial Class frmTurboSearch
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。 
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的 
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的 
    '可以使用 Windows 窗体设计器修改它。 
    '不要使用代码编辑器修改它。 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTurboSearch))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager
        Me.barTurboSearch = New DevExpress.XtraBars.Bar
        Me.barAccountBook = New DevExpress.XtraBars.BarEditItem
        Me.icmbAccountBook = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.imageList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.barFromDate = New DevExpress.XtraBars.BarEditItem
        Me.idtFromDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.barToDate = New DevExpress.XtraBars.BarEditItem
        Me.idtToDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.barAccountType1 = New DevExpress.XtraBars.BarEditItem
        Me.irdAccountType1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.barAccountType2 = New DevExpress.XtraBars.BarEditItem
        Me.icmbAccountType2 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.barAccountSum1 = New DevExpress.XtraBars.BarEditItem
        Me.iclAccountSum1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.barAccountSum2 = New DevExpress.XtraBars.BarEditItem
        Me.iclAccountSum2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.ibtnTurboSearch = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.imageList24 = New System.Windows.Forms.ImageList(Me.components)
        Me.ibtnCountTotal = New DevExpress.XtraBars.BarButtonItem
        Me.icmsbAccountBook = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnEditType = New DevExpress.XtraEditors.SimpleButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTmpAccountID = New System.Windows.Forms.TextBox
        Me.dtAccountDate = New DevExpress.XtraEditors.DateEdit
        Me.cmbAccountType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.clAccountSum = New DevExpress.XtraEditors.CalcEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.memoAccount = New DevExpress.XtraEditors.MemoEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnUpdateAccount = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteAccount = New DevExpress.XtraEditors.SimpleButton
        Me.lblFilter = New System.Windows.Forms.Label
        Me.clmnTypeName = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountDate = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountSum = New System.Windows.Forms.ColumnHeader
        Me.clmnMemo = New System.Windows.Forms.ColumnHeader
        Me.clmnTmp = New System.Windows.Forms.ColumnHeader
        Me.clmnTypeID = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountID = New System.Windows.Forms.ColumnHeader
        Me.lvAccount = New System.Windows.Forms.ListView
        Me.clmnAccountBook = New System.Windows.Forms.ColumnHeader
        Me.clmbIsBalance = New System.Windows.Forms.ColumnHeader
        Me.cmenuAccountDetail = New System.Windows.Forms.ContextMenu
        Me.menuDelAccountDetail = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.menuCreateAccountType = New System.Windows.Forms.MenuItem
        Me.menuAddAccountType = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmbAccountBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idtFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idtToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.irdAccountType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmbAccountType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iclAccountSum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iclAccountSum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmsbAccountBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barTurboSearch})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.imageList24
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barAccountBook, Me.barFromDate, Me.barToDate, Me.barAccountType1, Me.barAccountType2, Me.barAccountSum1, Me.barAccountSum2, Me.ibtnTurboSearch, Me.ibtnCountTotal})
        Me.BarManager1.MainMenu = Me.barTurboSearch
        Me.BarManager1.MaxItemId = 9
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.icmbAccountBook, Me.idtFromDate, Me.idtToDate, Me.irdAccountType1, Me.icmbAccountType2, Me.iclAccountSum1, Me.iclAccountSum2, Me.icmsbAccountBook})
        '
        'barTurboSearch
        '
        Me.barTurboSearch.BarName = "barTurboSearch"
        Me.barTurboSearch.DockCol = 0
        Me.barTurboSearch.DockRow = 0
        Me.barTurboSearch.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barTurboSearch.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barAccountBook, "", False, True, True, 107, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barFromDate, "", False, True, True, 95, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barToDate, "", False, True, True, 93, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barAccountType1, "", False, True, True, 142, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barAccountType2, "", False, True, True, 74, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barAccountSum1, "", False, True, True, 71, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.barAccountSum2, "", False, True, True, 67, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnTurboSearch, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barTurboSearch.OptionsBar.MultiLine = True
        Me.barTurboSearch.OptionsBar.UseWholeRow = True
        Me.barTurboSearch.Text = "高级搜索"
        '
        'barAccountBook
        '
        Me.barAccountBook.Caption = "选择记帐本"
        Me.barAccountBook.Edit = Me.icmbAccountBook
        Me.barAccountBook.Id = 0
        Me.barAccountBook.Name = "barAccountBook"
        '
        'icmbAccountBook
        '
        Me.icmbAccountBook.AutoHeight = False
        Me.icmbAccountBook.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.icmbAccountBook.Name = "icmbAccountBook"
        Me.icmbAccountBook.SmallImages = Me.imageList16
        '
        'imageList16
        '
        Me.imageList16.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList16.ImageStream = CType(resources.GetObject("imageList16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList16.TransparentColor = System.Drawing.Color.Magenta
        '
        'barFromDate
        '
        Me.barFromDate.Caption = "起始日期"
        Me.barFromDate.Edit = Me.idtFromDate
        Me.barFromDate.Id = 1
        Me.barFromDate.Name = "barFromDate"
        '
        'idtFromDate
        '
        Me.idtFromDate.AutoHeight = False
        Me.idtFromDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.idtFromDate.Name = "idtFromDate"
        Me.idtFromDate.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'barToDate
        '
        Me.barToDate.Caption = "截止日期"
        Me.barToDate.Edit = Me.idtToDate
        Me.barToDate.Id = 2
        Me.barToDate.Name = "barToDate"
        '
        'idtToDate
        '
        Me.idtToDate.AutoHeight = False
        Me.idtToDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.idtToDate.Name = "idtToDate"
        Me.idtToDate.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'barAccountType1
        '
        Me.barAccountType1.Caption = "收入/支出"
        Me.barAccountType1.Edit = Me.irdAccountType1
        Me.barAccountType1.Id = 3
        Me.barAccountType1.Name = "barAccountType1"
        '
        'irdAccountType1
        '
        Me.irdAccountType1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("All", "全部"), New DevExpress.XtraEditors.Controls.RadioGroupItem("In", "收入"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Out", "支出")})
        Me.irdAccountType1.Name = "irdAccountType1"
        '
        'barAccountType2
        '
        Me.barAccountType2.Caption = "费用类型"
        Me.barAccountType2.Edit = Me.icmbAccountType2
        Me.barAccountType2.Id = 4
        Me.barAccountType2.Name = "barAccountType2"
        '
        'icmbAccountType2
        '
        Me.icmbAccountType2.AutoHeight = False
        Me.icmbAccountType2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.icmbAccountType2.Name = "icmbAccountType2"
        Me.icmbAccountType2.SmallImages = Me.imageList16
        '
        'barAccountSum1
        '
        Me.barAccountSum1.Caption = "费用金额>="
        Me.barAccountSum1.Edit = Me.iclAccountSum1
        Me.barAccountSum1.Id = 5
        Me.barAccountSum1.Name = "barAccountSum1"
        '
        'iclAccountSum1
        '
        Me.iclAccountSum1.AutoHeight = False
        Me.iclAccountSum1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.iclAccountSum1.Name = "iclAccountSum1"
        Me.iclAccountSum1.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Simple
        Me.iclAccountSum1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'barAccountSum2
        '
        Me.barAccountSum2.Caption = "<="
        Me.barAccountSum2.Edit = Me.iclAccountSum2
        Me.barAccountSum2.Id = 6
        Me.barAccountSum2.Name = "barAccountSum2"
        '
        'iclAccountSum2
        '
        Me.iclAccountSum2.AutoHeight = False
        Me.iclAccountSum2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.iclAccountSum2.Name = "iclAccountSum2"
        '
        'ibtnTurboSearch
        '
        Me.ibtnTurboSearch.Caption = "搜索"
        Me.ibtnTurboSearch.Id = 7
        Me.ibtnTurboSearch.ImageIndex = 2
        Me.ibtnTurboSearch.Name = "ibtnTurboSearch"
        '
        'imageList24
        '
        Me.imageList24.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imageList24.ImageSize = New System.Drawing.Size(24, 24)
        Me.imageList24.ImageStream = CType(resources.GetObject("imageList24.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList24.TransparentColor = System.Drawing.Color.Magenta
        '
        'ibtnCountTotal
        '
        Me.ibtnCountTotal.Caption = "统计"
        Me.ibtnCountTotal.Id = 8
        Me.ibtnCountTotal.Name = "ibtnCountTotal"
        '
        'icmsbAccountBook
        '
        Me.icmsbAccountBook.AutoHeight = False
        Me.icmsbAccountBook.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.icmsbAccountBook.Name = "icmsbAccountBook"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnEditType)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtTmpAccountID)
        Me.GroupBox2.Controls.Add(Me.dtAccountDate)
        Me.GroupBox2.Controls.Add(Me.cmbAccountType)
        Me.GroupBox2.Controls.Add(Me.clAccountSum)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.memoAccount)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnUpdateAccount)
        Me.GroupBox2.Controls.Add(Me.btnDeleteAccount)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 218)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(634, 184)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'btnEditType
        '
        Me.btnEditType.Location = New System.Drawing.Point(248, 64)
        Me.btnEditType.Name = "btnEditType"
        Me.btnEditType.Size = New System.Drawing.Size(24, 19)
        Me.btnEditType.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("华文中宋", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled, True, False, False, DevExpress.Utils.HorzAlignment.Center, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Control, System.Drawing.SystemColors.ControlText)
        Me.btnEditType.TabIndex = 21
        Me.btnEditType.Text = "…"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(272, 23)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "注：修改完数据以后，请点击确认修改完成操作"
        '
        'txtTmpAccountID
        '
        Me.txtTmpAccountID.Location = New System.Drawing.Point(264, 104)
        Me.txtTmpAccountID.Name = "txtTmpAccountID"
        Me.txtTmpAccountID.Size = New System.Drawing.Size(88, 21)
        Me.txtTmpAccountID.TabIndex = 18
        Me.txtTmpAccountID.Text = ""
        Me.txtTmpAccountID.Visible = False
        '
        'dtAccountDate
        '
        Me.dtAccountDate.EditValue = New Date(2005, 1, 3, 0, 0, 0, 0)
        Me.dtAccountDate.Location = New System.Drawing.Point(136, 24)
        Me.dtAccountDate.Name = "dtAccountDate"
        Me.dtAccountDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtAccountDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtAccountDate.Size = New System.Drawing.Size(112, 19)
        Me.dtAccountDate.TabIndex = 0
        '
        'cmbAccountType
        '
        Me.cmbAccountType.Location = New System.Drawing.Point(136, 64)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAccountType.Properties.LargeImages = Me.imageList24
        Me.cmbAccountType.Properties.SmallImages = Me.imageList16
        Me.cmbAccountType.Size = New System.Drawing.Size(112, 19)
        Me.cmbAccountType.TabIndex = 1
        '
        'clAccountSum
        '
        Me.clAccountSum.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.clAccountSum.Location = New System.Drawing.Point(136, 104)
        Me.clAccountSum.Name = "clAccountSum"
        Me.clAccountSum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clAccountSum.Size = New System.Drawing.Size(112, 19)
        Me.clAccountSum.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "时间"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "选择费用类型"
        '
        'memoAccount
        '
        Me.memoAccount.EditValue = ""
        Me.memoAccount.Location = New System.Drawing.Point(360, 24)
        Me.memoAccount.Name = "memoAccount"
        Me.memoAccount.Size = New System.Drawing.Size(144, 144)
        Me.memoAccount.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "费用金额"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(288, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "备注说明"
        '
        'btnUpdateAccount
        '
        Me.btnUpdateAccount.Location = New System.Drawing.Point(536, 56)
        Me.btnUpdateAccount.Name = "btnUpdateAccount"
        Me.btnUpdateAccount.TabIndex = 0
        Me.btnUpdateAccount.Text = "确认修改"
        '
        'btnDeleteAccount
        '
        Me.btnDeleteAccount.Location = New System.Drawing.Point(536, 112)
        Me.btnDeleteAccount.Name = "btnDeleteAccount"
        Me.btnDeleteAccount.TabIndex = 1
        Me.btnDeleteAccount.Text = "删除记录"
        '
        'lblFilter
        '
        Me.lblFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFilter.Location = New System.Drawing.Point(0, 402)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(634, 30)
        Me.lblFilter.TabIndex = 17
        Me.lblFilter.Text = "查询条件"
        '
        'clmnTypeName
        '
        Me.clmnTypeName.Text = "费用说明"
        Me.clmnTypeName.Width = 104
        '
        'clmnAccountDate
        '
        Me.clmnAccountDate.Text = "时间"
        Me.clmnAccountDate.Width = 102
        '
        'clmnAccountSum
        '
        Me.clmnAccountSum.Text = "金额"
        Me.clmnAccountSum.Width = 95
        '
        'clmnMemo
        '
        Me.clmnMemo.Text = "备注说明"
        Me.clmnMemo.Width = 226
        '
        'clmnTmp
        '
        Me.clmnTmp.Text = ""
        Me.clmnTmp.Width = 0
        '
        'clmnTypeID
        '
        Me.clmnTypeID.Text = "TypeID"
        Me.clmnTypeID.Width = 0
        '
        'clmnAccountID
        '
        Me.clmnAccountID.Text = "AccountID"
        Me.clmnAccountID.Width = 0
        '
        'lvAccount
        '
        Me.lvAccount.AllowColumnReorder = True
        Me.lvAccount.AutoArrange = False
        Me.lvAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvAccount.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmnAccountBook, Me.clmnTypeName, Me.clmnAccountDate, Me.clmnAccountSum, Me.clmnMemo, Me.clmnTmp, Me.clmnTypeID, Me.clmnAccountID, Me.clmbIsBalance})
        Me.lvAccount.ContextMenu = Me.cmenuAccountDetail
        Me.lvAccount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvAccount.FullRowSelect = True
        Me.lvAccount.GridLines = True
        Me.lvAccount.HideSelection = False
        Me.lvAccount.Location = New System.Drawing.Point(0, 74)
        Me.lvAccount.MultiSelect = False
        Me.lvAccount.Name = "lvAccount"
        Me.lvAccount.Size = New System.Drawing.Size(634, 144)
        Me.lvAccount.SmallImageList = Me.imageList16
        Me.lvAccount.TabIndex = 18
        Me.lvAccount.View = System.Windows.Forms.View.Details
        '
        'clmnAccountBook
        '
        Me.clmnAccountBook.Text = "记帐本"
        Me.clmnAccountBook.Width = 99
        '
        'clmbIsBalance
        '
        Me.clmbIsBalance.Text = "IsBalance"
        Me.clmbIsBalance.Width = 0
        '
        'cmenuAccountDetail
        '
        Me.cmenuAccountDetail.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuDelAccountDetail, Me.MenuItem9, Me.menuCreateAccountType, Me.menuAddAccountType})
        '
        'menuDelAccountDetail
        '
        Me.menuDelAccountDetail.Index = 0
        Me.menuDelAccountDetail.Text = "删除记帐单"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "-"
        '
        'menuCreateAccountType
        '
        Me.menuCreateAccountType.Index = 2
        Me.menuCreateAccountType.Text = "维护费用类型"
        '
        'menuAddAccountType
        '
        Me.menuAddAccountType.Index = 3
        Me.menuAddAccountType.Text = "新建费用类型"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 358)
        Me.Panel1.TabIndex = 19
        '
        'frmTurboSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(634, 432)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lvAccount)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTurboSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "高级搜索"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmbAccountBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idtFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idtToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.irdAccountType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmbAccountType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iclAccountSum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iclAccountSum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmsbAccountBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTmpAccountID As System.Windows.Forms.TextBox
    Friend WithEvents dtAccountDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbAccountType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents clAccountSum As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents memoAccount As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateAccount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteAccount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents imageList16 As System.Windows.Forms.ImageList
    Friend WithEvents imageList24 As System.Windows.Forms.ImageList
    Friend WithEvents barAccountBook As DevExpress.XtraBars.BarEditItem
    Friend WithEvents icmbAccountBook As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents barFromDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents idtFromDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents barToDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents idtToDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents barAccountType1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents barAccountType2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents icmbAccountType2 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents barAccountSum1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents iclAccountSum1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barAccountSum2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents iclAccountSum2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents ibtnTurboSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTurboSearch As DevExpress.XtraBars.Bar
    Friend WithEvents clmnTypeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnAccountDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnAccountSum As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnMemo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnTmp As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnTypeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnAccountID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvAccount As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clmnAccountBook As System.Windows.Forms.ColumnHeader
    Friend WithEvents irdAccountType1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ibtnCountTotal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmenuAccountDetail As System.Windows.Forms.ContextMenu
    Friend WithEvents menuDelAccountDetail As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents menuCreateAccountType As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddAccountType As System.Windows.Forms.MenuItem
    Friend WithEvents icmsbAccountBook As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents clmbIsBalance As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnEditType As DevExpress.XtraEditors.SimpleButton
End Class
