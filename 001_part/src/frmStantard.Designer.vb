<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStantard
  Inherits System.Windows.Forms.Form

  'Form 重写 Dispose，以清理组件列表。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Protected Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Protected Friend WithEvents Label1 As System.Windows.Forms.Label
  Protected Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
  Protected Friend WithEvents btnCancle As DevExpress.XtraEditors.SimpleButton
  Protected Friend WithEvents imageList2 As System.Windows.Forms.ImageList
  Protected Friend WithEvents imageList1 As System.Windows.Forms.ImageList
  Protected Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  Protected Friend WithEvents StyleController1 As DevExpress.XtraEditors.StyleController
  Protected Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
  Me.components = New System.ComponentModel.Container()
  Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStantard))
  Me.Panel1 = New System.Windows.Forms.Panel
  Me.Label1 = New System.Windows.Forms.Label
  Me.PictureBox1 = New System.Windows.Forms.PictureBox
  Me.btnOK = New DevExpress.XtraEditors.SimpleButton
  Me.btnCancle = New DevExpress.XtraEditors.SimpleButton
  Me.imageList2 = New System.Windows.Forms.ImageList(Me.components)
  Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
  Me.StyleController1 = New DevExpress.XtraEditors.StyleController
  Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel
  Me.Panel1.SuspendLayout()
  CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
  Me.SuspendLayout()
  '
  'Panel1
  '
  Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
  Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
  Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
  Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
  Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
  Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
  Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveBorder
  Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
  Me.Panel1.Controls.Add(Me.Label1)
  Me.Panel1.Controls.Add(Me.PictureBox1)
  Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
  Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
  Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
  Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
  Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
  Me.Panel1.Name = "Panel1"
  Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
  Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
  Me.Panel1.Text = resources.GetString("Panel1.Text")
  Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
  '
  'Label1
  '
  Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
  Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
  Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
  Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
  Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
  Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
  Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
  Me.Label1.ForeColor = System.Drawing.Color.Orange
  Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
  Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
  Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
  Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
  Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
  Me.Label1.Name = "Label1"
  Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
  Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
  Me.Label1.Text = resources.GetString("Label1.Text")
  Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
  Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
  '
  'PictureBox1
  '
  Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
  Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
  Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
  Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDark
  Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
  Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
  Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
  Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
  Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
  Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
  Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
  Me.PictureBox1.Name = "PictureBox1"
  Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
  Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
  Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
  Me.PictureBox1.TabStop = False
  Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
  Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
  '
  'btnOK
  '
  Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
  Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
  Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
  Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
  Me.btnOK.Dock = CType(resources.GetObject("btnOK.Dock"), System.Windows.Forms.DockStyle)
  Me.btnOK.Enabled = CType(resources.GetObject("btnOK.Enabled"), Boolean)
  Me.btnOK.ImeMode = CType(resources.GetObject("btnOK.ImeMode"), System.Windows.Forms.ImeMode)
  Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
  Me.btnOK.Name = "btnOK"
  Me.btnOK.RightToLeft = CType(resources.GetObject("btnOK.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.btnOK.Size = CType(resources.GetObject("btnOK.Size"), System.Drawing.Size)
  Me.btnOK.TabIndex = CType(resources.GetObject("btnOK.TabIndex"), Integer)
  Me.btnOK.Text = resources.GetString("btnOK.Text")
  Me.btnOK.Visible = CType(resources.GetObject("btnOK.Visible"), Boolean)
  '
  'btnCancle
  '
  Me.btnCancle.AccessibleDescription = resources.GetString("btnCancle.AccessibleDescription")
  Me.btnCancle.AccessibleName = resources.GetString("btnCancle.AccessibleName")
  Me.btnCancle.Anchor = CType(resources.GetObject("btnCancle.Anchor"), System.Windows.Forms.AnchorStyles)
  Me.btnCancle.BackgroundImage = CType(resources.GetObject("btnCancle.BackgroundImage"), System.Drawing.Image)
  Me.btnCancle.Dock = CType(resources.GetObject("btnCancle.Dock"), System.Windows.Forms.DockStyle)
  Me.btnCancle.Enabled = CType(resources.GetObject("btnCancle.Enabled"), Boolean)
  Me.btnCancle.ImeMode = CType(resources.GetObject("btnCancle.ImeMode"), System.Windows.Forms.ImeMode)
  Me.btnCancle.Location = CType(resources.GetObject("btnCancle.Location"), System.Drawing.Point)
  Me.btnCancle.Name = "btnCancle"
  Me.btnCancle.RightToLeft = CType(resources.GetObject("btnCancle.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.btnCancle.Size = CType(resources.GetObject("btnCancle.Size"), System.Drawing.Size)
  Me.btnCancle.TabIndex = CType(resources.GetObject("btnCancle.TabIndex"), Integer)
  Me.btnCancle.Text = resources.GetString("btnCancle.Text")
  Me.btnCancle.Visible = CType(resources.GetObject("btnCancle.Visible"), Boolean)
  '
  'imageList2
  '
  Me.imageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
  Me.imageList2.ImageSize = CType(resources.GetObject("imageList2.ImageSize"), System.Drawing.Size)
  Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
  Me.imageList2.TransparentColor = System.Drawing.Color.Magenta
  '
  'imageList1
  '
  Me.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
  Me.imageList1.ImageSize = CType(resources.GetObject("imageList1.ImageSize"), System.Drawing.Size)
  Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
  Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
  '
  'frmStantard
  '
  Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
  Me.AccessibleName = resources.GetString("$this.AccessibleName")
  Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
  Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
  Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
  Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
  Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
  Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
  Me.Controls.Add(Me.btnCancle)
  Me.Controls.Add(Me.btnOK)
  Me.Controls.Add(Me.Panel1)
  Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
  Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
  Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
  Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
  Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
  Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
  Me.MaximizeBox = False
  Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
  Me.MinimizeBox = False
  Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
  Me.Name = "frmStantard"
  Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
  Me.ShowInTaskbar = False
  Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
  Me.Text = resources.GetString("$this.Text")
  Me.Panel1.ResumeLayout(False)
  CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
  Me.ResumeLayout(False)

End Sub

End Class
