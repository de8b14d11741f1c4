Imports 个人理财

''' <summary>The account book jobs, run from the main window through the program's own dialogs.</summary>
Public Class BookTests
    ' Book 1 (日常记帐本): opening balance 100, income 50, expense 30; book 2 (旅行): open, empty.
    Private Const Sums As String = "UPDATE AccountBook SET AccountBalance = 100"
    ''' <summary>
    ''' Both entries go to book 1: income 50 (type 1) and expense 30 (type 4). Their dates,
    ''' 2025-01-05 and 2025-03-09, are the start and end dates that Totals expects, so changing a
    ''' date here means changing Totals as well.
    ''' </summary>
    Private Const Entries As String = "INSERT INTO Account(AccountDate, AccountSum, AccountMemo, TypeID, AccountBookID) VALUES ('2025-01-05', 50, '薪', 1, 1), ('2025-03-09', 30, '饭', 4, 1)"
    ''' <summary>
    ''' Inserted after the built-in book, so 旅行 gets AccountBookID 2. The tests check that ID
    ''' through Admin.AccountBookID and Account.AccountBookID.
    ''' </summary>
    Private Const Travel As String = "INSERT INTO AccountBook(AccountBookName, AccountBalance, AccountBookMemo) VALUES ('旅行', 0, '')"
    ''' <summary>
    ''' IsBalance -1 is Jet's True, so this book is already settled. In 维护记帐本 it shows image 1,
    ''' balance 0 and a disabled 修改. It is also left out of the settle and merge lists, which stay
    ''' at 2 entries with it present.
    ''' </summary>
    Private Const Old As String = "INSERT INTO AccountBook(AccountBookName, AccountBookMemo, IsBalance) VALUES ('旧帐', '封', -1)"
    ' Book 1's statistics as frmTotalCount and frmJieSuan show them: 100 + 50 - 30 = 120.
    Private Shared ReadOnly Totals As String = "起始时间：" & CStr(#1/5/2025#) & "，截止时间：" & CStr(#3/9/2025#) & vbCrLf &
        "期初余额：￥100" & vbCrLf & "收入费用：￥50" & vbCrLf & "支出费用：￥30" & vbCrLf & "费用结算：￥120" & vbCrLf

    ''' <summary>
    ''' Returns the main window's book list as its item texts, comma-joined in display order, for
    ''' example "旅行,日常记帐本".
    ''' </summary>
    Private Shared Function Books(ByVal m As frmMain) As String
        Dim s As New List(Of String)
        For Each it As Object In m.imglistAccountBook.Items : s.Add(it.ToString()) : Next
        Return String.Join(",", s)
    End Function

    ''' <summary>
    ''' Builds the handler for one 添加新记帐本 dialog: it fills name, balance and memo, then presses OK.
    ''' An empty balance is stored as 0, as the 乙 check shows.
    ''' </summary>
    Private Shared Function AddBook(ByVal name As String, Optional ByVal balance As String = "", Optional ByVal memo As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim d As frmAddAccountBook = CType(f, frmAddAccountBook)
                   d.txtAccountBookName.Text = name
                   d.clAccountBalance.Text = balance
                   d.memoAccountBook.Text = memo
                   d.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>Notes the statistics dialog's memo and closes the dialog.</summary>
    Private Shared Function Stats(ByVal seen As List(Of String)) As Action(Of Form)
        ' The memo text is recorded before Close, because the dialog's controls are read only
        ' while it is still open.
        Return Sub(f)
                   seen.Add(CType(f, frmTotalCount).memoTotalCount.Text)
                   f.Close()
               End Sub
    End Function

    ''' <summary>
    ''' Creates four books, one through each route: the toolbar button (Bar with and without True),
    ''' the menu, and 新建 inside 维护记帐本. Each needs a "Yes" to confirm and an "OK" for the success
    ''' message, which is why that message is counted exactly 4 times.
    ''' </summary>
    <Fact> Public Sub NewBookFromMenuToolBarContextMenuAndMaintain()
        Dim m As frmMain = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain()
                   Bar(m, "ibtnAddAccountBook")
                   Bar(m, "ibtnAddAccountBook", True)
                   m.menuAddAccountBook.PerformClick()
                   Bar(m, "ibtnEditAccountBook")
               End Sub, Program.Login(), AddBook("甲", "100.5", "备注"), "Yes", "OK", AddBook("乙"), "Yes", "OK", AddBook("丙"), "Yes", "OK",
               Act(Sub(f) Ui.Click(f, "新建")), AddBook("丁"), "Yes", "OK", Act(Sub(f) Ui.Click(f, "关闭")))
        Assert.Equal("丁,丙,乙,甲,日常记帐本", Books(m))
        ' The typed balance 100.5 and memo are stored as given, and a new book starts unsettled
        ' (IsBalance 0).
        Assert.Equal("100.5|备注|0", Sql("SELECT AccountBalance || '|' || AccountBookMemo || '|' || IsBalance FROM AccountBook WHERE AccountBookName = '甲'"))
        Assert.Equal("0", Sql("SELECT AccountBalance FROM AccountBook WHERE AccountBookName = '乙'"))
        Assert.Equal(4, Ui.Messages.FindAll(Function(s) s = "新记帐本已经创建成功！").Count)
    End Sub

    ''' <summary>
    ''' Each refusal is answered "OK" and the add dialog opens again, which is why "添加新记帐本" repeats
    ''' in the messages. 99999999999 passes the amount check, so the last attempt fails only on the
    ''' 2000-character memo. No book is added, and the count stays 1.
    ''' </summary>
    <Fact> Public Sub NewBookRefusesEmptyOrUsedNameTooMuchMoneyAndLongMemo()
        Dim m As frmMain = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain()
                   m.menuAddAccountBook.PerformClick()
               End Sub, Program.Login(), AddBook(""), "OK", AddBook("日常记帐本"), "OK", AddBook("甲", "100000000000"), "OK",
               AddBook("甲", "99999999999", New String("x"c, 2000)), "OK", Act(Sub(f) Ui.Click(f, "取消")))
        ' Ui.Messages holds the captions and texts that were shown, in the order they appeared,
        ' starting with the login.
        Assert.Equal({"用户登录", "添加新记帐本", "请输入记帐本名称！", "添加新记帐本", "该记帐本已经存在，请重新设置！", "添加新记帐本",
                      "哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！", "添加新记帐本", "备注文字过长！", "添加新记帐本"}, Ui.Messages.ToArray())
        Assert.Equal("1", Sql("SELECT count(*) FROM AccountBook"))
        Assert.Equal("日常记帐本", Books(m))
    End Sub

    ''' <summary>In 维护记帐本: selects row i and notes the fields and whether 修改 is on.</summary>
    Private Shared Sub Pick(ByVal d As frmCreateAccountBook, ByVal i As Integer, ByVal seen As List(Of String))
        ' Selecting a row fills the edit fields from that book. btnOK.Enabled records whether 修改
        ' is allowed, which is False for a settled book.
        d.lvAccountBook.Items(i).Selected = True
        seen.Add(d.txtAccountBookName.Text & "|" & d.clAccountBalance.Text & "|" & d.memoAccountBook.Text & "|" & d.btnOK.Enabled)
    End Sub

    ''' <summary>In 维护记帐本: clicks an item of the book list's context menu.</summary>
    Private Shared Sub Menu(ByVal d As frmCreateAccountBook, ByVal text As String)
        ' Clicks every context-menu item whose text matches, so a duplicated caption would fire
        ' twice.
        For Each mi As MenuItem In d.lvAccountBook.ContextMenu.MenuItems
            If mi.Text = text Then mi.PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' Row 2 is 旧帐 and row 1 is 日常记帐本. Renaming book 1 to the existing 旅行 is refused. Renaming it
    ''' to 家用 with balance 200 succeeds, and the statistics then show the new opening balance.
    ''' Deleting 家用 removes both of its entries, leaving 旅行 (image 0, open) and 旧帐 (image 1,
    ''' settled).
    ''' </summary>
    <Fact> Public Sub MaintainListsSelectsEditsCountsAndDeletes()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Dim d As frmCreateAccountBook = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain(Sums, Entries, Travel, Old)
                   m.menuCreateAccountBook.PerformClick()
               End Sub, Program.Login(),
               Act(Sub(f)
                       d = CType(f, frmCreateAccountBook)
                       Pick(d, 2, seen)
                       Pick(d, 1, seen)
                       d.txtAccountBookName.Text = "旅行"
                       d.btnOK.PerformClick()
                   End Sub), "OK",
               Act(Sub(f)
                       d.txtAccountBookName.Text = "家用"
                       d.clAccountBalance.Text = "200"
                       d.btnOK.PerformClick()
                   End Sub), "Yes", "OK",
               Act(Sub(f)
                       ' SubItems(1) of row 1 is the book name column, so this reads the renamed
                       ' 家用 from the list.
                       seen.Add(d.lvAccountBook.Items(1).SubItems(1).Text)
                       Menu(d, "统计")
                   End Sub), Stats(seen),
               Act(Sub(f) Menu(d, "删除记帐本")), "Yes", "OK",
               Act(Sub(f)
                       For Each it As ListViewItem In d.lvAccountBook.Items : seen.Add(it.ImageIndex & it.SubItems(1).Text) : Next
                       Ui.Click(f, "关闭")
                   End Sub))
        ' The statistics memo uses CRLF line ends. Splitting on LF and trimming the CR picks out
        ' line two, "期初余额：￥200".
        Assert.Equal({"旧帐|0|封|False", "日常记帐本|100||True", "家用", "期初余额：￥200", "0旅行", "1旧帐"},
                     {seen(0), seen(1), seen(2), seen(3).Split(ChrW(10))(1).Trim(), seen(4), seen(5)})
        Assert.Equal({"用户登录", "记帐本维护", "该记帐本已经存在，请重新设置！", "记帐本维护", "您是否确定要修改该记帐本信息？", "该记帐本信息已经修改成功！",
                      "记帐本维护", "记帐本统计", "记帐本维护", "您是否确定要删除该记帐本？请注意原先属于该记帐本的所有帐务记录会随之被清除！",
                      "该记帐本已被删除，它下面的所有帐务记录也已被删除！", "记帐本维护"}, Ui.Messages.ToArray())
        ' Every entry in the fixture belonged to the deleted book, so none remain.
        Assert.Equal("0", Sql("SELECT count(*) FROM Account"))
        Assert.Equal("旅行,旧帐", Books(m))
    End Sub

    <Fact> Public Sub DeleteBookFromContextMenu()
        Dim m As frmMain = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain(Entries, Travel)
                   ' With no book selected, 删除 only prompts "请选择要删除的记帐本！", which is answered by
                   ' the first "OK".
                   m.imglistAccountBook.SelectedIndex = -1
                   m.menuDelAccount.PerformClick()
                   ' The list reads 旅行,日常记帐本, so index 1 is book 1, the one holding the entries.
                   m.imglistAccountBook.SelectedIndex = 1
                   m.menuDelAccount.PerformClick()
               End Sub, Program.Login(), "OK", "Yes", "OK")
        Assert.Equal({"用户登录", "请选择要删除的记帐本！", "您是否确定要删除记帐本<日常记帐本>？请注意原先属于该记帐本的所有帐务记录会随之被清除！",
                      "该记帐本已被删除，它下面的所有帐务记录也已被删除！"}, Ui.Messages.ToArray())
        Assert.Equal("旅行", Books(m))
        ' Deleting the book also removed its two entries, leaving 0 entries and one book.
        Assert.Equal("0|旅行", Sql("SELECT (SELECT count(*) FROM Account) || '|' || group_concat(AccountBookName) FROM AccountBook"))
    End Sub

    ''' <summary>
    ''' The default book is saved as Admin.AccountBookID. Index 0 is 旅行 (ID 2). After CloseDB, a
    ''' fresh frmMain with a second login opens with 旅行 selected. Setting index 1 through the
    ''' context menu stores 1 again.
    ''' </summary>
    <Fact> Public Sub DefaultBookIsStoredAndSelectedOnNextLogin()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Dim m As frmMain = Program.OpenMain(Travel)
                   m.imglistAccountBook.SelectedIndex = 0
                   m.btnDefaultAccountBook.PerformClick()
                   seen.Add(Sql("SELECT AccountBookID FROM Admin"))
                   CloseDB()
                   m = New frmMain
                   m.Show()
                   seen.Add(m.imglistAccountBook.Text)
                   m.imglistAccountBook.SelectedIndex = 1
                   m.menuSetDefault.PerformClick()
                   seen.Add(Sql("SELECT AccountBookID FROM Admin"))
               End Sub, Program.Login(), "OK", Program.Login(), "OK")
        Assert.Equal({"2", "旅行", "1"}, seen.ToArray())
        Assert.Equal({"用户登录", "默认记帐本已修改为<旅行>！", "用户登录", "默认记帐本已修改为<日常记帐本>！"}, Ui.Messages.ToArray())
    End Sub

    <Fact> Public Sub DefaultBookFromMaintainContextMenu()
        Dim selected As String = Nothing, follows As Integer
        Ui.Run(Sub()
                   Program.OpenMain(Travel).menuCreateAccountBook.PerformClick()
                   ' This runs after the modal 维护记帐本 dialog has closed. The test expects the
                   ' program's intAccountBook to match the new default, 2.
                   follows = intAccountBook
                   CloseDB()
                   Dim m As New frmMain
                   m.Show()
                   selected = m.imglistAccountBook.Text
               End Sub, Program.Login(),
               Act(Sub(f) Menu(CType(f, frmCreateAccountBook), "设为默认帐簿")), "OK",
               Act(Sub(f)
                       Dim d As frmCreateAccountBook = CType(f, frmCreateAccountBook)
                       d.lvAccountBook.Items(0).Selected = True
                       Menu(d, "设为默认帐簿")
                   End Sub), "OK", Act(Sub(f) Ui.Click(f, "关闭")), Program.Login())
        Assert.Equal({"用户登录", "记帐本维护", "请选择要设为默认的记帐本！", "记帐本维护", "默认记帐本已修改为<旅行>！", "记帐本维护", "用户登录"}, Ui.Messages.ToArray())
        Assert.Equal({"2", "2"}, {Sql("SELECT AccountBookID FROM Admin"), CStr(follows)})
        Assert.Equal("旅行", selected)
    End Sub

    ''' <summary>
    ''' Five routes open statistics for the selected book: the button, both toolbar forms, and two
    ''' menu items. All give the same Totals text, 100 + 50 − 30 = 120. With nothing selected, the
    ''' button prompts instead.
    ''' </summary>
    <Fact> Public Sub StatisticsFromButtonMenuToolBarAndContextMenu()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Dim m As frmMain = Program.OpenMain(Sums, Entries, Travel)
                   m.btnTotalCount.PerformClick()
                   Bar(m, "ibtnTotalCount")
                   Bar(m, "ibtnTotalCount", True)
                   m.menuTotalCount.PerformClick()
                   m.menuCountTotal.PerformClick()
                   m.imglistAccountBook.SelectedIndex = -1
                   m.btnTotalCount.PerformClick()
               End Sub, Program.Login(), Stats(seen), Stats(seen), Stats(seen), Stats(seen), Stats(seen), "OK")
        Assert.Equal({Totals, Totals, Totals, Totals, Totals}, seen.ToArray())
        Assert.Equal("请选择要统计的记帐本！", Ui.Messages(Ui.Messages.Count - 1))
    End Sub

    ''' <summary>On the settle tab: notes the three lists' sizes, picks book 1 and the method, clicks 确认.</summary>
    Private Shared Function Settle(ByVal method As Integer, ByVal seen As List(Of String)) As Action(Of Form)
        ' Records the sizes of the settle, merge-from and merge-to lists. It then selects book 1,
        ' checks rdMethod1, 2 or 3 in GroupBox2, and presses 确认 on the settle tab.
        Return Sub(f)
                   Dim d As frmBalanceAccountBook = CType(f, frmBalanceAccountBook)
                   seen.Add(d.listBalance.Items.Count & "," & d.listFrom.Items.Count & "," & d.listTo.Items.Count)
                   d.listBalance.SelectedIndex = d.listBalance.FindStringExact("日常记帐本")
                   CType(d.GroupBox2.Controls("rdMethod" & method), RadioButton).Checked = True
                   d.btnOK1.PerformClick()
               End Sub
    End Function

    ''' <summary>Back in 结转: notes the three lists' sizes and closes it.</summary>
    Private Shared Function Lists(ByVal seen As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   Dim d As frmBalanceAccountBook = CType(f, frmBalanceAccountBook)
                   seen.Add(d.listBalance.Items.Count & "," & d.listFrom.Items.Count & "," & d.listTo.Items.Count)
                   f.Close()
               End Sub
    End Function

    ''' <summary>
    ''' Method 1 only closes the book. frmJieSuan shows the same Totals, and every list drops from 2
    ''' to 1 because book 1 is now settled.
    ''' </summary>
    <Fact> Public Sub SettleOnlyClosesTheBook()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   m = Program.OpenMain(Sums, Entries, Travel)
                   m.menuBalanceBook.PerformClick()
                   ' This runs after the dialog closes. Index 1 is 日常记帐本, whose 记帐 button must
                   ' then be disabled.
                   m.imglistAccountBook.SelectedIndex = 1
               End Sub, Program.Login(), Settle(1, seen), "Yes", Act(Sub(f)
                                                                        seen.Add(CType(f, frmJieSuan).memoTotalCount.Text)
                                                                        Ui.Click(f, "btnOK")
                                                                    End Sub), Lists(seen))
        Assert.Equal({"2,2,2", Totals, "1,1,1"}, seen.ToArray())
        Assert.Equal("账本结算与合并|您是否确定要结算该记帐本？您以后将不能再在该记帐本内进行记帐操作！|结算|账本结算与合并", String.Join("|", Ui.Messages.GetRange(1, 4)))
        Assert.Equal("-1", Sql("SELECT IsBalance || '' FROM AccountBook WHERE AccountBookID = 1"))
        Assert.Equal("旅行,日常记帐本", Books(m))
        ' In the main list a settled book shows image 7.
        Assert.Equal(7, CType(m.imglistAccountBook.Items(1), DevExpress.XtraEditors.Controls.ImageListBoxItem).ImageIndex)
        Assert.False(m.btnCreateAccount.Enabled)
    End Sub

    ''' <summary>
    ''' Method 2 opens 添加新记帐本, prefilled with balance 120 and a memo noting the settlement. Book
    ''' 2026 replaces the settled book 1 in the lists, so they stay at 2,2,2 (2 − 1 + 1).
    ''' </summary>
    <Fact> Public Sub SettleIntoNewBook()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   m = Program.OpenMain(Sums, Entries, Travel)
                   Bar(m, "ibtnBalanceAccountBook")
               End Sub, Program.Login(), Settle(2, seen), "Yes", Act(Sub(f)
                                                                        Dim d As frmAddAccountBook = CType(f, frmAddAccountBook)
                                                                        seen.Add(d.clAccountBalance.Text)
                                                                        seen.Add(d.memoAccountBook.Text)
                                                                        d.txtAccountBookName.Text = "2026"
                                                                        d.btnOK.PerformClick()
                                                                    End Sub), "Yes", "OK", Lists(seen))
        Assert.Equal({"2,2,2", "120", "2,2,2"}, {seen(0), seen(1), seen(3)})
        Assert.Matches("^<日常记帐本>于.+ 结算120元，记入期初结余。$", seen(2))
        ' The prefilled balance and memo are saved unchanged, and the new book is open.
        Assert.Equal("120|" & seen(2) & "|0", Sql("SELECT AccountBalance || '|' || AccountBookMemo || '|' || IsBalance FROM AccountBook WHERE AccountBookName = '2026'"))
        Assert.Equal("-1", Sql("SELECT IsBalance || '' FROM AccountBook WHERE AccountBookID = 1"))
        Assert.Equal("2026,旅行,日常记帐本", Books(m))
    End Sub

    ''' <summary>Notes the entry's sum, memo, types and books, takes the first type and book, clicks 确定.</summary>
    Private Shared Function Entry(ByVal seen As List(Of String)) As Action(Of Form)
        ' Handler for the entry that carries the settled sum into another book. It records the sum
        ' and memo, lists the offered types and (with a "|" prefix) the books, takes the first of
        ' each, and presses 确定.
        Return Sub(f)
                   Dim d As frmAddAccountItem = CType(f, frmAddAccountItem)
                   seen.Add(d.clAccountSum.Text)
                   seen.Add(d.memoAccount.Text)
                   Dim names As New List(Of String)
                   For Each it As Object In d.cmbAccountType.Properties.Items : names.Add(it.ToString()) : Next
                   For Each it As Object In d.cmbAccountBook.Properties.Items : names.Add("|" & it.ToString()) : Next
                   seen.Add(String.Join(",", names))
                   d.cmbAccountType.SelectedIndex = 0
                   d.cmbAccountBook.SelectedIndex = 0
                   d.SimpleButton1.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Method 3 adds the result to another book. 120 is positive, so only income types are offered.
    ''' 旅行 is the only book offered, since 旧帐 is settled and book 1 is the one being settled. The
    ''' new entry (AccountID 3) goes to book 2 with type 3, and its memo is Totals followed by the
    ''' settlement line.
    ''' </summary>
    <Fact> Public Sub SettleIntoAnotherBook()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   m = Program.OpenMain(Sums, Entries, Travel, Old)
                   Bar(m, "ibtnBalanceAccountBook", True)
               End Sub, Program.Login(), Settle(3, seen), "Yes", Entry(seen), "Yes", "OK", Lists(seen))
        Assert.Equal({"2,2,2", "120", "其他收入,奖金,工资,|旅行", "1,1,1"}, {seen(0), seen(1), seen(3), seen(4)})
        Assert.Matches("^" & Totals & "<日常记帐本>于.+ 结算120元，记作费用项。$", seen(2))
        Assert.Equal("2|120|3|" & seen(2), Sql("SELECT AccountBookID || '|' || AccountSum || '|' || TypeID || '|' || AccountMemo FROM Account WHERE AccountID = 3"))
        Assert.Equal("-1", Sql("SELECT IsBalance || '' FROM AccountBook WHERE AccountBookID = 1"))
        Assert.Equal("旅行,旧帐,日常记帐本", Books(m))
    End Sub

    <Fact> Public Sub SettleIntoAnotherBookTakesExpenseTypesForALoss()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   ' An opening balance of −100 gives −100 + 50 − 30 = −80. The negative result
                   ' switches the type list to expense types.
                   Dim m As frmMain = Program.OpenMain("UPDATE AccountBook SET AccountBalance = -100", Entries, Travel)
                   m.menuBalanceBook.PerformClick()
               End Sub, Program.Login(), Settle(3, seen), "Yes", Entry(seen), "Yes", "OK", Lists(seen))
        Assert.Equal({"-80", "交通,住房,其他支出,购物,通讯,餐饮,|旅行"}, {seen(1), seen(3)})
        ' The loss is stored as a positive 80, and the view marks it InOut 0.
        Assert.Equal("80|0", Sql("SELECT AccountSum || '|' || InOut FROM viewAccountDetail WHERE AccountID = 3"))
    End Sub

    ''' <summary>On the merge tab: 取消 (twice: Mono's bound ListBox keeps its first row on the first -1), the picks, 确认.</summary>
    Private Shared Function Merge(ByVal source As String, ByVal target As String) As Action(Of Form)
        ' Switches to the merge tab and presses 取消 twice. A source or target given as an empty
        ' string is left unselected, to test the matching prompt. It then presses 确认.
        Return Sub(f)
                   Dim d As frmBalanceAccountBook = CType(f, frmBalanceAccountBook)
                   d.TabControl1.SelectedIndex = 1
                   d.btnCancle2.PerformClick()
                   d.btnCancle2.PerformClick()
                   If source <> "" Then d.listFrom.SelectedIndex = d.listFrom.FindStringExact(source)
                   If target <> "" Then d.listTo.SelectedIndex = d.listTo.FindStringExact(target)
                   d.btnOK2.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The first three merges fail in turn on a missing source, a missing target, and a source
    ''' equal to its target. The fourth moves both entries of 日常记帐本 into 旅行, appends the transfer
    ''' note to each memo on a new line, and settles the source book.
    ''' </summary>
    <Fact> Public Sub MergeMovesEntriesAndClosesTheSource()
        Dim m As frmMain = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain(Entries, Travel)
                   m.menuBalanceBook.PerformClick()
               End Sub, Program.Login(), Merge("", "旅行"), "OK", Merge("旅行", ""), "OK", Merge("旅行", "旅行"), "OK", Merge("日常记帐本", "旅行"), "Yes", "OK")
        Assert.Equal({"用户登录", "账本结算与合并", "请选择要合并的记帐本！", "账本结算与合并", "请选择目标记帐本！", "账本结算与合并", "源与目标不能相同！",
                      "账本结算与合并", "您是否确定要将<日常记帐本>中的费用记录合并至<旅行>中？", "记帐本合并成功！"}, Ui.Messages.ToArray())
        Dim note As String = vbCrLf & "\(于.+，由记帐本<日常记帐本>转入\)"
        Assert.Matches("^2薪" & note & ",2饭" & note & "$", Sql("SELECT group_concat(AccountBookID || AccountMemo) FROM Account"))
        Assert.Equal("-1", Sql("SELECT IsBalance || '' FROM AccountBook WHERE AccountBookID = 1"))
        Assert.Equal("旅行,日常记帐本", Books(m))
    End Sub

    <Fact> Public Sub SettleWithNoOpenBookSaysSoAndCloses()
        Ui.Run(Sub()
                   ' With every book settled, opening 结转 shows only "没有合适的记帐本可供操作！", and one "OK"
                   ' ends the test.
                   Dim m As frmMain = Program.OpenMain("UPDATE AccountBook SET IsBalance = -1")
                   m.menuBalanceBook.PerformClick()
               End Sub, Program.Login(), "OK")
        Assert.Equal({"用户登录", "没有合适的记帐本可供操作！"}, Ui.Messages.ToArray())
    End Sub
End Class
