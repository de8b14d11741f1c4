Partial Class frmCreateAccountBook
    Inherits 个人理财.frmStantard

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必需的 Windows 窗体设计器变量
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改此过程。不要用代码编辑器修改它。
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAccountBookName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoAccountBook As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents clAccountBalance As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvAccountBook As System.Windows.Forms.ListView
    Friend WithEvents txtTmpAccountBookID As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNewAccountBook As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmenuAccountBook As System.Windows.Forms.ContextMenu
    Friend WithEvents menuAddAccountBook As System.Windows.Forms.MenuItem
    Friend WithEvents menuDelAccount As System.Windows.Forms.MenuItem
    Friend WithEvents menuSetDefault As System.Windows.Forms.MenuItem
    Friend WithEvents menuTotalCount As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Public Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCreateAccountBook))
        Me.txtAccountBookName = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.memoAccountBook = New DevExpress.XtraEditors.MemoExEdit()
        Me.clAccountBalance = New DevExpress.XtraEditors.CalcEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTmpAccountBookID = New System.Windows.Forms.TextBox()
        Me.lvAccountBook = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNewAccountBook = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmenuAccountBook = New System.Windows.Forms.ContextMenu()
        Me.menuAddAccountBook = New System.Windows.Forms.MenuItem()
        Me.menuDelAccount = New System.Windows.Forms.MenuItem()
        Me.menuSetDefault = New System.Windows.Forms.MenuItem()
        Me.menuTotalCount = New System.Windows.Forms.MenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountBookName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoAccountBook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clAccountBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(336, 64)
        '
        'btnCancle
        '
        Me.btnCancle.Location = New System.Drawing.Point(256, 352)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(72, 24)
        Me.btnCancle.Text = "关闭"
        '
        'imageList2
        '
        Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "记帐本信息维护"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 232)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "修改"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(256, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txtAccountBookName
        '
        Me.txtAccountBookName.EditValue = ""
        Me.txtAccountBookName.Location = New System.Drawing.Point(112, 32)
        Me.txtAccountBookName.Name = "txtAccountBookName"
        Me.txtAccountBookName.Size = New System.Drawing.Size(96, 19)
        Me.txtAccountBookName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "帐簿名称"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 24)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "备注说明"
        '
        'memoAccountBook
        '
        Me.memoAccountBook.Location = New System.Drawing.Point(112, 120)
        Me.memoAccountBook.Name = "memoAccountBook"
        Me.memoAccountBook.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoAccountBook.Size = New System.Drawing.Size(96, 19)
        Me.memoAccountBook.TabIndex = 2
        '
        'clAccountBalance
        '
        Me.clAccountBalance.Location = New System.Drawing.Point(112, 76)
        Me.clAccountBalance.Name = "clAccountBalance"
        Me.clAccountBalance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clAccountBalance.Size = New System.Drawing.Size(96, 19)
        Me.clAccountBalance.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "期初结余"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTmpAccountBookID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.memoAccountBook)
        Me.GroupBox1.Controls.Add(Me.clAccountBalance)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtAccountBookName)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 168)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'txtTmpAccountBookID
        '
        Me.txtTmpAccountBookID.Location = New System.Drawing.Point(32, 144)
        Me.txtTmpAccountBookID.Name = "txtTmpAccountBookID"
        Me.txtTmpAccountBookID.Size = New System.Drawing.Size(112, 21)
        Me.txtTmpAccountBookID.TabIndex = 13
        Me.txtTmpAccountBookID.Text = ""
        Me.txtTmpAccountBookID.Visible = False
        '
        'lvAccountBook
        '
        Me.lvAccountBook.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvAccountBook.ContextMenu = Me.cmenuAccountBook
        Me.lvAccountBook.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvAccountBook.FullRowSelect = True
        Me.lvAccountBook.HideSelection = False
        Me.lvAccountBook.LargeImageList = Me.imageList2
        Me.lvAccountBook.Location = New System.Drawing.Point(0, 64)
        Me.lvAccountBook.MultiSelect = False
        Me.lvAccountBook.Name = "lvAccountBook"
        Me.lvAccountBook.Size = New System.Drawing.Size(336, 144)
        Me.lvAccountBook.SmallImageList = Me.imageList2
        Me.lvAccountBook.TabIndex = 14
        Me.lvAccountBook.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 22
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "帐簿名称"
        Me.ColumnHeader2.Width = 96
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "期初结余"
        Me.ColumnHeader3.Width = 78
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "备注说明"
        Me.ColumnHeader4.Width = 136
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 2
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(256, 272)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 24)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "删除"
        '
        'btnNewAccountBook
        '
        Me.btnNewAccountBook.Location = New System.Drawing.Point(256, 312)
        Me.btnNewAccountBook.Name = "btnNewAccountBook"
        Me.btnNewAccountBook.Size = New System.Drawing.Size(72, 24)
        Me.btnNewAccountBook.TabIndex = 0
        Me.btnNewAccountBook.Text = "新建"
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Location = New System.Drawing.Point(0, 393)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(336, 23)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "   注：删除记帐本将会一并删除该记帐本下的所有记帐记录"
        '
        'cmenuAccountBook
        '
        Me.cmenuAccountBook.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuAddAccountBook, Me.menuDelAccount, Me.menuSetDefault, Me.menuTotalCount})
        '
        'menuAddAccountBook
        '
        Me.menuAddAccountBook.Index = 0
        Me.menuAddAccountBook.Text = "新建记帐本"
        '
        'menuDelAccount
        '
        Me.menuDelAccount.Index = 1
        Me.menuDelAccount.Text = "删除记帐本"
        '
        'menuSetDefault
        '
        Me.menuSetDefault.Index = 2
        Me.menuSetDefault.Text = "设为默认帐簿"
        '
        'menuTotalCount
        '
        Me.menuTotalCount.Index = 3
        Me.menuTotalCount.Text = "统计"
        '
        'frmCreateAccountBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(336, 416)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lvAccountBook)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnNewAccountBook)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCreateAccountBook"
        Me.Text = "记帐本维护"
        Me.Controls.SetChildIndex(Me.btnNewAccountBook, 0)
        Me.Controls.SetChildIndex(Me.btnCancle, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.lvAccountBook, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountBookName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoAccountBook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clAccountBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
