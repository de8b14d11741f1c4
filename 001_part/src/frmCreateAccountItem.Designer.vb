Partial Public Class frmCreateAccountItem
    Inherits frmStantard
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtAccountDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbAccountType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents clAccountSum As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents memoAccount As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents txtTmpAccountBookID As System.Windows.Forms.TextBox
    Friend WithEvents btnEditAccountType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbTypeDefault As DevExpress.XtraEditors.ImageComboBoxEdit

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Public Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCreateAccountItem))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtAccountDate = New DevExpress.XtraEditors.DateEdit
        Me.clAccountSum = New DevExpress.XtraEditors.CalcEdit
        Me.memoAccount = New DevExpress.XtraEditors.MemoExEdit
        Me.cmbAccountType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.txtTmpAccountBookID = New System.Windows.Forms.TextBox
        Me.btnEditAccountType = New DevExpress.XtraEditors.SimpleButton
        Me.cmbTypeDefault = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.Panel1.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTypeDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        '
        'btnCancle
        '
        Me.btnCancle.Location = CType(resources.GetObject("btnCancle.Location"), System.Drawing.Point)
        Me.btnCancle.Name = "btnCancle"
        '
        'imageList2
        '
        Me.imageList2.ImageSize = CType(resources.GetObject("imageList2.ImageSize"), System.Drawing.Size)
        Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'imageList1
        '
        Me.imageList1.ImageSize = CType(resources.GetObject("imageList1.ImageSize"), System.Drawing.Size)
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btnOK
        '
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'dtAccountDate
        '
        Me.dtAccountDate.AccessibleDescription = resources.GetString("dtAccountDate.AccessibleDescription")
        Me.dtAccountDate.AccessibleName = resources.GetString("dtAccountDate.AccessibleName")
        Me.dtAccountDate.Anchor = CType(resources.GetObject("dtAccountDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtAccountDate.BackgroundImage = CType(resources.GetObject("dtAccountDate.BackgroundImage"), System.Drawing.Image)
        Me.dtAccountDate.Dock = CType(resources.GetObject("dtAccountDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtAccountDate.EditValue = resources.GetObject("dtAccountDate.EditValue")
        Me.dtAccountDate.ImeMode = CType(resources.GetObject("dtAccountDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtAccountDate.Location = CType(resources.GetObject("dtAccountDate.Location"), System.Drawing.Point)
        Me.dtAccountDate.Name = "dtAccountDate"
        Me.dtAccountDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtAccountDate.Properties.ShowWeekNumbers = True
        Me.dtAccountDate.RightToLeft = CType(resources.GetObject("dtAccountDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtAccountDate.Size = CType(resources.GetObject("dtAccountDate.Size"), System.Drawing.Size)
        Me.dtAccountDate.TabIndex = CType(resources.GetObject("dtAccountDate.TabIndex"), Integer)
        Me.dtAccountDate.Visible = CType(resources.GetObject("dtAccountDate.Visible"), Boolean)
        '
        'clAccountSum
        '
        Me.clAccountSum.AccessibleDescription = resources.GetString("clAccountSum.AccessibleDescription")
        Me.clAccountSum.AccessibleName = resources.GetString("clAccountSum.AccessibleName")
        Me.clAccountSum.Anchor = CType(resources.GetObject("clAccountSum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clAccountSum.BackgroundImage = CType(resources.GetObject("clAccountSum.BackgroundImage"), System.Drawing.Image)
        Me.clAccountSum.Dock = CType(resources.GetObject("clAccountSum.Dock"), System.Windows.Forms.DockStyle)
        Me.clAccountSum.EditValue = resources.GetObject("clAccountSum.EditValue")
        Me.clAccountSum.ImeMode = CType(resources.GetObject("clAccountSum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clAccountSum.Location = CType(resources.GetObject("clAccountSum.Location"), System.Drawing.Point)
        Me.clAccountSum.Name = "clAccountSum"
        Me.clAccountSum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.clAccountSum.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clAccountSum.Properties.Style = New DevExpress.Utils.ViewStyle("ControlStyle", Nothing, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), "", DevExpress.Utils.StyleOptions.StyleEnabled Or DevExpress.Utils.StyleOptions.UseHorzAlignment, True, False, False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Utils.VertAlignment.Center, Nothing, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText)
        Me.clAccountSum.RightToLeft = CType(resources.GetObject("clAccountSum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clAccountSum.Size = CType(resources.GetObject("clAccountSum.Size"), System.Drawing.Size)
        Me.clAccountSum.TabIndex = CType(resources.GetObject("clAccountSum.TabIndex"), Integer)
        Me.clAccountSum.Visible = CType(resources.GetObject("clAccountSum.Visible"), Boolean)
        '
        'memoAccount
        '
        Me.memoAccount.AccessibleDescription = resources.GetString("memoAccount.AccessibleDescription")
        Me.memoAccount.AccessibleName = resources.GetString("memoAccount.AccessibleName")
        Me.memoAccount.Anchor = CType(resources.GetObject("memoAccount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.memoAccount.BackgroundImage = CType(resources.GetObject("memoAccount.BackgroundImage"), System.Drawing.Image)
        Me.memoAccount.Dock = CType(resources.GetObject("memoAccount.Dock"), System.Windows.Forms.DockStyle)
        Me.memoAccount.EditValue = resources.GetObject("memoAccount.EditValue")
        Me.memoAccount.ImeMode = CType(resources.GetObject("memoAccount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.memoAccount.Location = CType(resources.GetObject("memoAccount.Location"), System.Drawing.Point)
        Me.memoAccount.Name = "memoAccount"
        Me.memoAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoAccount.RightToLeft = CType(resources.GetObject("memoAccount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.memoAccount.Size = CType(resources.GetObject("memoAccount.Size"), System.Drawing.Size)
        Me.memoAccount.TabIndex = CType(resources.GetObject("memoAccount.TabIndex"), Integer)
        Me.memoAccount.Visible = CType(resources.GetObject("memoAccount.Visible"), Boolean)
        '
        'cmbAccountType
        '
        Me.cmbAccountType.AccessibleDescription = resources.GetString("cmbAccountType.AccessibleDescription")
        Me.cmbAccountType.AccessibleName = resources.GetString("cmbAccountType.AccessibleName")
        Me.cmbAccountType.Anchor = CType(resources.GetObject("cmbAccountType.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbAccountType.BackgroundImage = CType(resources.GetObject("cmbAccountType.BackgroundImage"), System.Drawing.Image)
        Me.cmbAccountType.Dock = CType(resources.GetObject("cmbAccountType.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbAccountType.EditValue = resources.GetString("cmbAccountType.EditValue")
        Me.cmbAccountType.ImeMode = CType(resources.GetObject("cmbAccountType.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbAccountType.Location = CType(resources.GetObject("cmbAccountType.Location"), System.Drawing.Point)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAccountType.RightToLeft = CType(resources.GetObject("cmbAccountType.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbAccountType.Size = CType(resources.GetObject("cmbAccountType.Size"), System.Drawing.Size)
        Me.cmbAccountType.StyleController = Me.StyleController1
        Me.cmbAccountType.TabIndex = CType(resources.GetObject("cmbAccountType.TabIndex"), Integer)
        Me.cmbAccountType.Visible = CType(resources.GetObject("cmbAccountType.Visible"), Boolean)
        '
        'txtTmpAccountBookID
        '
        Me.txtTmpAccountBookID.AccessibleDescription = resources.GetString("txtTmpAccountBookID.AccessibleDescription")
        Me.txtTmpAccountBookID.AccessibleName = resources.GetString("txtTmpAccountBookID.AccessibleName")
        Me.txtTmpAccountBookID.Anchor = CType(resources.GetObject("txtTmpAccountBookID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtTmpAccountBookID.AutoSize = CType(resources.GetObject("txtTmpAccountBookID.AutoSize"), Boolean)
        Me.txtTmpAccountBookID.BackgroundImage = CType(resources.GetObject("txtTmpAccountBookID.BackgroundImage"), System.Drawing.Image)
        Me.txtTmpAccountBookID.Dock = CType(resources.GetObject("txtTmpAccountBookID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtTmpAccountBookID.Enabled = CType(resources.GetObject("txtTmpAccountBookID.Enabled"), Boolean)
        Me.txtTmpAccountBookID.Font = CType(resources.GetObject("txtTmpAccountBookID.Font"), System.Drawing.Font)
        Me.txtTmpAccountBookID.ImeMode = CType(resources.GetObject("txtTmpAccountBookID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtTmpAccountBookID.Location = CType(resources.GetObject("txtTmpAccountBookID.Location"), System.Drawing.Point)
        Me.txtTmpAccountBookID.MaxLength = CType(resources.GetObject("txtTmpAccountBookID.MaxLength"), Integer)
        Me.txtTmpAccountBookID.Multiline = CType(resources.GetObject("txtTmpAccountBookID.Multiline"), Boolean)
        Me.txtTmpAccountBookID.Name = "txtTmpAccountBookID"
        Me.txtTmpAccountBookID.PasswordChar = CType(resources.GetObject("txtTmpAccountBookID.PasswordChar"), Char)
        Me.txtTmpAccountBookID.RightToLeft = CType(resources.GetObject("txtTmpAccountBookID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtTmpAccountBookID.ScrollBars = CType(resources.GetObject("txtTmpAccountBookID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtTmpAccountBookID.Size = CType(resources.GetObject("txtTmpAccountBookID.Size"), System.Drawing.Size)
        Me.txtTmpAccountBookID.TabIndex = CType(resources.GetObject("txtTmpAccountBookID.TabIndex"), Integer)
        Me.txtTmpAccountBookID.Text = resources.GetString("txtTmpAccountBookID.Text")
        Me.txtTmpAccountBookID.TextAlign = CType(resources.GetObject("txtTmpAccountBookID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtTmpAccountBookID.Visible = CType(resources.GetObject("txtTmpAccountBookID.Visible"), Boolean)
        Me.txtTmpAccountBookID.WordWrap = CType(resources.GetObject("txtTmpAccountBookID.WordWrap"), Boolean)
        '
        'btnEditAccountType
        '
        Me.btnEditAccountType.AccessibleDescription = resources.GetString("btnEditAccountType.AccessibleDescription")
        Me.btnEditAccountType.AccessibleName = resources.GetString("btnEditAccountType.AccessibleName")
        Me.btnEditAccountType.Anchor = CType(resources.GetObject("btnEditAccountType.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnEditAccountType.BackgroundImage = CType(resources.GetObject("btnEditAccountType.BackgroundImage"), System.Drawing.Image)
        Me.btnEditAccountType.Dock = CType(resources.GetObject("btnEditAccountType.Dock"), System.Windows.Forms.DockStyle)
        Me.btnEditAccountType.Enabled = CType(resources.GetObject("btnEditAccountType.Enabled"), Boolean)
        Me.btnEditAccountType.ImeMode = CType(resources.GetObject("btnEditAccountType.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnEditAccountType.Location = CType(resources.GetObject("btnEditAccountType.Location"), System.Drawing.Point)
        Me.btnEditAccountType.Name = "btnEditAccountType"
        Me.btnEditAccountType.RightToLeft = CType(resources.GetObject("btnEditAccountType.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnEditAccountType.Size = CType(resources.GetObject("btnEditAccountType.Size"), System.Drawing.Size)
        Me.btnEditAccountType.TabIndex = CType(resources.GetObject("btnEditAccountType.TabIndex"), Integer)
        Me.btnEditAccountType.Text = resources.GetString("btnEditAccountType.Text")
        Me.btnEditAccountType.Visible = CType(resources.GetObject("btnEditAccountType.Visible"), Boolean)
        '
        'cmbTypeDefault
        '
        Me.cmbTypeDefault.AccessibleDescription = resources.GetString("cmbTypeDefault.AccessibleDescription")
        Me.cmbTypeDefault.AccessibleName = resources.GetString("cmbTypeDefault.AccessibleName")
        Me.cmbTypeDefault.Anchor = CType(resources.GetObject("cmbTypeDefault.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbTypeDefault.BackgroundImage = CType(resources.GetObject("cmbTypeDefault.BackgroundImage"), System.Drawing.Image)
        Me.cmbTypeDefault.Dock = CType(resources.GetObject("cmbTypeDefault.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbTypeDefault.EditValue = resources.GetString("cmbTypeDefault.EditValue")
        Me.cmbTypeDefault.ImeMode = CType(resources.GetObject("cmbTypeDefault.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbTypeDefault.Location = CType(resources.GetObject("cmbTypeDefault.Location"), System.Drawing.Point)
        Me.cmbTypeDefault.Name = "cmbTypeDefault"
        Me.cmbTypeDefault.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTypeDefault.RightToLeft = CType(resources.GetObject("cmbTypeDefault.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbTypeDefault.Size = CType(resources.GetObject("cmbTypeDefault.Size"), System.Drawing.Size)
        Me.cmbTypeDefault.TabIndex = CType(resources.GetObject("cmbTypeDefault.TabIndex"), Integer)
        Me.cmbTypeDefault.Visible = CType(resources.GetObject("cmbTypeDefault.Visible"), Boolean)
        '
        'frmCreateAccountItem
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cmbTypeDefault)
        Me.Controls.Add(Me.btnEditAccountType)
        Me.Controls.Add(Me.txtTmpAccountBookID)
        Me.Controls.Add(Me.cmbAccountType)
        Me.Controls.Add(Me.memoAccount)
        Me.Controls.Add(Me.clAccountSum)
        Me.Controls.Add(Me.dtAccountDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmCreateAccountItem"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancle, 0)
        Me.Controls.SetChildIndex(Me.dtAccountDate, 0)
        Me.Controls.SetChildIndex(Me.clAccountSum, 0)
        Me.Controls.SetChildIndex(Me.memoAccount, 0)
        Me.Controls.SetChildIndex(Me.cmbAccountType, 0)
        Me.Controls.SetChildIndex(Me.txtTmpAccountBookID, 0)
        Me.Controls.SetChildIndex(Me.btnEditAccountType, 0)
        Me.Controls.SetChildIndex(Me.cmbTypeDefault, 0)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAccountDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clAccountSum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTypeDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
