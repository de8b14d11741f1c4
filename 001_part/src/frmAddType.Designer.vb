<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents memoType As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents txtTypeName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rdInOut As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnCancle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents clTypeDefault As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.clTypeDefault = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.memoType = New DevExpress.XtraEditors.MemoExEdit
        Me.txtTypeName = New DevExpress.XtraEditors.TextEdit
        Me.rdInOut = New DevExpress.XtraEditors.RadioGroup
        Me.btnCancle = New DevExpress.XtraEditors.SimpleButton
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.clTypeDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTypeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdInOut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.clTypeDefault)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.memoType)
        Me.GroupBox1.Controls.Add(Me.txtTypeName)
        Me.GroupBox1.Controls.Add(Me.rdInOut)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(282, 200)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'clTypeDefault
        '
        Me.clTypeDefault.Location = New System.Drawing.Point(136, 126)
        Me.clTypeDefault.Name = "clTypeDefault"
        Me.clTypeDefault.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clTypeDefault.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clTypeDefault.Properties.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), "", CType((DevExpress.Utils.StyleOptions.StyleEnabled Or DevExpress.Utils.StyleOptions.UseHorzAlignment), DevExpress.Utils.StyleOptions), True, False, False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText)
        Me.clTypeDefault.Size = New System.Drawing.Size(96, 19)
        Me.clTypeDefault.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "默认值"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "收入/支出"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "备注说明"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "费用发生名称"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'memoType
        '
        Me.memoType.Location = New System.Drawing.Point(136, 158)
        Me.memoType.Name = "memoType"
        Me.memoType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoType.Size = New System.Drawing.Size(120, 19)
        Me.memoType.TabIndex = 2
        '
        'txtTypeName
        '
        Me.txtTypeName.EditValue = ""
        Me.txtTypeName.Location = New System.Drawing.Point(136, 24)
        Me.txtTypeName.Name = "txtTypeName"
        Me.txtTypeName.Size = New System.Drawing.Size(120, 19)
        Me.txtTypeName.TabIndex = 0
        '
        'rdInOut
        '
        Me.rdInOut.EditValue = True
        Me.rdInOut.Location = New System.Drawing.Point(136, 56)
        Me.rdInOut.Name = "rdInOut"
        Me.rdInOut.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "收入"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "支出")})
        Me.rdInOut.Size = New System.Drawing.Size(72, 56)
        Me.rdInOut.TabIndex = 1
        '
        'btnCancle
        '
        Me.btnCancle.Location = New System.Drawing.Point(160, 208)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.TabIndex = 18
        Me.btnCancle.Text = "取消"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(40, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "确认"
        '
        'frmAddType
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(282, 242)
        Me.Controls.Add(Me.btnCancle)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加新费用类型"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.clTypeDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTypeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdInOut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
