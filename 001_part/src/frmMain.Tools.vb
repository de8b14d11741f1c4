' Event handlers for the main form's tools menu and toolbar. They delete an account book, launch
' external helper programs, switch the toolbar paint style, show the clock, and run database
' maintenance: compact, back up, export and check for updates. The maintenance handlers share one
' pattern: show a frmStatus message, call a DataFile or CheckUpdate helper, report the result,
' then close the status form. After dialogs or deletions that can change account data,
' initAccountBook (and sometimes initAccountType) reloads the lists.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub menuDelAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuDelAccount.Click
        ' A negative index means no account book is selected in the list, so the handler warns and
        ' stops before asking for confirmation.
        If imglistAccountBook.SelectedIndex < 0 Then
            MessageBox.Show("请选择要删除的记帐本！")
            Exit Sub
        End If

        Dim clickedAction As MsgBoxResult
        clickedAction = MsgBox("您是否确定要删除记帐本<" + imglistAccountBook.Text + ">？请注意原先属于该记帐本的所有帐务记录会随之被清除！", _
            MsgBoxStyle.YesNo, "确认删除")

        ' Only an explicit Yes runs the delete; No leaves everything unchanged.
        If clickedAction = MsgBoxResult.Yes Then
            Dim sql As String
            sql = "Delete From AccountBook Where AccountBookID = " & listBalance.SelectedValue
            DoSQLExecute(sql)
            MessageBox.Show("该记帐本已被删除，它下面的所有帐务记录也已被删除！")
            ' The flag is set before initAccountBook runs, so the reload sees it already raised.
            boolDealAccountBook = True
            Call initAccountBook() '初始化帐本
        End If
    End Sub

    Private Sub ibtnCalculator_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnCalculator.ItemClick
        Try
            ' "calc" has no path, so Windows resolves it through its normal search. If it cannot
            ' be found, Start throws and the catch shows the not-found message.
            Dim myProcess As New System.Diagnostics.Process
            myProcess.EnableRaisingEvents = False
            myProcess.StartInfo.FileName = "calc"
            myProcess.Start()
        Catch ex As Exception
            MessageBox.Show("计算器程序没有找到！")
        End Try
    End Sub

    Private Sub ibtnTax_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnTax.ItemClick
        Try
            ' The relative name resolves against the current working directory and the system
            ' path. A missing program raises an exception that the catch reports.
            Process.Start("IncomeTax.exe")
        Catch ex As Exception
            MessageBox.Show("个人所得税计算程序没有找到！")
        End Try
    End Sub

    Private Sub ibtnHouse_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnHouse.ItemClick
        Try
            Process.Start("House.exe")
        Catch ex As Exception
            MessageBox.Show("购房按揭计算程序没有找到！")
        End Try
    End Sub

    Private Sub menuTurboSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuTurboSearch.Click
        Dim frmTS As New frmTurboSearch
        ' ShowDialog blocks until the search form closes, so both lists are reloaded only after
        ' the user is done with it.
        frmTS.ShowDialog()
        Call initAccountBook() '初始化帐本
        Call initAccountType()
    End Sub

    Private Sub ibtnTurboSearch_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnTurboSearch.ItemClick
        Dim frmTS As New frmTurboSearch
        ' Same flow as the menu version: a modal search, then a reload of account books and types.
        frmTS.ShowDialog()
        Call initAccountBook() '初始化帐本
        Call initAccountType()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Month and day have no leading zeros and hours use the 24-hour clock, so the caption
        ' refreshes at whatever interval Timer1 is set to.
        iDateTime.Caption = "当前时间：" & Format(Now, "yy-M-d HH:mm:ss")
    End Sub

    Private Sub ips_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ipsWXP.ItemClick, ipsOXP.ItemClick, ipsO2K.ItemClick, ipsO3.ItemClick
        ' All four style items share this handler, and each item's Description holds the paint
        ' style name applied to the bar manager.
        barManager1.GetController().PaintStyleName = e.Item.Description
        InitPaintStyle(e.Item)
    End Sub

    Private Sub InitPaintStyle(ByVal item As BarItem)
        ' A null item leaves iPaintStyle untouched.
        If item Is Nothing Then Return
        ' Copies the chosen item's icon and description onto iPaintStyle, so it shows the active
        ' style.
        iPaintStyle.ImageIndex = item.ImageIndex
        iPaintStyle.Hint = item.Description
    End Sub

    Private Sub ClearDetail()
        dtAccountDate.DateTime = Now
        clAccountSum.Text = ""
        memoAccount.Text = ""
        ' An index of -1 clears the type selection rather than choosing the first entry.
        cmbAccountType.SelectedIndex = -1
        txtTmpAccountID.Text = ""
    End Sub

    Private Sub ibtnAbout_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnAbout.ItemClick
        Dim about As New 个人理财.DordaTra.About.AboutForm(Me)
        about.InitAboutInfo()
        about.ShowDialog()
    End Sub

    Private Sub ibtnReport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnReport.ItemClick
        Dim frmReport As New frmDetailReport
        frmReport.ShowDialog()
    End Sub

    Private Sub ibtnHelp_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnHelp.ItemClick
        Try
            Process.Start("Help.exe")
        Catch ex As Exception
            MessageBox.Show("帮助文件没有找到！")
        End Try
    End Sub

    Private Sub ibtnCompact_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnCompact.ItemClick
        Dim frmT As New frmStatus
        frmT.Show("数据库压缩中……")

        ' The database is closed before compaction so this program's connection does not hold the
        ' file open. It is reopened below whether compaction succeeded or failed.
        CloseDB() '关闭数据库

        Dim df As New DataFile
        If df.CompactDatabase("Money.ZensaZo") Then
            MessageBox.Show("数据库压缩成功！")
        Else
            MessageBox.Show("数据库压缩失败！")
        End If

        OpenDB() '打开数据库
        df = Nothing
        frmT.Close()
    End Sub

    Private Sub ibtnBackup_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnBackup.ItemClick
        Dim frmT As New frmStatus
        frmT.Show("数据备份中……")

        Dim df As New DataFile
        If df.BackupDatabase("Money.ZensaZo") Then
            ' MsgBox returns a MsgBoxResult. Here it is stored as an Integer and compared against
            ' MsgBoxResult.Ok.
            Dim intHint As Integer = MsgBox("数据备份成功！您是否要查看？", MsgBoxStyle.OKCancel + MsgBoxStyle.Question, "导出成功")
            If intHint = MsgBoxResult.Ok Then
                ' Opens Explorer on the Backup folder under the application's startup directory.
                Process.Start("explorer.exe", IO.Path.Combine(Application.StartupPath, "Backup"))
            End If
        Else
            MessageBox.Show("数据备份失败！")
        End If
        df = Nothing
        frmT.Close()
    End Sub

    Private Sub ibtnExport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnExport.ItemClick
        Dim frmT As New frmStatus
        frmT.Show("数据导出中……")

        Dim df As New DataFile
        If df.ExportDatabase() Then
            Dim intHint As Integer = MsgBox("数据导出成功！您是否要查看？", MsgBoxStyle.OKCancel + MsgBoxStyle.Question, "导出成功")
            If intHint = MsgBoxResult.Ok Then
                ' Explorer opens the XML folder under the startup directory, where the export is
                ' checked for.
                Process.Start("explorer.exe", IO.Path.Combine(Application.StartupPath, "XML"))
            End If
        Else
            MessageBox.Show("数据导出失败！")
        End If
        df = Nothing
        frmT.Close()
    End Sub

    Private Sub ibtnUpdate_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnUpdate.ItemClick
        Dim frmT As New frmStatus
        frmT.Show("检查更新……")

        Dim CheckUpdate As New CheckUpdate
        ' Release details are fetched only after CanConnect succeeds. Otherwise the user sees the
        ' cannot-connect message.
        If CheckUpdate.CanConnect() Then
            Dim ReleaseUpdate As String = CheckUpdate.GetReleaseUpdate()
            Dim ReleaseTime As String = CheckUpdate.GetReleaseTime()
            Dim ReleaseVersion As String = CheckUpdate.GetReleaseVersion()
            Dim ReleaseUrl As String = CheckUpdate.GetReleaseUrl()
            ' Any difference between strings counts as an update, so a remote version older than
            ' strVersion also triggers the prompt.
            If strVersion <> ReleaseVersion Then
                Select Case MsgBox(ReleaseUpdate, MsgBoxStyle.Information + MsgBoxStyle.OKCancel, "检测到最新版本" & ReleaseVersion & " (" & ReleaseTime & ")")
                    Case MsgBoxResult.Ok
                        Dim releaseUri As System.Uri = Nothing
                        ' The URL must parse as absolute and use http or https before it is handed
                        ' to Explorer. Otherwise, or if the user cancels, nothing opens.
                        If System.Uri.TryCreate(ReleaseUrl, System.UriKind.Absolute, releaseUri) AndAlso _
                            (releaseUri.Scheme = System.Uri.UriSchemeHttp OrElse releaseUri.Scheme = System.Uri.UriSchemeHttps) Then
                            Process.Start("explorer.exe", releaseUri.AbsoluteUri)
                        End If
                End Select
            Else
                MessageBox.Show("您使用的软件是最新版本！")
            End If
        Else
            MessageBox.Show("不能连接到远程服务器，请稍后再试！")
        End If
        CheckUpdate = Nothing
        frmT.Close()
    End Sub

End Class
