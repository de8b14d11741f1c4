Partial Class frmAddAccountItem
    Inherits System.Windows.Forms.Form

	'窗体重写 Dispose 以清理组件列表。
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
    Friend WithEvents btnEditAccountType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents memoAccount As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents clAccountSum As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents dtAccountDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAccountBook As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Protected Friend WithEvents imageList2 As System.Windows.Forms.ImageList
    Protected Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbAccountType As DevExpress.XtraEditors.ImageComboBoxEdit
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddAccountItem))
		Me.btnEditAccountType = New DevExpress.XtraEditors.SimpleButton
		Me.memoAccount = New DevExpress.XtraEditors.MemoExEdit
		Me.clAccountSum = New DevExpress.XtraEditors.CalcEdit
		Me.dtAccountDate = New DevExpress.XtraEditors.DateEdit
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmbAccountBook = New DevExpress.XtraEditors.ImageComboBoxEdit
		Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
		Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
		Me.imageList2 = New System.Windows.Forms.ImageList(Me.components)
		Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.cmbAccountType = New DevExpress.XtraEditors.ImageComboBoxEdit
		CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbAccountBook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnEditAccountType
		'
		Me.btnEditAccountType.Location = New System.Drawing.Point(258, 56)
		Me.btnEditAccountType.Name = "btnEditAccountType"
		Me.btnEditAccountType.Size = New System.Drawing.Size(16, 19)
		Me.btnEditAccountType.TabIndex = 39
		Me.btnEditAccountType.Text = "…"
		'
		'memoAccount
		'
        Me.memoAccount.Location = New System.Drawing.Point(146, 128)
        Me.memoAccount.Name = "memoAccount"
		Me.memoAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Auto])})
		Me.memoAccount.Size = New System.Drawing.Size(80, 19)
		Me.memoAccount.TabIndex = 36
		'
		'clAccountSum
		'
        Me.clAccountSum.Location = New System.Drawing.Point(146, 88)
        Me.clAccountSum.Name = "clAccountSum"
		Me.clAccountSum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Auto])})
		Me.clAccountSum.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
		Me.clAccountSum.Properties.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled Or DevExpress.Utils.StyleOptions.UseHorzAlignment, True, False, False, DevExpress.Utils.HorzAlignment.[Far], DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText)
		Me.clAccountSum.Size = New System.Drawing.Size(80, 19)
		Me.clAccountSum.TabIndex = 35
        '
        'dtAccountDate
        '
        Me.dtAccountDate.EditValue = New Date(0)
        Me.dtAccountDate.Location = New System.Drawing.Point(146, 24)
        Me.dtAccountDate.Name = "dtAccountDate"
        Me.dtAccountDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Auto])})
        Me.dtAccountDate.Properties.ShowWeekNumbers = True
        Me.dtAccountDate.Size = New System.Drawing.Size(80, 19)
        Me.dtAccountDate.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(18, 24)
        Me.Label2.Name = "Label2"
		Me.Label2.TabIndex = 31
		Me.Label2.Text = "日期"
		'
		'Label3
		'
		Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(18, 56)
        Me.Label3.Name = "Label3"
		Me.Label3.TabIndex = 30
		Me.Label3.Text = "费用类别"
		'
		'Label4
		'
		Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(18, 88)
        Me.Label4.Name = "Label4"
		Me.Label4.TabIndex = 33
		Me.Label4.Text = "金额"
		'
		'Label5
		'
		Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(18, 128)
        Me.Label5.Name = "Label5"
		Me.Label5.TabIndex = 32
		Me.Label5.Text = "备注"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(18, 168)
		Me.Label1.Name = "Label1"
		Me.Label1.TabIndex = 40
		Me.Label1.Text = "记入的账本"
		'
		'cmbAccountBook
		'
		Me.cmbAccountBook.EditValue = ""
        Me.cmbAccountBook.Location = New System.Drawing.Point(146, 165)
        Me.cmbAccountBook.Name = "cmbAccountBook"
		Me.cmbAccountBook.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Auto])})
		Me.cmbAccountBook.Size = New System.Drawing.Size(112, 19)
		Me.cmbAccountBook.TabIndex = 37
		'
		'SimpleButton1
		'
        Me.SimpleButton1.Location = New System.Drawing.Point(48, 208)
        Me.SimpleButton1.Name = "SimpleButton1"
		Me.SimpleButton1.TabIndex = 41
		Me.SimpleButton1.Text = "确  定"
		'
		'SimpleButton2
		'
        Me.SimpleButton2.Location = New System.Drawing.Point(152, 208)
        Me.SimpleButton2.Name = "SimpleButton2"
		Me.SimpleButton2.TabIndex = 41
		Me.SimpleButton2.Text = "取  消"
		'
		'imageList2
		'
		Me.imageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
		Me.imageList2.ImageSize = New System.Drawing.Size(16, 16)
		Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imageList2.TransparentColor = System.Drawing.Color.Magenta
		'
		'imageList1
		'
		Me.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
		Me.imageList1.ImageSize = New System.Drawing.Size(16, 16)
		Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
		'
		'cmbAccountType
		'
		Me.cmbAccountType.EditValue = ""
        Me.cmbAccountType.Location = New System.Drawing.Point(146, 56)
        Me.cmbAccountType.Name = "cmbAccountType"
		Me.cmbAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Auto])})
		Me.cmbAccountType.Size = New System.Drawing.Size(112, 19)
		Me.cmbAccountType.TabIndex = 42
		'
		'frmAddAccountItem
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(292, 268)
		Me.Controls.Add(Me.cmbAccountType)
		Me.Controls.Add(Me.SimpleButton1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.btnEditAccountType)
		Me.Controls.Add(Me.memoAccount)
		Me.Controls.Add(Me.clAccountSum)
		Me.Controls.Add(Me.dtAccountDate)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmbAccountBook)
		Me.Controls.Add(Me.SimpleButton2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.Name = "frmAddAccountItem"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "添加费用明细"
		CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbAccountBook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
