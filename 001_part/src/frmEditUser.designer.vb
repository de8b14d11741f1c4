Partial Class frmEditUser
    Inherits 个人理财.frmStantard

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEditUser))
        Me.txtPassword1 = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkPwd = New System.Windows.Forms.CheckBox
        Me.cmbStyle = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.txtUser = New DevExpress.XtraEditors.TextEdit
        Me.txtPassword2 = New DevExpress.XtraEditors.TextEdit
        Me.txtPassword3 = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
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
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        '
        'txtPassword1
        '
        Me.txtPassword1.AccessibleDescription = resources.GetString("txtPassword1.AccessibleDescription")
        Me.txtPassword1.AccessibleName = resources.GetString("txtPassword1.AccessibleName")
        Me.txtPassword1.Anchor = CType(resources.GetObject("txtPassword1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword1.BackgroundImage = CType(resources.GetObject("txtPassword1.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword1.Dock = CType(resources.GetObject("txtPassword1.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword1.EditValue = resources.GetString("txtPassword1.EditValue")
        Me.txtPassword1.ImeMode = CType(resources.GetObject("txtPassword1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword1.Location = CType(resources.GetObject("txtPassword1.Location"), System.Drawing.Point)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword1.RightToLeft = CType(resources.GetObject("txtPassword1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword1.Size = CType(resources.GetObject("txtPassword1.Size"), System.Drawing.Size)
        Me.txtPassword1.TabIndex = CType(resources.GetObject("txtPassword1.TabIndex"), Integer)
        Me.txtPassword1.Visible = CType(resources.GetObject("txtPassword1.Visible"), Boolean)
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
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.chkPwd)
        Me.GroupBox1.Controls.Add(Me.cmbStyle)
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPassword2)
        Me.GroupBox1.Controls.Add(Me.txtPassword3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'chkPwd
        '
        Me.chkPwd.AccessibleDescription = resources.GetString("chkPwd.AccessibleDescription")
        Me.chkPwd.AccessibleName = resources.GetString("chkPwd.AccessibleName")
        Me.chkPwd.Anchor = CType(resources.GetObject("chkPwd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkPwd.Appearance = CType(resources.GetObject("chkPwd.Appearance"), System.Windows.Forms.Appearance)
        Me.chkPwd.BackColor = System.Drawing.Color.Transparent
        Me.chkPwd.BackgroundImage = CType(resources.GetObject("chkPwd.BackgroundImage"), System.Drawing.Image)
        Me.chkPwd.CheckAlign = CType(resources.GetObject("chkPwd.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkPwd.Dock = CType(resources.GetObject("chkPwd.Dock"), System.Windows.Forms.DockStyle)
        Me.chkPwd.Enabled = CType(resources.GetObject("chkPwd.Enabled"), Boolean)
        Me.chkPwd.FlatStyle = CType(resources.GetObject("chkPwd.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkPwd.Font = CType(resources.GetObject("chkPwd.Font"), System.Drawing.Font)
        Me.chkPwd.Image = CType(resources.GetObject("chkPwd.Image"), System.Drawing.Image)
        Me.chkPwd.ImageAlign = CType(resources.GetObject("chkPwd.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkPwd.ImageIndex = CType(resources.GetObject("chkPwd.ImageIndex"), Integer)
        Me.chkPwd.ImeMode = CType(resources.GetObject("chkPwd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkPwd.Location = CType(resources.GetObject("chkPwd.Location"), System.Drawing.Point)
        Me.chkPwd.Name = "chkPwd"
        Me.chkPwd.RightToLeft = CType(resources.GetObject("chkPwd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkPwd.Size = CType(resources.GetObject("chkPwd.Size"), System.Drawing.Size)
        Me.chkPwd.TabIndex = CType(resources.GetObject("chkPwd.TabIndex"), Integer)
        Me.chkPwd.Text = resources.GetString("chkPwd.Text")
        Me.chkPwd.TextAlign = CType(resources.GetObject("chkPwd.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkPwd.Visible = CType(resources.GetObject("chkPwd.Visible"), Boolean)
        '
        'cmbStyle
        '
        Me.cmbStyle.AccessibleDescription = resources.GetString("cmbStyle.AccessibleDescription")
        Me.cmbStyle.AccessibleName = resources.GetString("cmbStyle.AccessibleName")
        Me.cmbStyle.Anchor = CType(resources.GetObject("cmbStyle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbStyle.BackgroundImage = CType(resources.GetObject("cmbStyle.BackgroundImage"), System.Drawing.Image)
        Me.cmbStyle.Dock = CType(resources.GetObject("cmbStyle.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbStyle.EditValue = resources.GetString("cmbStyle.EditValue")
        Me.cmbStyle.ImeMode = CType(resources.GetObject("cmbStyle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbStyle.Location = CType(resources.GetObject("cmbStyle.Location"), System.Drawing.Point)
        Me.cmbStyle.Name = "cmbStyle"
        Me.cmbStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStyle.Properties.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("WindowsXP", "WindowsXP", 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office2000", "Office2000", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("OfficeXP", "OfficeXP", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office2003", "Office2003", 3)})
        Me.cmbStyle.Properties.SmallImages = Me.imageList2
        Me.cmbStyle.RightToLeft = CType(resources.GetObject("cmbStyle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbStyle.Size = CType(resources.GetObject("cmbStyle.Size"), System.Drawing.Size)
        Me.cmbStyle.TabIndex = CType(resources.GetObject("cmbStyle.TabIndex"), Integer)
        Me.cmbStyle.Visible = CType(resources.GetObject("cmbStyle.Visible"), Boolean)
        '
        'txtUser
        '
        Me.txtUser.AccessibleDescription = resources.GetString("txtUser.AccessibleDescription")
        Me.txtUser.AccessibleName = resources.GetString("txtUser.AccessibleName")
        Me.txtUser.Anchor = CType(resources.GetObject("txtUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtUser.BackgroundImage = CType(resources.GetObject("txtUser.BackgroundImage"), System.Drawing.Image)
        Me.txtUser.Dock = CType(resources.GetObject("txtUser.Dock"), System.Windows.Forms.DockStyle)
        Me.txtUser.EditValue = resources.GetString("txtUser.EditValue")
        Me.txtUser.ImeMode = CType(resources.GetObject("txtUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtUser.Location = CType(resources.GetObject("txtUser.Location"), System.Drawing.Point)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.RightToLeft = CType(resources.GetObject("txtUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtUser.Size = CType(resources.GetObject("txtUser.Size"), System.Drawing.Size)
        Me.txtUser.TabIndex = CType(resources.GetObject("txtUser.TabIndex"), Integer)
        Me.txtUser.Visible = CType(resources.GetObject("txtUser.Visible"), Boolean)
        '
        'txtPassword2
        '
        Me.txtPassword2.AccessibleDescription = resources.GetString("txtPassword2.AccessibleDescription")
        Me.txtPassword2.AccessibleName = resources.GetString("txtPassword2.AccessibleName")
        Me.txtPassword2.Anchor = CType(resources.GetObject("txtPassword2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword2.BackgroundImage = CType(resources.GetObject("txtPassword2.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword2.Dock = CType(resources.GetObject("txtPassword2.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword2.EditValue = resources.GetString("txtPassword2.EditValue")
        Me.txtPassword2.ImeMode = CType(resources.GetObject("txtPassword2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword2.Location = CType(resources.GetObject("txtPassword2.Location"), System.Drawing.Point)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword2.RightToLeft = CType(resources.GetObject("txtPassword2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword2.Size = CType(resources.GetObject("txtPassword2.Size"), System.Drawing.Size)
        Me.txtPassword2.TabIndex = CType(resources.GetObject("txtPassword2.TabIndex"), Integer)
        Me.txtPassword2.Visible = CType(resources.GetObject("txtPassword2.Visible"), Boolean)
        '
        'txtPassword3
        '
        Me.txtPassword3.AccessibleDescription = resources.GetString("txtPassword3.AccessibleDescription")
        Me.txtPassword3.AccessibleName = resources.GetString("txtPassword3.AccessibleName")
        Me.txtPassword3.Anchor = CType(resources.GetObject("txtPassword3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword3.BackgroundImage = CType(resources.GetObject("txtPassword3.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword3.Dock = CType(resources.GetObject("txtPassword3.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword3.EditValue = resources.GetString("txtPassword3.EditValue")
        Me.txtPassword3.ImeMode = CType(resources.GetObject("txtPassword3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword3.Location = CType(resources.GetObject("txtPassword3.Location"), System.Drawing.Point)
        Me.txtPassword3.Name = "txtPassword3"
        Me.txtPassword3.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword3.RightToLeft = CType(resources.GetObject("txtPassword3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword3.Size = CType(resources.GetObject("txtPassword3.Size"), System.Drawing.Size)
        Me.txtPassword3.TabIndex = CType(resources.GetObject("txtPassword3.TabIndex"), Integer)
        Me.txtPassword3.Visible = CType(resources.GetObject("txtPassword3.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'frmEditUser
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPassword1)
        Me.Controls.Add(Me.Label3)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmEditUser"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtPassword1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancle, 0)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cmbStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbStyle As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents chkPwd As System.Windows.Forms.CheckBox
End Class
