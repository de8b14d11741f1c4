Partial Class frmCreateType
    Inherits 个人理财.frmStantard

    '窗体重写 Dispose，以清理组件列表。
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTypeName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rdInOut As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents memoType As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvType As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNewType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTmpTypeID As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clTypeDefault As DevExpress.XtraEditors.CalcEdit
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它，
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Public Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCreateType))
        Me.txtTypeName = New DevExpress.XtraEditors.TextEdit
        Me.rdInOut = New DevExpress.XtraEditors.RadioGroup
        Me.memoType = New DevExpress.XtraEditors.MemoExEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lvType = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.clTypeDefault = New DevExpress.XtraEditors.CalcEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTmpTypeID = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnNewType = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.Panel1.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTypeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdInOut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.clTypeDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(362, 64)
        '
        'btnCancle
        '
        Me.btnCancle.Location = New System.Drawing.Point(256, 440)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(56, 23)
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
        Me.Label1.Text = "配置费用列表"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(40, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(56, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "修改"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(280, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 48)
        '
        'txtTypeName
        '
        Me.txtTypeName.EditValue = ""
        Me.txtTypeName.Location = New System.Drawing.Point(184, 24)
        Me.txtTypeName.Name = "txtTypeName"
        Me.txtTypeName.Size = New System.Drawing.Size(120, 19)
        Me.txtTypeName.TabIndex = 0
        '
        'rdInOut
        '
        Me.rdInOut.EditValue = True
        Me.rdInOut.Location = New System.Drawing.Point(184, 56)
        Me.rdInOut.Name = "rdInOut"
        Me.rdInOut.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "收入"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "支出")})
        Me.rdInOut.Size = New System.Drawing.Size(72, 56)
        Me.rdInOut.TabIndex = 1
        '
        'memoType
        '
        Me.memoType.Location = New System.Drawing.Point(184, 158)
        Me.memoType.Name = "memoType"
        Me.memoType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoType.Size = New System.Drawing.Size(120, 19)
        Me.memoType.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(56, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "费用发生名称"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(56, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "收入/支出"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(56, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "备注说明"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvType
        '
        Me.lvType.AllowColumnReorder = True
        Me.lvType.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1, Me.ColumnHeader7, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvType.FullRowSelect = True
        Me.lvType.HideSelection = False
        Me.lvType.LargeImageList = Me.imageList2
        Me.lvType.Location = New System.Drawing.Point(8, 64)
        Me.lvType.MultiSelect = False
        Me.lvType.Name = "lvType"
        Me.lvType.Size = New System.Drawing.Size(344, 128)
        Me.lvType.SmallImageList = Me.imageList2
        Me.lvType.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvType.TabIndex = 12
        Me.lvType.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 28
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "费用名称"
        Me.ColumnHeader1.Width = 73
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "默认值"
        Me.ColumnHeader7.Width = 65
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "备注说明"
        Me.ColumnHeader3.Width = 168
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.clTypeDefault)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtTmpTypeID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.memoType)
        Me.GroupBox1.Controls.Add(Me.txtTypeName)
        Me.GroupBox1.Controls.Add(Me.rdInOut)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 240)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'clTypeDefault
        '
        Me.clTypeDefault.Location = New System.Drawing.Point(184, 126)
        Me.clTypeDefault.Name = "clTypeDefault"
        Me.clTypeDefault.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clTypeDefault.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clTypeDefault.Properties.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled Or DevExpress.Utils.StyleOptions.UseHorzAlignment, True, False, False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText)
        Me.clTypeDefault.Size = New System.Drawing.Size(88, 19)
        Me.clTypeDefault.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(40, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(288, 32)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "注：删除费用类型 会级联删除记帐本中本费用类型的帐单记录"
        '
        'txtTmpTypeID
        '
        Me.txtTmpTypeID.Location = New System.Drawing.Point(32, 88)
        Me.txtTmpTypeID.Name = "txtTmpTypeID"
        Me.txtTmpTypeID.Size = New System.Drawing.Size(72, 21)
        Me.txtTmpTypeID.TabIndex = 11
        Me.txtTmpTypeID.Text = ""
        Me.txtTmpTypeID.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(56, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "默认值"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNewType
        '
        Me.btnNewType.Location = New System.Drawing.Point(184, 440)
        Me.btnNewType.Name = "btnNewType"
        Me.btnNewType.Size = New System.Drawing.Size(56, 23)
        Me.btnNewType.TabIndex = 0
        Me.btnNewType.Text = "新建"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(112, 440)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "删除"
        '
        'frmCreateType
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(362, 474)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvType)
        Me.Controls.Add(Me.btnNewType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCreateType"
        Me.Text = "配置费用列表"
        Me.Controls.SetChildIndex(Me.btnNewType, 0)
        Me.Controls.SetChildIndex(Me.lvType, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancle, 0)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTypeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdInOut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.clTypeDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
