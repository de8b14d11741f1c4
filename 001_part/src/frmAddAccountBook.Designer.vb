Partial Class frmAddAccountBook
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents memoAccountBook As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents clAccountBalance As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAccountBookName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFlag As System.Windows.Forms.TextBox
    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtFlag = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.memoAccountBook = New DevExpress.XtraEditors.MemoExEdit
        Me.clAccountBalance = New DevExpress.XtraEditors.CalcEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAccountBookName = New DevExpress.XtraEditors.TextEdit
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancle = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.memoAccountBook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clAccountBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountBookName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFlag)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.memoAccountBook)
        Me.GroupBox1.Controls.Add(Me.clAccountBalance)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtAccountBookName)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 136)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'txtFlag
        '
        Me.txtFlag.Location = New System.Drawing.Point(8, 8)
        Me.txtFlag.Name = "txtFlag"
        Me.txtFlag.TabIndex = 13
        Me.txtFlag.Text = ""
        Me.txtFlag.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "帐簿名称"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 24)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "备注说明"
        '
        'memoAccountBook
        '
        Me.memoAccountBook.Location = New System.Drawing.Point(104, 96)
        Me.memoAccountBook.Name = "memoAccountBook"
        Me.memoAccountBook.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoAccountBook.Size = New System.Drawing.Size(96, 19)
        Me.memoAccountBook.TabIndex = 2
        '
        'clAccountBalance
        '
        Me.clAccountBalance.Location = New System.Drawing.Point(104, 64)
        Me.clAccountBalance.Name = "clAccountBalance"
        Me.clAccountBalance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clAccountBalance.Size = New System.Drawing.Size(96, 19)
        Me.clAccountBalance.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "期初结余"
        '
        'txtAccountBookName
        '
        Me.txtAccountBookName.EditValue = ""
        Me.txtAccountBookName.Location = New System.Drawing.Point(104, 33)
        Me.txtAccountBookName.Name = "txtAccountBookName"
        Me.txtAccountBookName.Size = New System.Drawing.Size(96, 19)
        Me.txtAccountBookName.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(24, 152)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "确认"
        '
        'btnCancle
        '
        Me.btnCancle.Location = New System.Drawing.Point(120, 152)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.TabIndex = 16
        Me.btnCancle.Text = "取消"
        '
        'frmAddAccountBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(218, 194)
        Me.Controls.Add(Me.btnCancle)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddAccountBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加新记帐本"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.memoAccountBook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clAccountBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountBookName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
