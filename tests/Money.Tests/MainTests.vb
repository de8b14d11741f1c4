Imports System.IO
Imports System.Linq
Imports 个人理财

''' <summary>Start, login and the main window.</summary>
Public Class MainTests
    ''' <summary>
    ''' Drops every "用户登录" entry, so only the messages raised besides the login dialogs are
    ''' compared.
    ''' </summary>
    Private Shared Function Said() As String()
        Return Ui.Messages.Where(Function(m) m <> "用户登录").ToArray()
    End Function

    ''' <summary>
    ''' The login answers try the wrong cases first: empty user name, empty password and wrong
    ''' password, each acknowledged with OK. Only the last, correct login opens the window.
    ''' </summary>
    <Fact>
    Public Sub LoginRefusesEmptyAndWrongInputThenOpensTheMainWindowCountingLogins()
        Dim title, status, author, clock As String
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenMain()
                   title = frm.Text
                   author = frm.iCopyright.Caption
                   status = frm.iLoginStatus.Caption
                   Dim t0 As Date = Now
                   ' Pumps window messages for 1.5 seconds so the clock caption has been filled in
                   ' before it is read; a sleep would process no messages.
                   While (Now - t0).TotalSeconds < 1.5
                       Application.DoEvents()
                   End While
                   clock = frm.iDateTime.Caption
                   frm.Dispose()
               End Sub, Login("", "admin"), "OK", Login("admin", ""), "OK", Login("admin", "wrong"), "OK", Login())
        Assert.Equal({"您必须输入用户名！", "您必须输入密码！", "用户名、密码不正确，请重试！"}, Said())
        Assert.Equal("示例个人理财 1.6", title)
        Assert.StartsWith("示例工作室制造", author)
        ' This is read after the login, so it already includes this login's increment.
        Dim times As Integer = CInt(Scalar("Select UserLoginTimes From Admin"))
        Assert.Equal("欢迎admin的第" & times & "次登录", status)
        Assert.StartsWith("当前时间：", clock)
        ' Not remembered: the file keeps no password hash.
        Assert.Contains("<PassWord />", File.ReadAllText(Path.Combine(Folder, "UserInfo.xml")))

        ' The next login counts one more.
        Ui.Run(Sub()
                   ' Closing the database and showing a new main window goes through the login
                   ' again, which the single Login() handler answers.
                   CloseDB()
                   Dim frm As New frmMain
                   frm.Show()
                   status = frm.iLoginStatus.Caption
                   frm.Dispose()
               End Sub, Login())
        ' One more than the count read above.
        Assert.Equal("欢迎admin的第" & (times + 1) & "次登录", status)
    End Sub

    <Fact>
    Public Sub RememberedPasswordIsStoredAsItsHashAndLogsInAtTheNextStart()
        Dim name, shown As String
        Ui.Run(Sub() OpenMain().Dispose(), Login(remember:=True))
        Dim xml As String = File.ReadAllText(Path.Combine(Folder, "UserInfo.xml"))
        ' Logging in with remember set stores AutoLogin True and a 32-digit hexadecimal hash in
        ' place of the password itself.
        Assert.Contains("<AutoLogin>True</AutoLogin>", xml)
        Assert.Contains("<PassWord>21232F297A57A5A743894A0E4A801FC3</PassWord>", xml)
        Ui.Run(Sub()
                   CloseDB()
                   Dim frm As New frmMain
                   frm.Show()
                   frm.Dispose()
               End Sub, New Action(Of Form)(Sub(f)
                                                ' The second start's login dialog comes already
                                                ' filled in; the handler records it and presses OK
                                                ' without typing anything.
                                                Dim l As frmLogin = CType(f, frmLogin)
                                                name = l.txtUserName.Text
                                                shown = l.txtPassword.Text
                                                l.btnOK.PerformClick()
                                            End Sub))
        Assert.Equal("admin", name)
        ' The password box shows a fixed mask of ten asterisks, not the hash and not its 32
        ' characters.
        Assert.Equal("**********", shown)
        ' No error or other message was raised, so the stored hash alone was enough to log in.
        Assert.Empty(Said())
    End Sub

    ' Books list open ones first, an income type above an expense type in the type list; the default book is selected and its entries listed, expenses
    ' negative; a closed book's entries show with the edit row locked.
    <Fact>
    Public Sub MainWindowListsBooksAndEntriesAndLocksAClosedBook()
        Dim books As New List(Of String), entries As New List(Of String)
        Dim selected, types As String, lockedEdit, lockedButton, openEdit As Boolean
        Dim closedRows As Integer
        Ui.Run(Sub()
                   ' Seeds a closed book (IsBalance -1), one expense (InOut 0) and one income
                   ' (InOut -1) in book 1, and one entry in the closed book 2.
                   Dim frm As frmMain = OpenMain(
                       "Insert Into AccountBook (AccountBookName, AccountBalance, AccountBookMemo, IsBalance) Values ('旧帐本', 0, '', -1)",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-01', 12.5, '午饭' From Type Where InOut = 0 Limit 1",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-02', 100, '奖金' From Type Where InOut = -1 Limit 1",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 2, TypeID, '2005-01-02', 7, '' From Type Limit 1")
                   For i As Integer = 0 To frm.imglistAccountBook.Items.Count - 1
                       books.Add(frm.imglistAccountBook.Items(i).ToString())
                   Next
                   selected = frm.imglistAccountBook.Text
                   ' Items 0 and 8 are the first and last of the nine seeded types: an income type
                   ' leads the list and an expense type ends it.
                   types = frm.cmbAccountType.Properties.Items(0).ToString() & "," & frm.cmbAccountType.Properties.Items(8).ToString()
                   For Each item As ListViewItem In frm.lvAccount.Items
                       entries.Add(item.SubItems(1).Text & " " & item.SubItems(2).Text & " " & item.SubItems(3).Text)
                   Next
                   openEdit = frm.clAccountSum.Enabled
                   ' Selecting the closed book lists its one entry but disables the edit row and
                   ' the new-entry button.
                   frm.imglistAccountBook.SelectedIndex = books.IndexOf("旧帐本")
                   closedRows = frm.lvAccount.Items.Count
                   lockedEdit = frm.clAccountSum.Enabled
                   lockedButton = frm.btnCreateAccount.Enabled
                   frm.Dispose()
               End Sub, Login())
        Assert.Equal({"日常记帐本", "旧帐本"}, books)
        Assert.Equal("日常记帐本", selected)
        Assert.Equal("其他收入,餐饮", types)
        ' Newest first, with the income positive and the expense negated.
        Assert.Equal({"2005-03-02 100 奖金", "2005-03-01 -12.5 午饭"}, entries)
        Assert.True(openEdit)
        Assert.Equal(1, closedRows)
        Assert.False(lockedEdit)
        Assert.False(lockedButton)
    End Sub

    ' A click on an entry fills the edit row; a header click sorts by that column, again reverses.
    <Fact>
    Public Sub EntryFillsTheEditRowAndHeaderClicksSortBothWays()
        Dim sum, memo, type As String, asc, desc As New List(Of String)
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenMain(
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-01', 30, 'b' From Type Where InOut = 0 Limit 1",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-02', 20, 'a' From Type Where InOut = 0 Limit 1",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-03', 10, 'c' From Type Where InOut = 0 Limit 1")
                   ' Newest first gives 03-03 c, 03-02 a and 03-01 b, so item 2 is the row of 30
                   ' with memo b.
                   frm.lvAccount.Items(2).Selected = True
                   sum = frm.clAccountSum.Text
                   memo = frm.memoAccount.Text
                   type = frm.cmbAccountType.Text
                   ' The column-click handler is private, so it is called by reflection with
                   ' column 3, the memo.
                   Dim click As Reflection.MethodInfo = GetType(frmMain).GetMethod("lvAccount_ColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   click.Invoke(frm, {frm.lvAccount, New ColumnClickEventArgs(3)})
                   For Each item As ListViewItem In frm.lvAccount.Items
                       asc.Add(item.SubItems(3).Text)
                   Next
                   ' A second click on the same column reverses the order.
                   click.Invoke(frm, {frm.lvAccount, New ColumnClickEventArgs(3)})
                   For Each item As ListViewItem In frm.lvAccount.Items
                       desc.Add(item.SubItems(3).Text)
                   Next
                   frm.Dispose()
               End Sub, Login())
        Assert.Equal("30", sum)
        Assert.Equal("b", memo)
        Assert.Equal(Scalar("Select TypeName From Type Where InOut = 0 Order By TypeID Limit 1"), type)
        Assert.Equal({"a", "b", "c"}, asc)
        Assert.Equal({"c", "b", "a"}, desc)
    End Sub

    <Fact>
    Public Sub ClosingAsksAndCancelKeepsTheWindow()
        Dim afterCancel, afterOk As Boolean
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenMain()
                   ' This close is answered Cancel, so the window must still be visible.
                   frm.Close()
                   afterCancel = frm.Visible
                   frm.Close()
                   ' After OK the window may be disposed or only hidden; either counts as closed.
                   afterOk = frm.IsDisposed OrElse Not frm.Visible
               End Sub, Login(), "Cancel", "OK")
        Assert.Equal({"您是否要真的退出？", "您是否要真的退出？"}, Said())
        Assert.True(afterCancel)
        Assert.True(afterOk)
    End Sub

    ' 报表 lists every entry of every book with the signed sums and the totals.
    <Fact>
    Public Sub ReportListsAllEntriesWithTotals()
        Dim rows As New List(Of String), total As String
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenMain(
                       "Insert Into AccountBook (AccountBookName, AccountBalance, AccountBookMemo, IsBalance) Values ('旧帐本', 0, '', -1)",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 1, TypeID, '2005-03-01', 12.5, '午饭' From Type Where InOut = 0 Limit 1",
                       "Insert Into Account (AccountBookID, TypeID, AccountDate, AccountSum, AccountMemo) Select 2, TypeID, '2005-03-02', 100, '奖金' From Type Where InOut = -1 Limit 1")
                   ' The report dialog's handler copies the book, date and signed sum of each row,
                   ' plus the totals line, and then closes the dialog.
                   Bar(frm, "ibtnReport")
                   frm.Dispose()
               End Sub, Login(), New Action(Of Form)(Sub(f)
                                                         Dim r As frmDetailReport = CType(f, frmDetailReport)
                                                         For Each item As ListViewItem In r.lvReport.Items
                                                             rows.Add(item.Text & " " & item.SubItems(2).Text & " " & item.SubItems(3).Text)
                                                         Next
                                                         total = r.lblTotal.Text
                                                         r.Close()
                                                     End Sub))
        ' Rows come from both books, the closed one included, with the 03-02 income first.
        Assert.Equal({"旧帐本 2005-03-02 100", "日常记帐本 2005-03-01 -12.5"}, rows)
        ' Totals: income 100, expenses 12.5, balance 100 - 12.5 = 87.5.
        Assert.Equal("收入：100    支出：12.5    结余：87.5", total)
    End Sub
End Class
