<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtIncome As Compona.Windows.Forms.CurrencyEditControl
	Friend WithEvents txtLimit As Compona.Windows.Forms.CurrencyEditControl
	Friend WithEvents txtTax As Compona.Windows.Forms.CurrencyEditControl
	Friend WithEvents btnCount As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents cmbType As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtInsurance As Compona.Windows.Forms.CurrencyEditControl
	Friend WithEvents txtIncomeAfterTax As Compona.Windows.Forms.CurrencyEditControl

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIncome = New Compona.Windows.Forms.CurrencyEditControl
        Me.txtLimit = New Compona.Windows.Forms.CurrencyEditControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTax = New Compona.Windows.Forms.CurrencyEditControl
        Me.btnCount = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtInsurance = New Compona.Windows.Forms.CurrencyEditControl
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtIncomeAfterTax = New Compona.Windows.Forms.CurrencyEditControl
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.cmbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(248, 336)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "http://blog.example    author@mail.example"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "请输入您的税前收入："
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "当地个人所得税起征额："
        '
        'txtIncome
        '
        Me.txtIncome.AllowNull = True
        Me.txtIncome.AutoSize = True
        Me.txtIncome.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtIncome.BorderStyle = Compona.Windows.Forms.BorderStyle.Custom
        Me.txtIncome.ButtonColor = System.Drawing.SystemColors.Control
        Me.txtIncome.CustomBorder = False
        Me.txtIncome.DecimalSymbol = Global.Microsoft.VisualBasic.ChrW(46)
        Me.txtIncome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncome.FormatDecimals = True
        Me.txtIncome.FormatMode = Compona.Windows.Forms.FormatMode.General
        Me.txtIncome.GroupSize = 3
        Me.txtIncome.GroupSymbol = Global.Microsoft.VisualBasic.ChrW(160)
        Me.txtIncome.ImageAlign = Compona.Windows.Forms.ImageAlign.Default
        Me.txtIncome.Increment = 1
        Me.txtIncome.Location = New System.Drawing.Point(200, 62)
        Me.txtIncome.MaxValue = 99999999
        Me.txtIncome.MinValue = 0
        Me.txtIncome.Multiline = False
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.NegativeForeColor = System.Drawing.Color.Red
        Me.txtIncome.NegativeMode = Compona.Windows.Forms.NegativeMode.MinusPrefix
        Me.txtIncome.NullString = "{null}"
        Me.txtIncome.ReadOnly = False
        Me.txtIncome.ShowSpinButton = False
        Me.txtIncome.Size = New System.Drawing.Size(150, 21)
        Me.txtIncome.Style = Compona.Drawing.ControlPaint.ControlStyle.Mac
        Me.txtIncome.TabIndex = 1
        Me.txtIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIncome.TextAreaEnabled = True
        Me.txtIncome.Value = 0
        Me.txtIncome.ValuePostfix = " USD"
        Me.txtIncome.ValuePrefix = ""
        '
        'txtLimit
        '
        Me.txtLimit.AllowNull = True
        Me.txtLimit.AutoSize = True
        Me.txtLimit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtLimit.BorderStyle = Compona.Windows.Forms.BorderStyle.Custom
        Me.txtLimit.ButtonColor = System.Drawing.SystemColors.Control
        Me.txtLimit.CustomBorder = False
        Me.txtLimit.DecimalSymbol = Global.Microsoft.VisualBasic.ChrW(46)
        Me.txtLimit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLimit.FormatDecimals = True
        Me.txtLimit.FormatMode = Compona.Windows.Forms.FormatMode.General
        Me.txtLimit.GroupSize = 3
        Me.txtLimit.GroupSymbol = Global.Microsoft.VisualBasic.ChrW(160)
        Me.txtLimit.ImageAlign = Compona.Windows.Forms.ImageAlign.Default
        Me.txtLimit.Increment = 1
        Me.txtLimit.Location = New System.Drawing.Point(200, 130)
        Me.txtLimit.MaxValue = 99999999
        Me.txtLimit.MinValue = 0
        Me.txtLimit.Multiline = False
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.NegativeForeColor = System.Drawing.Color.Red
        Me.txtLimit.NegativeMode = Compona.Windows.Forms.NegativeMode.MinusPrefix
        Me.txtLimit.NullString = "{null}"
        Me.txtLimit.ReadOnly = False
        Me.txtLimit.ShowSpinButton = False
        Me.txtLimit.Size = New System.Drawing.Size(150, 21)
        Me.txtLimit.Style = Compona.Drawing.ControlPaint.ControlStyle.Mac
        Me.txtLimit.TabIndex = 3
        Me.txtLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLimit.TextAreaEnabled = True
        Me.txtLimit.Value = 1200
        Me.txtLimit.ValuePostfix = " USD"
        Me.txtLimit.ValuePrefix = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "您应该缴纳的个人所得税为："
        '
        'txtTax
        '
        Me.txtTax.AllowNull = True
        Me.txtTax.AutoSize = True
        Me.txtTax.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtTax.BorderStyle = Compona.Windows.Forms.BorderStyle.Custom
        Me.txtTax.ButtonColor = System.Drawing.SystemColors.Control
        Me.txtTax.CustomBorder = False
        Me.txtTax.DecimalSymbol = Global.Microsoft.VisualBasic.ChrW(46)
        Me.txtTax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTax.FormatDecimals = True
        Me.txtTax.FormatMode = Compona.Windows.Forms.FormatMode.General
        Me.txtTax.GroupSize = 3
        Me.txtTax.GroupSymbol = Global.Microsoft.VisualBasic.ChrW(160)
        Me.txtTax.ImageAlign = Compona.Windows.Forms.ImageAlign.Default
        Me.txtTax.Increment = 1
        Me.txtTax.Location = New System.Drawing.Point(200, 30)
        Me.txtTax.MaxValue = 99999999
        Me.txtTax.MinValue = 0
        Me.txtTax.Multiline = False
        Me.txtTax.Name = "txtTax"
        Me.txtTax.NegativeForeColor = System.Drawing.Color.Red
        Me.txtTax.NegativeMode = Compona.Windows.Forms.NegativeMode.MinusPrefix
        Me.txtTax.NullString = "{null}"
        Me.txtTax.ReadOnly = True
        Me.txtTax.ShowSpinButton = False
        Me.txtTax.Size = New System.Drawing.Size(150, 21)
        Me.txtTax.Style = Compona.Drawing.ControlPaint.ControlStyle.Mac
        Me.txtTax.TabIndex = 0
        Me.txtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTax.TextAreaEnabled = True
        Me.txtTax.Value = 0
        Me.txtTax.ValuePostfix = " USD"
        Me.txtTax.ValuePrefix = ""
        '
        'btnCount
        '
        Me.btnCount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCount.Location = New System.Drawing.Point(56, 336)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(112, 24)
        Me.btnCount.TabIndex = 1
        Me.btnCount.Text = "计    算"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "收入类型 ："
        '
        'cmbType
        '
        Me.cmbType.EditValue = "工资、薪金所得"
        Me.cmbType.Location = New System.Drawing.Point(200, 28)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbType.Properties.Items.AddRange(New Object() {"工资、薪金所得", "个体工商户的生产、经营所得 (年度)", "对企事业单位的承包经营、承租经营所得 (年度)", "劳务报酬所得", "稿酬所得", "特许权使用费所得", "财产租赁所得", "财产转让所得", "利息、股息、红利所得", "偶然所得"})
        Me.cmbType.Properties.StyleBorder = New DevExpress.Utils.ViewStyle("ControlStyleBorder", Nothing, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled Or DevExpress.Utils.StyleOptions.UseBackColor Or DevExpress.Utils.StyleOptions.UseDrawEndEllipsis Or DevExpress.Utils.StyleOptions.UseDrawFocusRect Or DevExpress.Utils.StyleOptions.UseFont Or DevExpress.Utils.StyleOptions.UseForeColor Or DevExpress.Utils.StyleOptions.UseHorzAlignment Or DevExpress.Utils.StyleOptions.UseImage Or DevExpress.Utils.StyleOptions.UseWordWrap Or DevExpress.Utils.StyleOptions.UseVertAlignment, False, False, False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer)), System.Drawing.SystemColors.Control)
        Me.cmbType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbType.Size = New System.Drawing.Size(152, 19)
        Me.cmbType.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIncome)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtLimit)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbType)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtInsurance)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 176)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "收入"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "各项社会保险费："
        '
        'txtInsurance
        '
        Me.txtInsurance.AllowNull = True
        Me.txtInsurance.AutoSize = True
        Me.txtInsurance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtInsurance.BorderStyle = Compona.Windows.Forms.BorderStyle.Custom
        Me.txtInsurance.ButtonColor = System.Drawing.SystemColors.Control
        Me.txtInsurance.CustomBorder = False
        Me.txtInsurance.DecimalSymbol = Global.Microsoft.VisualBasic.ChrW(46)
        Me.txtInsurance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInsurance.FormatDecimals = True
        Me.txtInsurance.FormatMode = Compona.Windows.Forms.FormatMode.General
        Me.txtInsurance.GroupSize = 3
        Me.txtInsurance.GroupSymbol = Global.Microsoft.VisualBasic.ChrW(160)
        Me.txtInsurance.ImageAlign = Compona.Windows.Forms.ImageAlign.Default
        Me.txtInsurance.Increment = 1
        Me.txtInsurance.Location = New System.Drawing.Point(200, 97)
        Me.txtInsurance.MaxValue = 99999999
        Me.txtInsurance.MinValue = 0
        Me.txtInsurance.Multiline = False
        Me.txtInsurance.Name = "txtInsurance"
        Me.txtInsurance.NegativeForeColor = System.Drawing.Color.Red
        Me.txtInsurance.NegativeMode = Compona.Windows.Forms.NegativeMode.MinusPrefix
        Me.txtInsurance.NullString = "{null}"
        Me.txtInsurance.ReadOnly = False
        Me.txtInsurance.ShowSpinButton = False
        Me.txtInsurance.Size = New System.Drawing.Size(150, 21)
        Me.txtInsurance.Style = Compona.Drawing.ControlPaint.ControlStyle.Mac
        Me.txtInsurance.TabIndex = 2
        Me.txtInsurance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInsurance.TextAreaEnabled = True
        Me.txtInsurance.Value = 0
        Me.txtInsurance.ValuePostfix = " USD"
        Me.txtInsurance.ValuePrefix = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtTax)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtIncomeAfterTax)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 208)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 104)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "结果"
        '
        'txtIncomeAfterTax
        '
        Me.txtIncomeAfterTax.AllowNull = True
        Me.txtIncomeAfterTax.AutoSize = True
        Me.txtIncomeAfterTax.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtIncomeAfterTax.BorderStyle = Compona.Windows.Forms.BorderStyle.Custom
        Me.txtIncomeAfterTax.ButtonColor = System.Drawing.SystemColors.Control
        Me.txtIncomeAfterTax.CustomBorder = False
        Me.txtIncomeAfterTax.DecimalSymbol = Global.Microsoft.VisualBasic.ChrW(46)
        Me.txtIncomeAfterTax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncomeAfterTax.FormatDecimals = True
        Me.txtIncomeAfterTax.FormatMode = Compona.Windows.Forms.FormatMode.General
        Me.txtIncomeAfterTax.GroupSize = 3
        Me.txtIncomeAfterTax.GroupSymbol = Global.Microsoft.VisualBasic.ChrW(160)
        Me.txtIncomeAfterTax.ImageAlign = Compona.Windows.Forms.ImageAlign.Default
        Me.txtIncomeAfterTax.Increment = 1
        Me.txtIncomeAfterTax.Location = New System.Drawing.Point(200, 61)
        Me.txtIncomeAfterTax.MaxValue = 99999999
        Me.txtIncomeAfterTax.MinValue = 0
        Me.txtIncomeAfterTax.Multiline = False
        Me.txtIncomeAfterTax.Name = "txtIncomeAfterTax"
        Me.txtIncomeAfterTax.NegativeForeColor = System.Drawing.Color.Red
        Me.txtIncomeAfterTax.NegativeMode = Compona.Windows.Forms.NegativeMode.MinusPrefix
        Me.txtIncomeAfterTax.NullString = "{null}"
        Me.txtIncomeAfterTax.ReadOnly = True
        Me.txtIncomeAfterTax.ShowSpinButton = False
        Me.txtIncomeAfterTax.Size = New System.Drawing.Size(150, 21)
        Me.txtIncomeAfterTax.Style = Compona.Drawing.ControlPaint.ControlStyle.Mac
        Me.txtIncomeAfterTax.TabIndex = 1
        Me.txtIncomeAfterTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIncomeAfterTax.TextAreaEnabled = True
        Me.txtIncomeAfterTax.Value = 0
        Me.txtIncomeAfterTax.ValuePostfix = " USD"
        Me.txtIncomeAfterTax.ValuePrefix = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "您的税后收入为："
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnCount
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(399, 386)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCount)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "个人所得税计算  V1.1    某人制造"
        CType(Me.cmbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
