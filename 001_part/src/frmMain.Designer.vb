Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form 设计器生成的代码 "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.iDateTime = New DevExpress.XtraBars.BarStaticItem
        Me.iCopyright = New DevExpress.XtraBars.BarStaticItem
        Me.barManager1 = New DevExpress.XtraBars.BarManager
        Me.barMenu = New DevExpress.XtraBars.Bar
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem
        Me.ibtnCreateAccount = New DevExpress.XtraBars.BarButtonItem
        Me.mAccountBook = New DevExpress.XtraBars.BarSubItem
        Me.ibtnAddAccountBook = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnEditAccountBook = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnBalanceAccountBook = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnTotalCount = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem
        Me.ibtnAddAccountType = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnEditAccountType = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem
        Me.barAccountType = New DevExpress.XtraBars.BarEditItem
        Me.icmbAccountType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barFromDate = New DevExpress.XtraBars.BarEditItem
        Me.idtFromDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.BarToDate = New DevExpress.XtraBars.BarEditItem
        Me.idtToDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.ibtnTurboSearch = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnReport = New DevExpress.XtraBars.BarButtonItem
        Me.mTools = New DevExpress.XtraBars.BarSubItem
        Me.ibtnHouse = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnTax = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnCalculator = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnBankRate = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnStock = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem
        Me.ibtnBackup = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnCompact = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnExport = New DevExpress.XtraBars.BarButtonItem
        Me.mUser = New DevExpress.XtraBars.BarSubItem
        Me.ibtnEditUser = New DevExpress.XtraBars.BarButtonItem
        Me.iPaintStyle = New DevExpress.XtraBars.BarSubItem
        Me.ipsWXP = New DevExpress.XtraBars.BarButtonItem
        Me.ipsO2K = New DevExpress.XtraBars.BarButtonItem
        Me.ipsOXP = New DevExpress.XtraBars.BarButtonItem
        Me.ipsO3 = New DevExpress.XtraBars.BarButtonItem
        Me.mHelp = New DevExpress.XtraBars.BarSubItem
        Me.ibtnHelp = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnUpdate = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnAbout = New DevExpress.XtraBars.BarButtonItem
        Me.barSearch = New DevExpress.XtraBars.Bar
        Me.ibtnSearch = New DevExpress.XtraBars.BarButtonItem
        Me.barStatus = New DevExpress.XtraBars.Bar
        Me.iLoginStatus = New DevExpress.XtraBars.BarStaticItem
        Me.barPaintStyle = New DevExpress.XtraBars.Bar
        Me.barAccount = New DevExpress.XtraBars.Bar
        Me.barReport = New DevExpress.XtraBars.Bar
        Me.barAccountBook = New DevExpress.XtraBars.Bar
        Me.barType = New DevExpress.XtraBars.Bar
        Me.barTools = New DevExpress.XtraBars.Bar
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.imageList24 = New System.Windows.Forms.ImageList(Me.components)
        Me.mSearch = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.ibtnCredit = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.repositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.repositoryImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.imageList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.imglistAccountBook = New DevExpress.XtraEditors.ImageListBoxControl
        Me.cmenuAccountBook = New System.Windows.Forms.ContextMenu
        Me.menuAddAccountBook = New System.Windows.Forms.MenuItem
        Me.menuCreateAccountBook = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.menuDelAccount = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.menuSetDefault = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.menuBalanceBook = New System.Windows.Forms.MenuItem
        Me.menuTotalCount = New System.Windows.Forms.MenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnTotalCount = New DevExpress.XtraEditors.SimpleButton
        Me.btnDefaultAccountBook = New DevExpress.XtraEditors.SimpleButton
        Me.listBalance = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.memoAccount = New DevExpress.XtraEditors.MemoEdit
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnEditType = New DevExpress.XtraEditors.SimpleButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTmpAccountID = New System.Windows.Forms.TextBox
        Me.dtAccountDate = New DevExpress.XtraEditors.DateEdit
        Me.cmbAccountType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.clAccountSum = New DevExpress.XtraEditors.CalcEdit
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnUpdateAccount = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteAccount = New DevExpress.XtraEditors.SimpleButton
        Me.btnCreateAccount = New DevExpress.XtraEditors.SimpleButton
        Me.lvAccount = New System.Windows.Forms.ListView
        Me.clmnTypeName = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountDate = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountSum = New System.Windows.Forms.ColumnHeader
        Me.clmnMemo = New System.Windows.Forms.ColumnHeader
        Me.clmnTmp = New System.Windows.Forms.ColumnHeader
        Me.clmnTypeID = New System.Windows.Forms.ColumnHeader
        Me.clmnAccountID = New System.Windows.Forms.ColumnHeader
        Me.cmenuAccountDetail = New System.Windows.Forms.ContextMenu
        Me.menuAddAccountDetail = New System.Windows.Forms.MenuItem
        Me.menuDelAccountDetail = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.menuCreateAccountType = New System.Windows.Forms.MenuItem
        Me.menuAddAccountType = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.menuCountTotal = New System.Windows.Forms.MenuItem
        Me.menuTurboSearch = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.discontinued = New DevExpress.XtraBars.BarEditItem
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmbAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idtFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idtToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imglistAccountBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'iDateTime
        '
        Me.iDateTime.Caption = "当前时间: "
        Me.iDateTime.CategoryGuid = New System.Guid("30af0250-013f-4f1b-8c12-9b8f8e4ad380")
        Me.iDateTime.Id = 6
        Me.iDateTime.Name = "iDateTime"
        Me.iDateTime.RightIndent = 3
        Me.iDateTime.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'iCopyright
        '
        Me.iCopyright.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.iCopyright.Caption = "版权信息"
        Me.iCopyright.CategoryGuid = New System.Guid("30af0250-013f-4f1b-8c12-9b8f8e4ad380")
        Me.iCopyright.Id = 7
        Me.iCopyright.Name = "iCopyright"
        Me.iCopyright.RightIndent = 3
        Me.iCopyright.TextAlignment = System.Drawing.StringAlignment.Center
        Me.iCopyright.Width = 360
        '
        'barManager1
        '
        Me.barManager1.AllowQuickCustomization = False
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMenu, Me.barSearch, Me.barStatus, Me.barPaintStyle, Me.barAccount, Me.barReport, Me.barAccountBook, Me.barType, Me.barTools})
        Me.barManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Built-in Menus", New System.Guid("59a6757f-aaec-4988-8551-fa00ee7a4e2d")), New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("f52d0e23-c775-48f6-9ab8-a75387e81eac")), New DevExpress.XtraBars.BarManagerCategory("Filter", New System.Guid("2d375c3d-5236-4148-a611-db92bd0f3df4")), New DevExpress.XtraBars.BarManagerCategory("Status", New System.Guid("30af0250-013f-4f1b-8c12-9b8f8e4ad380")), New DevExpress.XtraBars.BarManagerCategory("PaintStyles", New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43"))})
        Me.barManager1.DockControls.Add(Me.barDockControl1)
        Me.barManager1.DockControls.Add(Me.barDockControl2)
        Me.barManager1.DockControls.Add(Me.barDockControl3)
        Me.barManager1.DockControls.Add(Me.barDockControl4)
        Me.barManager1.Form = Me
        Me.barManager1.Images = Me.imageList24
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mAccountBook, Me.mSearch, Me.iDateTime, Me.iCopyright, Me.barFromDate, Me.ibtnSearch, Me.iPaintStyle, Me.ipsWXP, Me.ipsOXP, Me.ipsO2K, Me.ipsO3, Me.iLoginStatus, Me.BarSubItem1, Me.BarSubItem2, Me.BarButtonItem1, Me.BarButtonItem2, Me.mTools, Me.mHelp, Me.barAccountType, Me.BarToDate, Me.ibtnHelp, Me.ibtnAbout, Me.ibtnBankRate, Me.ibtnCredit, Me.ibtnTax, Me.ibtnStock, Me.ibtnCalculator, Me.ibtnCreateAccount, Me.ibtnTurboSearch, Me.ibtnReport, Me.ibtnEditAccountBook, Me.mUser, Me.BarButtonItem15, Me.ibtnEditAccountType, Me.ibtnEditUser, Me.BarEditItem1, Me.BarButtonItem3, Me.BarButtonItem6, Me.ibtnHouse, Me.BarSubItem3, Me.ibtnBalanceAccountBook, Me.ibtnAddAccountBook, Me.ibtnAddAccountType, Me.ibtnTotalCount, Me.BarSubItem4, Me.BarSubItem5, Me.BarSubItem6, Me.ibtnBackup, Me.ibtnCompact, Me.ibtnExport, Me.ibtnUpdate})
        Me.barManager1.MainMenu = Me.barMenu
        Me.barManager1.MaxItemId = 67
        Me.barManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryItemCheckEdit1, Me.idtFromDate, Me.repositoryImageComboBox1, Me.icmbAccountType, Me.idtToDate, Me.RepositoryItemDateEdit1})
        Me.barManager1.StatusBar = Me.barStatus
        '
        'barMenu
        '
        Me.barMenu.BarName = "Main"
        Me.barMenu.DockCol = 0
        Me.barMenu.DockRow = 0
        Me.barMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMenu.FloatLocation = New System.Drawing.Point(30, 142)
        Me.barMenu.FloatSize = New System.Drawing.Size(26, 23)
        Me.barMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.mAccountBook), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnReport, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(Me.mTools), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.mUser), New DevExpress.XtraBars.LinkPersistInfo(Me.mHelp, True)})
        Me.barMenu.OptionsBar.AllowQuickCustomization = False
        Me.barMenu.OptionsBar.DrawDragBorder = False
        Me.barMenu.OptionsBar.MultiLine = True
        Me.barMenu.OptionsBar.UseWholeRow = True
        Me.barMenu.Text = "Main"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "记帐单"
        Me.BarSubItem4.Id = 58
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnCreateAccount)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'ibtnCreateAccount
        '
        Me.ibtnCreateAccount.Caption = "新建记帐单"
        Me.ibtnCreateAccount.Id = 38
        Me.ibtnCreateAccount.Name = "ibtnCreateAccount"
        '
        'mAccountBook
        '
        Me.mAccountBook.Caption = "记帐本"
        Me.mAccountBook.CategoryGuid = New System.Guid("59a6757f-aaec-4988-8551-fa00ee7a4e2d")
        Me.mAccountBook.Id = 1
        Me.mAccountBook.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnAddAccountBook), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnEditAccountBook, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnBalanceAccountBook, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnTotalCount)})
        Me.mAccountBook.Name = "mAccountBook"
        '
        'ibtnAddAccountBook
        '
        Me.ibtnAddAccountBook.Caption = "新建记帐本"
        Me.ibtnAddAccountBook.Id = 55
        Me.ibtnAddAccountBook.Name = "ibtnAddAccountBook"
        '
        'ibtnEditAccountBook
        '
        Me.ibtnEditAccountBook.Caption = "维护记帐本"
        Me.ibtnEditAccountBook.Id = 43
        Me.ibtnEditAccountBook.Name = "ibtnEditAccountBook"
        '
        'ibtnBalanceAccountBook
        '
        Me.ibtnBalanceAccountBook.Caption = "记帐本结转"
        Me.ibtnBalanceAccountBook.Id = 54
        Me.ibtnBalanceAccountBook.Name = "ibtnBalanceAccountBook"
        '
        'ibtnTotalCount
        '
        Me.ibtnTotalCount.Caption = "统计"
        Me.ibtnTotalCount.Id = 57
        Me.ibtnTotalCount.Name = "ibtnTotalCount"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "费用类型"
        Me.BarSubItem5.Id = 59
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnAddAccountType), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnEditAccountType)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'ibtnAddAccountType
        '
        Me.ibtnAddAccountType.Caption = "新建费用类型"
        Me.ibtnAddAccountType.Id = 56
        Me.ibtnAddAccountType.Name = "ibtnAddAccountType"
        '
        'ibtnEditAccountType
        '
        Me.ibtnEditAccountType.Caption = "维护费用类型"
        Me.ibtnEditAccountType.Id = 47
        Me.ibtnEditAccountType.Name = "ibtnEditAccountType"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "查询"
        Me.BarSubItem3.Id = 53
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.barAccountType, "", False, True, True, 81, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.barFromDate, "", False, True, True, 80), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarToDate, "", False, True, True, 80, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnTurboSearch, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'barAccountType
        '
        Me.barAccountType.Caption = "费用类型"
        Me.barAccountType.Edit = Me.icmbAccountType
        Me.barAccountType.Id = 26
        Me.barAccountType.Name = "barAccountType"
        '
        'icmbAccountType
        '
        Me.icmbAccountType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.icmbAccountType.Items.AddRange(New Object() {"所有", "收入", "支出"})
        Me.icmbAccountType.Name = "icmbAccountType"
        '
        'barFromDate
        '
        Me.barFromDate.Caption = "起始日期"
        Me.barFromDate.CategoryGuid = New System.Guid("2d375c3d-5236-4148-a611-db92bd0f3df4")
        Me.barFromDate.Edit = Me.idtFromDate
        Me.barFromDate.EditValue = ""
        Me.barFromDate.Id = 8
        Me.barFromDate.Name = "barFromDate"
        Me.barFromDate.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'idtFromDate
        '
        Me.idtFromDate.AllowFocused = False
        Me.idtFromDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.idtFromDate.Name = "idtFromDate"
        Me.idtFromDate.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'BarToDate
        '
        Me.BarToDate.Caption = "截止日期"
        Me.BarToDate.Edit = Me.idtToDate
        Me.BarToDate.EditValue = ""
        Me.BarToDate.Id = 27
        Me.BarToDate.Name = "BarToDate"
        Me.BarToDate.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'idtToDate
        '
        Me.idtToDate.AllowFocused = False
        Me.idtToDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.idtToDate.Name = "idtToDate"
        Me.idtToDate.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'ibtnTurboSearch
        '
        Me.ibtnTurboSearch.Caption = "高级查询"
        Me.ibtnTurboSearch.Id = 41
        Me.ibtnTurboSearch.ImageIndex = 2
        Me.ibtnTurboSearch.Name = "ibtnTurboSearch"
        '
        'ibtnReport
        '
        Me.ibtnReport.Caption = "报表"
        Me.ibtnReport.Id = 42
        Me.ibtnReport.ImageIndex = 8
        Me.ibtnReport.Name = "ibtnReport"
        '
        'mTools
        '
        Me.mTools.Caption = "工具"
        Me.mTools.Id = 21
        Me.mTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnHouse), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnTax), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnCalculator), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnBankRate), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnStock), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6)})
        Me.mTools.Name = "mTools"
        '
        'ibtnHouse
        '
        Me.ibtnHouse.Caption = "购房按揭计算"
        Me.ibtnHouse.Id = 52
        Me.ibtnHouse.Name = "ibtnHouse"
        '
        'ibtnTax
        '
        Me.ibtnTax.Caption = "个人所得税计算"
        Me.ibtnTax.Id = 34
        Me.ibtnTax.Name = "ibtnTax"
        '
        'ibtnCalculator
        '
        Me.ibtnCalculator.Caption = "Windows计算器"
        Me.ibtnCalculator.Id = 36
        Me.ibtnCalculator.Name = "ibtnCalculator"
        '
        'ibtnBankRate
        '
        Me.ibtnBankRate.Caption = "银行存款利率计算"
        Me.ibtnBankRate.Enabled = False
        Me.ibtnBankRate.Id = 32
        Me.ibtnBankRate.Name = "ibtnBankRate"
        '
        'ibtnStock
        '
        Me.ibtnStock.Caption = "股票收益计算"
        Me.ibtnStock.Enabled = False
        Me.ibtnStock.Id = 35
        Me.ibtnStock.Name = "ibtnStock"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "外币汇率计算"
        Me.BarButtonItem3.Enabled = False
        Me.BarButtonItem3.Id = 50
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "星座财运"
        Me.BarButtonItem6.Enabled = False
        Me.BarButtonItem6.Id = 51
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "数据"
        Me.BarSubItem6.Id = 60
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnBackup), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnCompact), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnExport)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'ibtnBackup
        '
        Me.ibtnBackup.Caption = "备份数据库"
        Me.ibtnBackup.Id = 61
        Me.ibtnBackup.Name = "ibtnBackup"
        '
        'ibtnCompact
        '
        Me.ibtnCompact.Caption = "压缩数据库"
        Me.ibtnCompact.Id = 62
        Me.ibtnCompact.Name = "ibtnCompact"
        '
        'ibtnExport
        '
        Me.ibtnExport.Caption = "导出数据"
        Me.ibtnExport.Id = 63
        Me.ibtnExport.Name = "ibtnExport"
        '
        'mUser
        '
        Me.mUser.Caption = "选项"
        Me.mUser.Id = 44
        Me.mUser.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnEditUser, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.iPaintStyle)})
        Me.mUser.Name = "mUser"
        '
        'ibtnEditUser
        '
        Me.ibtnEditUser.Caption = "维护帐号"
        Me.ibtnEditUser.Id = 48
        Me.ibtnEditUser.Name = "ibtnEditUser"
        '
        'iPaintStyle
        '
        Me.iPaintStyle.Caption = "界面风格"
        Me.iPaintStyle.CategoryGuid = New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43")
        Me.iPaintStyle.Id = 10
        Me.iPaintStyle.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ipsWXP), New DevExpress.XtraBars.LinkPersistInfo(Me.ipsO2K), New DevExpress.XtraBars.LinkPersistInfo(Me.ipsOXP), New DevExpress.XtraBars.LinkPersistInfo(Me.ipsO3)})
        Me.iPaintStyle.Name = "iPaintStyle"
        Me.iPaintStyle.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ipsWXP
        '
        Me.ipsWXP.Caption = "Windows XP"
        Me.ipsWXP.CategoryGuid = New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43")
        Me.ipsWXP.Description = "WindowsXP"
        Me.ipsWXP.Id = 11
        Me.ipsWXP.Name = "ipsWXP"
        '
        'ipsO2K
        '
        Me.ipsO2K.Caption = "Office 2000"
        Me.ipsO2K.CategoryGuid = New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43")
        Me.ipsO2K.Description = "Office2000"
        Me.ipsO2K.Id = 13
        Me.ipsO2K.Name = "ipsO2K"
        '
        'ipsOXP
        '
        Me.ipsOXP.Caption = "Office XP"
        Me.ipsOXP.CategoryGuid = New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43")
        Me.ipsOXP.Description = "OfficeXP"
        Me.ipsOXP.Id = 12
        Me.ipsOXP.Name = "ipsOXP"
        '
        'ipsO3
        '
        Me.ipsO3.Caption = "Office 2003"
        Me.ipsO3.CategoryGuid = New System.Guid("88f708a9-5065-4883-8d11-41d54455ba43")
        Me.ipsO3.Description = "Office2003"
        Me.ipsO3.Id = 14
        Me.ipsO3.Name = "ipsO3"
        '
        'mHelp
        '
        Me.mHelp.Caption = "帮助"
        Me.mHelp.Id = 22
        Me.mHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnUpdate), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnAbout, True)})
        Me.mHelp.Name = "mHelp"
        '
        'ibtnHelp
        '
        Me.ibtnHelp.Caption = "帮助主题"
        Me.ibtnHelp.Id = 30
        Me.ibtnHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F1)
        Me.ibtnHelp.Name = "ibtnHelp"
        '
        'ibtnUpdate
        '
        Me.ibtnUpdate.Caption = "检查更新"
        Me.ibtnUpdate.Id = 66
        Me.ibtnUpdate.Name = "ibtnUpdate"
        '
        'ibtnAbout
        '
        Me.ibtnAbout.Caption = "关于"
        Me.ibtnAbout.Id = 31
        Me.ibtnAbout.Name = "ibtnAbout"
        '
        'barSearch
        '
        Me.barSearch.BarName = "barSearch"
        Me.barSearch.DockCol = 0
        Me.barSearch.DockRow = 1
        Me.barSearch.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barSearch.FloatLocation = New System.Drawing.Point(50, 143)
        Me.barSearch.FloatSize = New System.Drawing.Size(26, 23)
        Me.barSearch.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.barAccountType, "", False, True, True, 65, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.barFromDate, "", False, True, True, 80), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarToDate, "", False, True, True, 80, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnSearch, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnTurboSearch, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barSearch.Text = "查询"
        '
        'ibtnSearch
        '
        Me.ibtnSearch.Caption = "查询"
        Me.ibtnSearch.CategoryGuid = New System.Guid("2d375c3d-5236-4148-a611-db92bd0f3df4")
        Me.ibtnSearch.Id = 9
        Me.ibtnSearch.Name = "ibtnSearch"
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.FloatLocation = New System.Drawing.Point(51, 454)
        Me.barStatus.FloatSize = New System.Drawing.Size(44, 26)
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.iDateTime), New DevExpress.XtraBars.LinkPersistInfo(Me.iCopyright), New DevExpress.XtraBars.LinkPersistInfo(Me.iLoginStatus)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.DrawSizeGrip = True
        Me.barStatus.OptionsBar.RotateWhenVertical = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status"
        '
        'iLoginStatus
        '
        Me.iLoginStatus.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.iLoginStatus.Caption = "用户信息"
        Me.iLoginStatus.Id = 16
        Me.iLoginStatus.Name = "iLoginStatus"
        Me.iLoginStatus.TextAlignment = System.Drawing.StringAlignment.Far
        Me.iLoginStatus.Width = 32
        '
        'barPaintStyle
        '
        Me.barPaintStyle.BarName = "barPaintStyle"
        Me.barPaintStyle.DockCol = 2
        Me.barPaintStyle.DockRow = 1
        Me.barPaintStyle.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barPaintStyle.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.iPaintStyle)})
        Me.barPaintStyle.Offset = 613
        Me.barPaintStyle.OptionsBar.AllowQuickCustomization = False
        Me.barPaintStyle.OptionsBar.RotateWhenVertical = False
        Me.barPaintStyle.Text = "界面风格"
        '
        'barAccount
        '
        Me.barAccount.BarName = "barAccount"
        Me.barAccount.DockCol = 0
        Me.barAccount.DockRow = 2
        Me.barAccount.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barAccount.FloatLocation = New System.Drawing.Point(562, 239)
        Me.barAccount.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnCreateAccount, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption)})
        Me.barAccount.Text = "记帐单"
        '
        'barReport
        '
        Me.barReport.BarName = "barReport"
        Me.barReport.DockCol = 1
        Me.barReport.DockRow = 1
        Me.barReport.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barReport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barReport.Offset = 538
        Me.barReport.Text = "报表"
        '
        'barAccountBook
        '
        Me.barAccountBook.BarName = "barAccountBook"
        Me.barAccountBook.DockCol = 1
        Me.barAccountBook.DockRow = 2
        Me.barAccountBook.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barAccountBook.FloatLocation = New System.Drawing.Point(227, 240)
        Me.barAccountBook.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnAddAccountBook), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnEditAccountBook, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnBalanceAccountBook), New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnTotalCount)})
        Me.barAccountBook.Offset = 72
        Me.barAccountBook.Text = "记帐本"
        '
        'barType
        '
        Me.barType.BarName = "barType"
        Me.barType.DockCol = 2
        Me.barType.DockRow = 2
        Me.barType.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barType.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ibtnAddAccountType), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnEditAccountType, DevExpress.XtraBars.BarItemPaintStyle.Caption)})
        Me.barType.Offset = 340
        Me.barType.Text = "费用类型"
        '
        'barTools
        '
        Me.barTools.BarName = "barTools"
        Me.barTools.DockCol = 3
        Me.barTools.DockRow = 2
        Me.barTools.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barTools.FloatLocation = New System.Drawing.Point(626, 236)
        Me.barTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mTools), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6, True)})
        Me.barTools.Offset = 507
        Me.barTools.Text = "工具"
        '
        'imageList24
        '
        Me.imageList24.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imageList24.ImageSize = New System.Drawing.Size(24, 24)
        Me.imageList24.ImageStream = CType(resources.GetObject("imageList24.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList24.TransparentColor = System.Drawing.Color.Magenta
        '
        'mSearch
        '
        Me.mSearch.Caption = "F&ilter"
        Me.mSearch.CategoryGuid = New System.Guid("59a6757f-aaec-4988-8551-fa00ee7a4e2d")
        Me.mSearch.Id = 2
        Me.mSearch.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ibtnTurboSearch, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.mSearch.Name = "mSearch"
        Me.mSearch.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "新建"
        Me.BarSubItem1.Id = 17
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "修改"
        Me.BarSubItem2.Id = 18
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "切换用户(&C)"
        Me.BarButtonItem1.Id = 19
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "－"
        Me.BarButtonItem2.Id = 20
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'ibtnCredit
        '
        Me.ibtnCredit.Caption = "还贷计算"
        Me.ibtnCredit.Id = 33
        Me.ibtnCredit.Name = "ibtnCredit"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "新建用户"
        Me.BarButtonItem15.Id = 45
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "截止日期"
        Me.BarEditItem1.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem1.Id = 49
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'repositoryItemCheckEdit1
        '
        Me.repositoryItemCheckEdit1.AllowFocused = False
        Me.repositoryItemCheckEdit1.AllowGrayed = True
        Me.repositoryItemCheckEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.repositoryItemCheckEdit1.Name = "repositoryItemCheckEdit1"
        '
        'repositoryImageComboBox1
        '
        Me.repositoryImageComboBox1.AllowFocused = False
        Me.repositoryImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryImageComboBox1.Name = "repositoryImageComboBox1"
        '
        'imageList16
        '
        Me.imageList16.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList16.ImageStream = CType(resources.GetObject("imageList16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList16.TransparentColor = System.Drawing.Color.Magenta
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'imglistAccountBook
        '
        Me.imglistAccountBook.ContextMenu = Me.cmenuAccountBook
        Me.imglistAccountBook.ImageList = Me.imageList16
        Me.imglistAccountBook.ItemHeight = 18
        Me.imglistAccountBook.Location = New System.Drawing.Point(16, 24)
        Me.imglistAccountBook.Name = "imglistAccountBook"
        Me.imglistAccountBook.Size = New System.Drawing.Size(136, 136)
        Me.imglistAccountBook.TabIndex = 5
        '
        'cmenuAccountBook
        '
        Me.cmenuAccountBook.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuAddAccountBook, Me.menuCreateAccountBook, Me.MenuItem3, Me.menuDelAccount, Me.MenuItem5, Me.menuSetDefault, Me.MenuItem13, Me.menuBalanceBook, Me.menuTotalCount})
        '
        'menuAddAccountBook
        '
        Me.menuAddAccountBook.Index = 0
        Me.menuAddAccountBook.Text = "新建记帐本"
        '
        'menuCreateAccountBook
        '
        Me.menuCreateAccountBook.Index = 1
        Me.menuCreateAccountBook.Text = "维护记帐本"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'menuDelAccount
        '
        Me.menuDelAccount.Index = 3
        Me.menuDelAccount.Text = "删除记帐本"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'menuSetDefault
        '
        Me.menuSetDefault.Index = 5
        Me.menuSetDefault.Text = "设为默认帐簿"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "-"
        '
        'menuBalanceBook
        '
        Me.menuBalanceBook.Index = 7
        Me.menuBalanceBook.Text = "记帐本结转"
        '
        'menuTotalCount
        '
        Me.menuTotalCount.Index = 8
        Me.menuTotalCount.Text = "统计"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTotalCount)
        Me.GroupBox1.Controls.Add(Me.btnDefaultAccountBook)
        Me.GroupBox1.Controls.Add(Me.listBalance)
        Me.GroupBox1.Controls.Add(Me.imglistAccountBook)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 224)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "选择记帐本"
        '
        'btnTotalCount
        '
        Me.btnTotalCount.Location = New System.Drawing.Point(36, 192)
        Me.btnTotalCount.Name = "btnTotalCount"
        Me.btnTotalCount.Size = New System.Drawing.Size(96, 23)
        Me.btnTotalCount.TabIndex = 7
        Me.btnTotalCount.Text = "统计"
        '
        'btnDefaultAccountBook
        '
        Me.btnDefaultAccountBook.Location = New System.Drawing.Point(36, 168)
        Me.btnDefaultAccountBook.Name = "btnDefaultAccountBook"
        Me.btnDefaultAccountBook.Size = New System.Drawing.Size(96, 23)
        Me.btnDefaultAccountBook.TabIndex = 6
        Me.btnDefaultAccountBook.Text = "设为默认帐簿"
        '
        'listBalance
        '
        Me.listBalance.ItemHeight = 12
        Me.listBalance.Location = New System.Drawing.Point(24, 48)
        Me.listBalance.Name = "listBalance"
        Me.listBalance.Size = New System.Drawing.Size(120, 88)
        Me.listBalance.TabIndex = 8
        Me.listBalance.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "时间"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "选择费用类型"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "费用金额"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(320, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "备注说明"
        '
        'memoAccount
        '
        Me.memoAccount.EditValue = ""
        Me.memoAccount.Location = New System.Drawing.Point(384, 24)
        Me.memoAccount.Name = "memoAccount"
        Me.memoAccount.Size = New System.Drawing.Size(144, 144)
        Me.memoAccount.TabIndex = 3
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
        Me.GroupBox2.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(544, 184)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'btnEditType
        '
        Me.btnEditType.Location = New System.Drawing.Point(256, 64)
        Me.btnEditType.Name = "btnEditType"
        Me.btnEditType.Size = New System.Drawing.Size(24, 19)
        Me.btnEditType.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("华文中宋", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled, True, False, False, DevExpress.Utils.HorzAlignment.Center, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Control, System.Drawing.SystemColors.ControlText)
        Me.btnEditType.TabIndex = 20
        Me.btnEditType.Text = "…"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(272, 23)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "注：修改完数据以后，请点击确认修改完成操作"
        '
        'txtTmpAccountID
        '
        Me.txtTmpAccountID.Location = New System.Drawing.Point(264, 104)
        Me.txtTmpAccountID.Name = "txtTmpAccountID"
        Me.txtTmpAccountID.TabIndex = 18
        Me.txtTmpAccountID.Text = ""
        Me.txtTmpAccountID.Visible = False
        '
        'dtAccountDate
        '
        Me.dtAccountDate.EditValue = New Date(2005, 1, 3, 0, 0, 0, 0)
        Me.dtAccountDate.Location = New System.Drawing.Point(144, 24)
        Me.dtAccountDate.Name = "dtAccountDate"
        Me.dtAccountDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtAccountDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtAccountDate.Size = New System.Drawing.Size(112, 21)
        Me.dtAccountDate.TabIndex = 0
        '
        'cmbAccountType
        '
        Me.cmbAccountType.Location = New System.Drawing.Point(144, 64)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAccountType.Properties.SmallImages = Me.imageList16
        Me.cmbAccountType.Size = New System.Drawing.Size(112, 21)
        Me.cmbAccountType.TabIndex = 1
        '
        'clAccountSum
        '
        Me.clAccountSum.EditValue = CType(0, Decimal)
        Me.clAccountSum.Location = New System.Drawing.Point(144, 104)
        Me.clAccountSum.Name = "clAccountSum"
        Me.clAccountSum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clAccountSum.Size = New System.Drawing.Size(112, 21)
        Me.clAccountSum.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnUpdateAccount)
        Me.GroupBox3.Controls.Add(Me.btnDeleteAccount)
        Me.GroupBox3.Controls.Add(Me.btnCreateAccount)
        Me.GroupBox3.Location = New System.Drawing.Point(568, 232)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 184)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        '
        'btnUpdateAccount
        '
        Me.btnUpdateAccount.Location = New System.Drawing.Point(32, 40)
        Me.btnUpdateAccount.Name = "btnUpdateAccount"
        Me.btnUpdateAccount.TabIndex = 0
        Me.btnUpdateAccount.Text = "确认修改"
        '
        'btnDeleteAccount
        '
        Me.btnDeleteAccount.Location = New System.Drawing.Point(32, 88)
        Me.btnDeleteAccount.Name = "btnDeleteAccount"
        Me.btnDeleteAccount.TabIndex = 1
        Me.btnDeleteAccount.Text = "删除记录"
        '
        'btnCreateAccount
        '
        Me.btnCreateAccount.Location = New System.Drawing.Point(32, 136)
        Me.btnCreateAccount.Name = "btnCreateAccount"
        Me.btnCreateAccount.TabIndex = 2
        Me.btnCreateAccount.Text = "添加记录"
        '
        'lvAccount
        '
        Me.lvAccount.AllowColumnReorder = True
        Me.lvAccount.AutoArrange = False
        Me.lvAccount.BackColor = System.Drawing.Color.AliceBlue
        Me.lvAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvAccount.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmnTypeName, Me.clmnAccountDate, Me.clmnAccountSum, Me.clmnMemo, Me.clmnTmp, Me.clmnTypeID, Me.clmnAccountID})
        Me.lvAccount.ContextMenu = Me.cmenuAccountDetail
        Me.lvAccount.FullRowSelect = True
        Me.lvAccount.GridLines = True
        Me.lvAccount.HideSelection = False
        Me.lvAccount.Location = New System.Drawing.Point(192, 12)
        Me.lvAccount.MultiSelect = False
        Me.lvAccount.Name = "lvAccount"
        Me.lvAccount.Size = New System.Drawing.Size(528, 216)
        Me.lvAccount.SmallImageList = Me.imageList16
        Me.lvAccount.TabIndex = 16
        Me.lvAccount.View = System.Windows.Forms.View.Details
        '
        'clmnTypeName
        '
        Me.clmnTypeName.Text = "费用说明"
        Me.clmnTypeName.Width = 102
        '
        'clmnAccountDate
        '
        Me.clmnAccountDate.Text = "时间"
        Me.clmnAccountDate.Width = 102
        '
        'clmnAccountSum
        '
        Me.clmnAccountSum.Text = "金额"
        Me.clmnAccountSum.Width = 93
        '
        'clmnMemo
        '
        Me.clmnMemo.Text = "备注说明"
        Me.clmnMemo.Width = 223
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
        'cmenuAccountDetail
        '
        Me.cmenuAccountDetail.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuAddAccountDetail, Me.menuDelAccountDetail, Me.MenuItem9, Me.menuCreateAccountType, Me.menuAddAccountType, Me.MenuItem16, Me.menuCountTotal, Me.menuTurboSearch})
        '
        'menuAddAccountDetail
        '
        Me.menuAddAccountDetail.Index = 0
        Me.menuAddAccountDetail.Text = "新建记帐单"
        '
        'menuDelAccountDetail
        '
        Me.menuDelAccountDetail.Index = 1
        Me.menuDelAccountDetail.Text = "删除记帐单"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "-"
        '
        'menuCreateAccountType
        '
        Me.menuCreateAccountType.Index = 3
        Me.menuCreateAccountType.Text = "维护费用类型"
        '
        'menuAddAccountType
        '
        Me.menuAddAccountType.Index = 4
        Me.menuAddAccountType.Text = "新建费用类型"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 5
        Me.MenuItem16.Text = "-"
        '
        'menuCountTotal
        '
        Me.menuCountTotal.Index = 6
        Me.menuCountTotal.Text = "费用统计"
        '
        'menuTurboSearch
        '
        Me.menuTurboSearch.Index = 7
        Me.menuTurboSearch.Text = "高级查询"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lvAccount)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(730, 440)
        Me.Panel1.TabIndex = 17
        '
        'discontinued
        '
        Me.discontinued.Caption = "Discontinued: "
        Me.discontinued.CategoryGuid = New System.Guid("2d375c3d-5236-4148-a611-db92bd0f3df4")
        Me.discontinued.Edit = Me.repositoryItemCheckEdit1
        Me.discontinued.Id = 5
        Me.discontinued.Name = "discontinued"
        Me.discontinued.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(730, 538)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmbAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idtFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idtToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imglistAccountBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
