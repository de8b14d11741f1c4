''' <summary>
''' A Windows form whose constructor only builds its designer-defined controls.
''' </summary>
Public Class frmStantard
  Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

  Public Sub New()
    MyBase.New()

    '该调用是 Windows 窗体设计器所必需的。
    InitializeComponent()

  End Sub

#End Region

End Class
