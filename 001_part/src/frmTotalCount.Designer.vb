Partial Public Class frmTotalCount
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents memoTotalCount As DevExpress.XtraEditors.MemoEdit
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTotalCount))
        Me.memoTotalCount = New DevExpress.XtraEditors.MemoEdit
        Me.Panel1.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoTotalCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancle.Size = CType(resources.GetObject("btnCancle.Size"), System.Drawing.Size)
        Me.btnCancle.Text = resources.GetString("btnCancle.Text")
        Me.btnCancle.Visible = CType(resources.GetObject("btnCancle.Visible"), Boolean)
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
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btnOK
        '
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = resources.GetString("btnOK.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        '
        'memoTotalCount
        '
        Me.memoTotalCount.AccessibleDescription = resources.GetString("memoTotalCount.AccessibleDescription")
        Me.memoTotalCount.AccessibleName = resources.GetString("memoTotalCount.AccessibleName")
        Me.memoTotalCount.Anchor = CType(resources.GetObject("memoTotalCount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.memoTotalCount.BackgroundImage = CType(resources.GetObject("memoTotalCount.BackgroundImage"), System.Drawing.Image)
        Me.memoTotalCount.Dock = CType(resources.GetObject("memoTotalCount.Dock"), System.Windows.Forms.DockStyle)
        Me.memoTotalCount.EditValue = resources.GetString("memoTotalCount.EditValue")
        Me.memoTotalCount.ImeMode = CType(resources.GetObject("memoTotalCount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.memoTotalCount.Location = CType(resources.GetObject("memoTotalCount.Location"), System.Drawing.Point)
        Me.memoTotalCount.Name = "memoTotalCount"
        Me.memoTotalCount.RightToLeft = CType(resources.GetObject("memoTotalCount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.memoTotalCount.Size = CType(resources.GetObject("memoTotalCount.Size"), System.Drawing.Size)
        Me.memoTotalCount.TabIndex = CType(resources.GetObject("memoTotalCount.TabIndex"), Integer)
        Me.memoTotalCount.Visible = CType(resources.GetObject("memoTotalCount.Visible"), Boolean)
        '
        'frmTotalCount
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.memoTotalCount)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmTotalCount"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Controls.SetChildIndex(Me.btnCancle, 0)
        Me.Controls.SetChildIndex(Me.memoTotalCount, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoTotalCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
