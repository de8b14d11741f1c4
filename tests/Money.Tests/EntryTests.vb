Imports DevExpress.XtraEditors.Controls
Imports 个人理财

''' <summary>Entries (new, edit, delete, quick and advanced search) through the program's own forms.</summary>
Public Class EntryTests
    ' Types (Money.sql): 1 工资, 2 奖金 income; 4 餐饮, 5 交通, 9 其他支出 expense. Book 2 旅行.
    Private Const Travel As String = "INSERT INTO AccountBook(AccountBookName, IsBalance) VALUES ('旅行', 0)"
    ''' <summary>
    ''' Callers append one or more parenthesised value tuples to this prefix, so one statement can
    ''' seed several entries; the values go in the order date, sum, memo, type id, book id.
    ''' </summary>
    Private Const Ins As String = "INSERT INTO Account(AccountDate, AccountSum, AccountMemo, TypeID, AccountBookID) VALUES "

    ''' <summary>The list's rows as "type|date|sum|memo" (and the book first for the advanced search).</summary>
    Private Shared Function Rows(ByVal lv As ListView, ByVal n As Integer) As String
        ' Each row becomes its first n sub-item texts joined by "|", and rows are joined by "," in
        ' the list's display order, so the assertions below also check ordering; an empty list
        ' gives an empty string, and an n larger than a row's column count makes SubItems(i)
        ' throw.
        Dim s As New List(Of String)
        For Each it As ListViewItem In lv.Items
            Dim c As New List(Of String)
            For i As Integer = 0 To n - 1 : c.Add(it.SubItems(i).Text) : Next
            s.Add(String.Join("|", c))
        Next
        Return String.Join(",", s)
    End Function

    ''' <summary>Fills an edit row: date, type (picked by its text; Nothing keeps it), sum (Nothing keeps it), memo.</summary>
    Private Shared Sub Fill(ByVal day As String, ByVal sum As String, ByVal type As String, ByVal memo As String, ByVal dt As Control, ByVal cl As Control, ByVal cmb As Control, ByVal mm As Control)
        dt.Text = day
        ' The type goes in before the sum. In the new-entry dialog, picking a type fills in that
        ' type's default sum, so writing the sum afterwards lets the caller's value win, and a
        ' Nothing sum leaves the default in place.
        If type IsNot Nothing Then cmb.Text = type
        If sum IsNot Nothing Then cl.Text = sum
        ' Date and memo are always written, so an empty memo string empties the field.
        mm.Text = memo
    End Sub

    ''' <summary>Fills the new-entry dialog and clicks OK; seen gets the default sum the type filled in.</summary>
    Private Shared Function Entry(ByVal day As String, ByVal sum As String, ByVal type As String, ByVal memo As String, Optional ByVal seen As List(Of String) = Nothing) As Action(Of Form)
        ' The dialog handler is returned instead of being run at once, so a test can place it in
        ' the answer list where the new-entry dialog opens.
        Return Sub(f)
                   Dim d As frmCreateAccountItem = CType(f, frmCreateAccountItem)
                   ' The type is set first and on its own so that the value recorded into seen is
                   ' the default this type filled in; Fill then sets the same text again, which
                   ' leaves that default untouched.
                   d.cmbAccountType.Text = type
                   If seen IsNot Nothing Then seen.Add(d.clAccountSum.Text)
                   ' With a Nothing sum the saved sum is the default, so 工资 with TypeDefault 3000
                   ' is stored as 3000.
                   Fill(day, sum, type, memo, d.dtAccountDate, d.clAccountSum, d.cmbAccountType, d.memoAccount)
                   d.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The dialog is opened three ways: the button, the bar item and the menu entry. Each opening
    ''' is answered by its handler, a "Yes" to the confirmation and an "OK" to the success message.
    ''' </summary>
    <Fact> Public Sub NewEntryFromButtonMenuAndContextMenu()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Dim icons As String = ""
        ' Only the first opening records the type list, as each type's text followed by its image
        ' index. It then fills the entry like the other two.
        Dim listIcons = Act(Sub(f)
                                For Each it As ImageComboBoxItem In CType(f, frmCreateAccountItem).cmbAccountType.Properties.Items
                                    icons &= it.Description & it.ImageIndex
                                Next
                                Entry("2025-03-01", "12.5", "餐饮", "午饭", seen)(f)
                            End Sub)
        Ui.Run(Sub()
                   ' These set defaults of 25 for 餐饮 (4) and 3000 for 工资 (1); 交通 (5) keeps its
                   ' seeded default, which the dialog shows as 0.
                   m = Program.OpenMain("UPDATE Type SET TypeDefault = 25 WHERE TypeID = 4", "UPDATE Type SET TypeDefault = 3000 WHERE TypeID = 1")
                   m.btnCreateAccount.PerformClick()
                   Bar(m, "ibtnCreateAccount")
                   m.menuAddAccountDetail.PerformClick()
               End Sub, Program.Login(), listIcons, "Yes", "OK", Entry("2025-03-02", Nothing, "工资", "三月", seen), "Yes", "OK",
               Entry("2025-03-03", "8", "交通", "it's", seen), "Yes", "OK")
        Assert.Contains("工资0", icons)
        Assert.Contains("餐饮1", icons)
        ' One recorded default per opening, in order: 25 for 餐饮, 3000 for 工资 and 0 for 交通.
        Assert.Equal("25,3000,0", String.Join(",", seen))
        Assert.Equal(3, Ui.Messages.FindAll(Function(s) s = "数据插入成功！" & vbCrLf & "小林提醒您：请时刻牢记，勤俭持家！").Count)
        ' The list shows the newest date first, with expenses negated and income positive; the
        ' memo it's, with its single quote, comes back unchanged.
        Assert.Equal("交通|2025-03-03|-8|it's,工资|2025-03-02|3000|三月,餐饮|2025-03-01|-12.5|午饭", Rows(m.lvAccount, 4))
        ' The table keeps sums unsigned whatever the kind, and every entry lands in book 1; the
        ' 3000 shows that the Nothing sum saved the type's default.
        Assert.Equal("2025-03-01 12.5 4 1,2025-03-02 3000 1 1,2025-03-03 8 5 1", Sql("SELECT group_concat(AccountDate || ' ' || AccountSum || ' ' || TypeID || ' ' || AccountBookID, ',') FROM Account"))
    End Sub

    ' The code's checks, in its order: no book, empty or zero sum, past the limit (inclusive), no type,
    ' a memo of 2000 characters; No keeps the dialog open; 99999999999 and 1999 characters are saved.
    <Fact> Public Sub NewEntryRefusesWhatTheCodeRefuses()
        Dim m As frmMain = Nothing
        Dim c As String = "餐饮", x1999 As New String("x"c, 1999)
        Dim t() As String = {"", c, "", "0.00", c, "", "100000000000", c, "", "5", Nothing, "",
                             "5", c, x1999 & "x", "99999999999", c, x1999, "99999999999", c, x1999}
        Dim tryAll = Act(Sub(f)
                             Dim d As frmCreateAccountItem = CType(f, frmCreateAccountItem)
                             For i As Integer = 0 To t.Length - 1 Step 3
                                 ' Fill keeps the type when given Nothing, so the selection is
                                 ' cleared here to reach the no-type check.
                                 If t(i + 1) Is Nothing Then d.cmbAccountType.SelectedIndex = -1
                                 Fill("2025-03-01", t(i), t(i + 1), t(i + 2), d.dtAccountDate, d.clAccountSum, d.cmbAccountType, d.memoAccount)
                                 ' The dialog stays open after each refusal, so one handler can
                                 ' press OK for every triple in turn.
                                 d.btnOK.PerformClick()
                             Next
                         End Sub)
        Ui.Run(Sub()
                   ' Pointing the admin at book 0 instead of the seeded book 1 makes the first
                   ' button click ask which book to use; choosing list index 0 then lets the
                   ' second click open the dialog.
                   m = Program.OpenMain("UPDATE Admin SET AccountBookID = 0")
                   m.btnCreateAccount.PerformClick()
                   m.imglistAccountBook.SelectedIndex = 0
                   m.btnCreateAccount.PerformClick()
               End Sub, Program.Login(), "OK", tryAll, "OK", "OK", "OK", "OK", "OK", "No", "Yes", "OK")
        Dim big As String = "哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！"
        Assert.Equal("请先确认您要在什么记帐本下记帐！", Ui.Messages(1))
        ' Messages 3 to 9 follow t's order. The empty and zero sums share one text, and the
        ' confirmation shows twice because No kept the dialog open for the same values.
        Assert.Equal({"请输入金额！", "请输入金额！", big, "请选择费用类型！", "备注文字过长！", "您是否确定要添加费用记录？", "您是否确定要添加费用记录？"}, Ui.Messages.GetRange(3, 7).ToArray())
        ' Only the attempt answered Yes is saved: one row, with sum 99999999999 and a memo 1999
        ' characters long.
        Assert.Equal("1 99999999999 1999", Sql("SELECT count(*) || ' ' || max(AccountSum) || ' ' || max(length(AccountMemo)) FROM Account"))
        Assert.Equal("餐饮|2025-03-01|-99999999999", Rows(m.lvAccount, 3))
    End Sub

    <Fact> Public Sub EditEntry()
        Dim m As frmMain = Nothing
        Dim shown As String = ""
        Ui.Run(Sub()
                   m = Program.OpenMain(Ins & "('2025-01-05', 50, '薪', 1, 1)")
                   ' The first click has no selected row, so it only raises the "choose a record"
                   ' message.
                   m.btnUpdateAccount.PerformClick()
                   m.lvAccount.Items(0).Selected = True
                   ' Selecting the row fills the edit row from it, and type id 1 shows as 工资.
                   shown = m.dtAccountDate.Text & "|" & m.cmbAccountType.Text & "|" & m.clAccountSum.Text & "|" & m.memoAccount.Text
                   Fill("2025-02-01", "1000000000", "餐饮", "午饭", m.dtAccountDate, m.clAccountSum, m.cmbAccountType, m.memoAccount)
                   ' Here 1000000000 is refused as too large, although the new-entry dialog saved
                   ' 99999999999, so the edit path's limit is lower; nothing is written.
                   m.btnUpdateAccount.PerformClick()
                   ' Only the sum changes between the two attempts; date, type and memo keep what
                   ' Fill put in, so the update saves them together with 999999999.
                   m.clAccountSum.Text = "999999999"
                   m.btnUpdateAccount.PerformClick()
               End Sub, Program.Login(), "OK", "OK", "Yes", "OK")
        Assert.Equal("2025-01-05|工资|50|薪", shown)
        Assert.Equal({"请选择要修改的费用记录！", "哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！", "您是否真的要修改该费用记录？", "该费用记录已成功修改！"}, Ui.Messages.GetRange(1, 4).ToArray())
        Assert.Equal("餐饮|2025-02-01|-999999999|午饭", Rows(m.lvAccount, 4))
        ' TypeID 4 shows that the type chosen by its text reached the table.
        Assert.Equal("2025-02-01 999999999 午饭 4", Sql("SELECT AccountDate || ' ' || AccountSum || ' ' || AccountMemo || ' ' || TypeID FROM Account"))
    End Sub

    <Fact> Public Sub DeleteEntryNoKeepsYesRemoves()
        Dim m As frmMain = Nothing
        Dim kept As Integer
        Ui.Run(Sub()
                   m = Program.OpenMain(Ins & "('2025-01-05', 50, '薪', 1, 1), ('2025-01-06', 30, '饭', 4, 1)")
                   ' The list shows the newest entry first, so item 0 is the 2025-01-06 row, the
                   ' one removed later.
                   m.lvAccount.Items(0).Selected = True
                   m.btnDeleteAccount.PerformClick()
                   ' This is read after the No answer, so both rows are still listed.
                   kept = m.lvAccount.Items.Count
                   ' The selection is still on the same row, so the context-menu delete acts on it
                   ' and is answered Yes, then OK.
                   m.menuDelAccountDetail.PerformClick()
               End Sub, Program.Login(), "No", "Yes", "OK")
        Assert.Equal(2, kept)
        Assert.Equal("该费用记录已成功删除！", Ui.Messages(Ui.Messages.Count - 1))
        Assert.Equal("工资|2025-01-05|50", Rows(m.lvAccount, 3))
        Assert.Equal("薪", Sql("SELECT group_concat(AccountMemo) FROM Account"))
    End Sub

    ' Book 1: income on both bounds and a day before; an expense inside. Book 2: income inside.
    <Fact> Public Sub QuickSearchByKindAndInclusiveDatesKeepsItsFilter()
        Dim m As frmMain = Nothing
        Dim got As New List(Of String)
        Ui.Run(Sub()
                   m = Program.OpenMain(Travel, Ins & "('2025-03-01', 100, 'a', 1, 1), ('2025-03-31', 200, 'b', 2, 1), ('2025-02-28', 300, 'c', 1, 1), ('2025-03-15', 40, 'd', 4, 1), ('2025-03-10', 500, 'e', 1, 2)")
                   ' With no book selected the search is refused with the "which book" message,
                   ' answered OK.
                   m.imglistAccountBook.SelectedIndex = -1
                   Bar(m, "ibtnSearch", True)
                   m.imglistAccountBook.SelectedIndex = 1
                   m.barAccountType.EditValue = "收入"
                   m.barFromDate.EditValue = New Date(2025, 3, 1)
                   m.BarToDate.EditValue = New Date(2025, 3, 31)
                   ' This searches for income from 2025-03-01 to 2025-03-31 inclusive: 100 and 200
                   ' on the bounds stay, 300 on 02-28 and the expense of 40 drop, and book 2's 500
                   ' never appears.
                   Bar(m, "ibtnSearch", True)
                   got.Add(Rows(m.lvAccount, 3))
                   ' Adding a 2025-04-01 income entry leaves the list unchanged, because the list
                   ' keeps the active date filter instead of reloading everything.
                   m.btnCreateAccount.PerformClick()
                   got.Add(Rows(m.lvAccount, 3))
                   m.barAccountType.EditValue = "支出"
                   Bar(m, "ibtnSearch", True)
                   got.Add(Rows(m.lvAccount, 3))
                   m.barAccountType.EditValue = "所有"
                   ' Kind 所有 with both dates cleared lists all five book-1 rows, newest first,
                   ' including the new one.
                   m.barFromDate.EditValue = Nothing
                   m.BarToDate.EditValue = Nothing
                   Bar(m, "ibtnSearch", True)
                   got.Add(Rows(m.lvAccount, 3))
               End Sub, Program.Login(), "OK", Entry("2025-04-01", "7", "工资", "f"), "Yes", "OK")
        Assert.Equal("请选择要查询的记帐本！", Ui.Messages(1))
        Assert.Equal({"奖金|2025-03-31|200,工资|2025-03-01|100", "奖金|2025-03-31|200,工资|2025-03-01|100", "餐饮|2025-03-15|-40",
                      "工资|2025-04-01|7,奖金|2025-03-31|200,餐饮|2025-03-15|-40,工资|2025-03-01|100,工资|2025-02-28|300"}, got.ToArray())
    End Sub

    ' Book 2 (旅行) is closed. The type dialog deletes 其他支出, which the main window's type list then drops.
    <Fact> Public Sub AdvancedSearchFiltersTotalsEditsDeletesAndReloads()
        Dim m As frmMain = Nothing
        Dim got As New List(Of String)
        Dim search = Act(Sub(f)
                             Dim t As frmTurboSearch = CType(f, frmTurboSearch)
                             ' Expenses only, with a sum filter of 50: the 40 drops while 60, 70
                             ' and 80 stay, across both books including the closed one.
                             t.barAccountType1.EditValue = "Out"
                             t.barAccountSum1.EditValue = 50D
                             Bar(t, "ibtnTurboSearch")
                             ' Rows come grouped by book, book 1 before 旅行 and newest first within
                             ' each, with the book name as the first column.
                             got.Add(Rows(t.lvAccount, 4))
                             ' Item 2 belongs to the closed book, so the edit and delete buttons
                             ' both stay disabled.
                             t.lvAccount.Items(2).Selected = True
                             got.Add(t.btnUpdateAccount.Enabled & " " & t.btnDeleteAccount.Enabled)
                             t.lvAccount.Items(1).Selected = True
                             ' Item 1 is the 其他支出 row of 80; selecting it enables editing and
                             ' fills the edit fields.
                             got.Add(t.btnUpdateAccount.Enabled & " " & t.cmbAccountType.Text & " " & t.clAccountSum.Text)
                             t.clAccountSum.Text = "55"
                             t.btnUpdateAccount.PerformClick()
                             got.Add(Rows(t.lvAccount, 4))
                             ' The same row is deleted, which removes the only type-9 entry.
                             t.lvAccount.Items(1).Selected = True
                             t.btnDeleteAccount.PerformClick()
                             got.Add(Rows(t.lvAccount, 4))
                             ' Book 1, income, type 1, no sum filter and a single-day range of
                             ' 2025-03-01: both bounds are inclusive, so the 100 row is the only
                             ' hit.
                             t.barAccountBook.EditValue = 1
                             t.barAccountType1.EditValue = "In"
                             t.barAccountType2.EditValue = 1
                             t.barAccountSum1.EditValue = Nothing
                             t.barFromDate.EditValue = New Date(2025, 3, 1)
                             t.barToDate.EditValue = New Date(2025, 3, 1)
                             Bar(t, "ibtnTurboSearch")
                             got.Add(Rows(t.lvAccount, 4))
                             ' The type dialog opened from here is answered by delType, and the
                             ' search window is then closed.
                             t.btnEditType.PerformClick()
                             t.Close()
                         End Sub)
        Dim delType = Act(Sub(f)
                              Dim d As frmCreateType = CType(f, frmCreateType)
                              For Each it As ListViewItem In d.lvType.Items
                                  If it.SubItems(1).Text = "其他支出" Then it.Selected = True
                              Next
                              d.btnDelete.PerformClick()
                              f.Close()
                          End Sub)
        ' The second and third ways of opening the search window are simply closed.
        Dim closeIt = Act(Sub(f) f.Close())
        Ui.Run(Sub()
                   ' IsBalance -1 marks book 2 as closed, so its rows show in the search but
                   ' cannot be edited or deleted.
                   m = Program.OpenMain(Travel, "UPDATE AccountBook SET IsBalance = -1 WHERE AccountBookID = 2",
                                        Ins & "('2025-03-01', 100, 'a', 1, 1), ('2025-03-15', 40, 'b', 4, 1), ('2025-03-20', 60, 'c', 5, 1), ('2025-03-10', 70, 'd', 4, 2), ('2025-03-02', 80, 'e', 9, 1)")
                   Bar(m, "ibtnTurboSearch")
                   Bar(m, "ibtnTurboSearch", True)
                   m.menuTurboSearch.PerformClick()
               End Sub, Program.Login(), search, "OK", "Yes", "OK", "OK", "Yes", "OK", "OK", "OK", delType, "Yes", "OK", "OK", closeIt, closeIt)
        Assert.Equal({"日常记帐本|交通|2025-03-20|-60,日常记帐本|其他支出|2025-03-02|-80,旅行|餐饮|2025-03-10|-70", "False False", "True 其他支出 80",
                      "日常记帐本|交通|2025-03-20|-60,日常记帐本|其他支出|2025-03-02|-55,旅行|餐饮|2025-03-10|-70",
                      "日常记帐本|交通|2025-03-20|-60,旅行|餐饮|2025-03-10|-70", "日常记帐本|工资|2025-03-01|100"}, got.ToArray())
        ' This is the totals message from the first search: income 0, expenses 60 + 80 + 70 = 210,
        ' balance -210.
        Assert.Equal("收入费用：￥0.00" & vbCrLf & "支出费用：￥210.00" & vbCrLf & vbCrLf & "费用结算：￥-210.00", Ui.Messages(2))
        ' The title appears once per opening, so all three ways of opening reached the window.
        Assert.Equal(3, Ui.Messages.FindAll(Function(s) s = "高级搜索").Count)
        ' No type-9 entry is left, and the 其他支出 type row is gone.
        Assert.Equal("0 0", Sql("SELECT count(*) || ' ' || (SELECT count(*) FROM Type WHERE TypeName = '其他支出') FROM Account WHERE TypeID = 9"))
        Dim names As String = ""
        ' This is read after the type dialog closed, so the main window's type list has been
        ' reloaded without the deleted type.
        For Each o As Object In m.cmbAccountType.Properties.Items : names &= o.ToString() & "," : Next
        Assert.Contains("交通,", names)
        Assert.DoesNotContain("其他支出", names)
    End Sub
End Class
