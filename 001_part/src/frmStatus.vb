' Puts a message on the status label and calls Application.DoEvents so the text repaints while the
' caller keeps working.
Partial Public Class frmStatus

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Public Overloads Sub Show(ByVal Message As String)
        lblStatus.Text = Message
        Me.Show()
        Application.DoEvents()
    End Sub
    Public Sub ShowMessage(ByVal Message As String)
        lblStatus.Text = Message
        Application.DoEvents()
    End Sub
End Class
