Option Strict Off
Option Explicit On
Partial Class frmBalanceAccountBook
#Region "Windows 局部类形代码 "
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents listBalance As System.Windows.Forms.ListBox
	Friend WithEvents listFrom As System.Windows.Forms.ListBox
	Friend WithEvents listTo As System.Windows.Forms.ListBox
	Friend WithEvents rdMethod3 As System.Windows.Forms.RadioButton
	Friend WithEvents rdMethod2 As System.Windows.Forms.RadioButton
	Friend WithEvents rdMethod1 As System.Windows.Forms.RadioButton
	Friend WithEvents btnOK1 As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnCancle1 As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnOK2 As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnCancle2 As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnClose1 As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnClose2 As DevExpress.XtraEditors.SimpleButton
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnOK1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdMethod3 = New System.Windows.Forms.RadioButton
        Me.rdMethod2 = New System.Windows.Forms.RadioButton
        Me.rdMethod1 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.listBalance = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancle1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose1 = New DevExpress.XtraEditors.SimpleButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnClose2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancle2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnOK2 = New DevExpress.XtraEditors.SimpleButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.listTo = New System.Windows.Forms.ListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.listFrom = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(562, 402)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnOK1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnCancle1)
        Me.TabPage1.Controls.Add(Me.btnClose1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(554, 377)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "账本结算"
        '
        'btnOK1
        '
        Me.btnOK1.Location = New System.Drawing.Point(96, 328)
        Me.btnOK1.Name = "btnOK1"
        Me.btnOK1.TabIndex = 6
        Me.btnOK1.Text = "确  认"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdMethod3)
        Me.GroupBox2.Controls.Add(Me.rdMethod2)
        Me.GroupBox2.Controls.Add(Me.rdMethod1)
        Me.GroupBox2.Location = New System.Drawing.Point(288, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 192)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "请选择要做的操作"
        '
        'rdMethod3
        '
        Me.rdMethod3.Location = New System.Drawing.Point(24, 136)
        Me.rdMethod3.Name = "rdMethod3"
        Me.rdMethod3.Size = New System.Drawing.Size(184, 32)
        Me.rdMethod3.TabIndex = 5
        Me.rdMethod3.Text = "结算并记入当前其他账本中"
        '
        'rdMethod2
        '
        Me.rdMethod2.Location = New System.Drawing.Point(24, 88)
        Me.rdMethod2.Name = "rdMethod2"
        Me.rdMethod2.Size = New System.Drawing.Size(128, 24)
        Me.rdMethod2.TabIndex = 4
        Me.rdMethod2.Text = "结算并创建新账本"
        '
        'rdMethod1
        '
        Me.rdMethod1.Checked = True
        Me.rdMethod1.Location = New System.Drawing.Point(24, 40)
        Me.rdMethod1.Name = "rdMethod1"
        Me.rdMethod1.TabIndex = 3
        Me.rdMethod1.TabStop = True
        Me.rdMethod1.Text = "只结算封帐"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.listBalance)
        Me.GroupBox1.Location = New System.Drawing.Point(48, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 192)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "请选择要结算的记帐本"
        '
        'listBalance
        '
        Me.listBalance.ItemHeight = 12
        Me.listBalance.Location = New System.Drawing.Point(40, 32)
        Me.listBalance.Name = "listBalance"
        Me.listBalance.Size = New System.Drawing.Size(120, 136)
        Me.listBalance.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(554, 72)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "结算是指将所选的账本进行核算后封帐，您将不能再对其进行修改。核算后的金额可以记入您新建的记帐本中作为期初余额（如2005年的记帐本在12月31日结算封帐记入新建的2006年记帐本中作为期初余额）；" & _
        "亦可作为一个费用类型记入您现有的其他记帐本当中（如为了方便将某一时段出差在外的收支情况单独建一个记帐本，在出差结束费用结清后封帐记入当前主记帐本中）。"
        '
        'btnCancle1
        '
        Me.btnCancle1.Location = New System.Drawing.Point(219, 328)
        Me.btnCancle1.Name = "btnCancle1"
        Me.btnCancle1.TabIndex = 6
        Me.btnCancle1.Text = "取  消"
        '
        'btnClose1
        '
        Me.btnClose1.Location = New System.Drawing.Point(342, 328)
        Me.btnClose1.Name = "btnClose1"
        Me.btnClose1.TabIndex = 6
        Me.btnClose1.Text = "关  闭"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnClose2)
        Me.TabPage2.Controls.Add(Me.btnCancle2)
        Me.TabPage2.Controls.Add(Me.btnOK2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(554, 377)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "合并账本"
        '
        'btnClose2
        '
        Me.btnClose2.Location = New System.Drawing.Point(368, 304)
        Me.btnClose2.Name = "btnClose2"
        Me.btnClose2.TabIndex = 7
        Me.btnClose2.Text = "关  闭"
        '
        'btnCancle2
        '
        Me.btnCancle2.Location = New System.Drawing.Point(240, 304)
        Me.btnCancle2.Name = "btnCancle2"
        Me.btnCancle2.TabIndex = 5
        Me.btnCancle2.Text = "取  消"
        '
        'btnOK2
        '
        Me.btnOK2.Location = New System.Drawing.Point(120, 304)
        Me.btnOK2.Name = "btnOK2"
        Me.btnOK2.TabIndex = 4
        Me.btnOK2.Text = "确  认"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(264, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "==>>"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.listTo)
        Me.GroupBox4.Location = New System.Drawing.Point(312, 56)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 192)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "选取目标账本"
        '
        'listTo
        '
        Me.listTo.ItemHeight = 12
        Me.listTo.Location = New System.Drawing.Point(40, 32)
        Me.listTo.Name = "listTo"
        Me.listTo.Size = New System.Drawing.Size(120, 136)
        Me.listTo.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.listFrom)
        Me.GroupBox3.Location = New System.Drawing.Point(40, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 192)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "选取源账本"
        '
        'listFrom
        '
        Me.listFrom.ItemHeight = 12
        Me.listFrom.Location = New System.Drawing.Point(40, 32)
        Me.listFrom.Name = "listFrom"
        Me.listFrom.Size = New System.Drawing.Size(120, 136)
        Me.listFrom.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(554, 48)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "合并账本自然是把一个记帐本的明细合并到另一个记帐本当中去。就拿小明本人来说吧，为自己记一套帐，同时也为自己GF记一套帐，结婚以后两套帐自然并做一套帐了。" & _
        "到底是把女方的并入男方呢，还是把男方的并入女方呢——那是看各人的实力啦！小明就比较凄惨啦，不提也罢！"
        '
        'frmBalanceAccountBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(562, 402)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmBalanceAccountBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "账本结算与合并"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
