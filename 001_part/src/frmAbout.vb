' About window. OK closes it, and the link opens the home page in the default browser. More opens
' a fuller about form and closes this one, and every close fades the window out first.
Option Strict Off
Option Explicit On
Public Class frmAbout

    Public Sub New()
		MyBase.New()

		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LinkLabel1.Links.Item(LinkLabel1.Links.IndexOf(e.Link)).Visited = True
        System.Diagnostics.Process.Start("http://www.homepage.example")
    End Sub

    Private Sub frmAbout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim dblOpacity As Double
        ' Opacity drops from 1 toward 0.2 in steps of 0.2, with a 50 ms pause each time, and
        ' DoEvents keeps the form painting during the fade.
        For dblOpacity = 1 To 0.2 Step -0.2
            System.Threading.Thread.Sleep(50)
            Application.DoEvents()
            Me.Opacity = dblOpacity
            Me.Refresh()
        Next dblOpacity
    End Sub

    Private Sub btnMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMore.Click
        Dim objAboutForm As New DordaTra.About.AboutForm(Me)
        objAboutForm.InitAboutInfo()
        ' Close runs the fade in the Closing handler before the new form is shown.
        Me.Close()
        objAboutForm.Show()
    End Sub

End Class
