Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports 个人理财

''' <summary>Expense types, the user account and the paint style, run from the main window.</summary>
Public Class TypeUserTests
    ''' <summary>
    ''' Three ledger rows in account book 1, with sums 50, 30 and 20. The maintain test relies on
    ''' the 30 row belonging to 交通 and the 20 row to 餐饮: deleting 交通 leaves 2 rows, and renaming 餐饮
    ''' shows as 吃饭20.
    ''' </summary>
    Private Const Entries As String = "INSERT INTO Account(AccountDate, AccountSum, AccountMemo, TypeID, AccountBookID) VALUES ('2025-01-05', 50, '薪', 1, 1), ('2025-03-09', 30, '车', 5, 1), ('2025-03-10', 20, '饭', 4, 1)"

    ''' <summary>The main window's type combo: each entry's image index and text.</summary>
    Private Shared Function Types(ByVal m As frmMain) As String
        ' Each item becomes its image index followed by its text, so 工资 with image 0 gives "0工资".
        ' Per the assertions, 0 marks income types and 1 marks expense types.
        Dim s As New List(Of String)
        For Each it As ImageComboBoxItem In m.cmbAccountType.Properties.Items
            s.Add(it.ImageIndex & it.Description)
        Next
        Return String.Join(",", s)
    End Function

    ''' <summary>
    ''' Fills the new-type dialog and presses OK. Per the assertions, the type-name check, the
    ''' amount limit and the memo length check fire on that press.
    ''' </summary>
    Private Shared Function AddType(ByVal name As String, Optional ByVal income As Boolean = False, Optional ByVal sum As String = "", Optional ByVal memo As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim d As frmAddType = CType(f, frmAddType)
                   d.txtTypeName.Text = name
                   ' Index 0 means income. It is stored as InOut -1, as the 甲 assertion shows;
                   ' index 1 is stored as 0.
                   d.rdInOut.SelectedIndex = If(income, 0, 1)
                   d.clTypeDefault.Text = sum
                   d.memoType.Text = memo
                   d.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>In 维护费用类型: selects the named row, then sets the given fields (Nothing leaves one) and clicks the button.</summary>
    Private Shared Function EditType(ByVal row As String, ByVal button As String, Optional ByVal name As String = Nothing, Optional ByVal income As Object = Nothing, Optional ByVal sum As String = Nothing, Optional ByVal memo As String = Nothing) As Action(Of Form)
        ' The row is selected before any field is set, because selecting a row loads that type
        ' into the fields. In the maintain test, selecting 餐饮 shows 餐饮|1|8|早, so values set
        ' earlier would be overwritten.
        Return Sub(f)
                   Dim d As frmCreateType = CType(f, frmCreateType)
                   For Each it As ListViewItem In d.lvType.Items
                       ' Column 1 holds the type name; Text is blank. If no row matches, nothing
                       ' is selected, and 修改 or 删除 then show the "please select" warning.
                       If it.SubItems(1).Text = row Then it.Selected = True
                   Next
                   If name IsNot Nothing Then d.txtTypeName.Text = name
                   ' Income is an Object, so Nothing leaves the radio group as loaded while a
                   ' boxed Boolean picks 0 or 1.
                   If income IsNot Nothing Then d.rdInOut.SelectedIndex = If(CBool(income), 0, 1)
                   If sum IsNot Nothing Then d.clTypeDefault.Text = sum
                   If memo IsNot Nothing Then d.memoType.Text = memo
                   Ui.Click(f, button)
               End Sub
    End Function

    ''' <summary>
    ''' txtPassword1 takes the old password, and txtPassword2 and txtPassword3 take the new password
    ''' and its repeat. Seen records the name and style the dialog opened with, before anything is
    ''' typed.
    ''' </summary>
    Private Shared Function EditUser(ByVal old As String, ByVal name As String, ByVal pw1 As String, ByVal pw2 As String, Optional ByVal look As String = Nothing, Optional ByVal remember As Boolean = False, Optional ByVal seen As List(Of String) = Nothing) As Action(Of Form)
        Return Sub(f)
                   Dim d As frmEditUser = CType(f, frmEditUser)
                   If seen IsNot Nothing Then seen.Add(d.txtUser.Text & "|" & d.cmbStyle.Text)
                   d.txtPassword1.Text = old
                   d.txtUser.Text = name
                   d.txtPassword2.Text = pw1
                   d.txtPassword3.Text = pw2
                   If look IsNot Nothing Then d.cmbStyle.Text = look
                   d.chkPwd.Checked = remember
                   d.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The new-type dialog is reached five ways: the main-menu bar item, the tool bar item,
    ''' menuAddAccountType, 新建 inside the maintain dialog, and the type combo of the new
    ''' ledger-entry dialog. Each save is answered with "Yes" to confirm and "OK" to close the
    ''' success message.
    ''' </summary>
    <Fact> Public Sub NewTypeFromMenuToolBarContextMenuAndMaintainButton()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   m = Program.OpenMain()
                   Bar(m, "ibtnAddAccountType")
                   Bar(m, "ibtnAddAccountType", True)
                   m.menuAddAccountType.PerformClick()
                   m.btnEditType.PerformClick()
                   m.btnCreateAccount.PerformClick()
               End Sub, Program.Login(), AddType("甲", True, "1,012.5", "备注"), "Yes", "OK", AddType("乙"), "Yes", "OK", AddType("丙"), "Yes", "OK",
               Act(Sub(f) Ui.Click(f, "新建")), AddType("丁"), "Yes", "OK", Act(Sub(f) Ui.Click(f, "关闭")),
               Act(Sub(f)
                       Dim d As frmCreateAccountItem = CType(f, frmCreateAccountItem)
                       d.cmbAccountType.SelectedIndex = d.cmbAccountType.FindStringExact("甲")
                       ' The new ledger-entry dialog picks up 甲's image 0 and its default sum,
                       ' "1,012.5" typed and shown as 1012.5.
                       seen.Add(CType(d.cmbAccountType.SelectedItem, ImageComboBoxItem).ImageIndex & "|" & d.clAccountSum.Text)
                       Ui.Click(f, "btnCancle")
                   End Sub))
        Assert.Equal({"0|1012.5"}, seen.ToArray())
        ' The four new types join the 9 stock ones in their income or expense group.
        Assert.Equal("0其他收入,0奖金,0工资,0甲,1丁,1丙,1乙,1交通,1住房,1其他支出,1购物,1通讯,1餐饮", Types(m))
        Assert.Equal("-1|1012.5|备注", Sql("SELECT InOut || '|' || TypeDefault || '|' || TypeMemo FROM Type WHERE TypeName = '甲'"))
        Assert.Equal("0|0|", Sql("SELECT InOut || '|' || TypeDefault || '|' || TypeMemo FROM Type WHERE TypeName = '丁'"))
        ' One success message for each of the four saves.
        Assert.Equal(4, Ui.Messages.FindAll(Function(s) s = "新费用类型属性已经创建成功！").Count)
    End Sub

    ''' <summary>
    ''' After each refused attempt, "OK" closes the error and the same dialog is answered again with
    ''' the next AddType. Its title therefore reappears in Messages between errors, and 取消 finally
    ''' closes it.
    ''' </summary>
    <Fact> Public Sub NewTypeRefusesEmptyOrUsedNameTooMuchMoneyAndLongMemo()
        Dim m As frmMain = Nothing
        Ui.Run(Sub()
                   m = Program.OpenMain()
                   m.menuAddAccountType.PerformClick()
               End Sub, Program.Login(), AddType(""), "OK", AddType("餐饮"), "OK", AddType("甲", False, "100000000000"), "OK",
               AddType("甲", False, "-99999999999", New String("x"c, 2000)), "OK", Act(Sub(f) Ui.Click(f, "取消")))
        ' The fourth attempt is refused with the memo message, not the amount message.
        Assert.Equal({"用户登录", "添加新费用类型", "请输入费用类型名称！", "添加新费用类型", "该费用类型已经存在，请重新设置！", "添加新费用类型",
                      "哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！", "添加新费用类型", "备注文字过长！", "添加新费用类型"}, Ui.Messages.ToArray())
        ' Nothing was added, so the table still holds the 9 stock types and the combo matches it.
        Assert.Equal("9", Sql("SELECT count(*) FROM Type"))
        Assert.Equal(9, m.cmbAccountType.Properties.Items.Count)
    End Sub

    ''' <summary>
    ''' Three maintain dialogs are opened, from the bar item, the tool bar and the menu, and closed
    ''' in turn by the three close replies. The first is also answered twice more: once for the
    ''' edit, and once for the delete after its messages.
    ''' </summary>
    <Fact> Public Sub MaintainTypesListsSelectsEditsAndDeletes()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Dim close As Action(Of Form) = Sub(f) Ui.Click(f, "关闭")
        Ui.Run(Sub()
                   ' Gives 餐饮 a non-zero default and a memo, so loading the row into the fields is
                   ' visible.
                   m = Program.OpenMain(Entries, "UPDATE Type SET TypeDefault = 8, TypeMemo = '早' WHERE TypeName = '餐饮'")
                   Bar(m, "ibtnEditAccountType")
                   Bar(m, "ibtnEditAccountType", True)
                   m.menuCreateAccountType.PerformClick()
               End Sub, Program.Login(),
               Act(Sub(f)
                       Dim d As frmCreateType = CType(f, frmCreateType)
                       For Each it As ListViewItem In d.lvType.Items
                           ' Records the image index, the bracketed Text and the name. Expense
                           ' rows come first with an empty Text, and income rows have a single
                           ' space.
                           seen.Add(it.ImageIndex & "[" & it.Text & "]" & it.SubItems(1).Text)
                       Next
                       ' Index 5 is 餐饮 in the listed order.
                       d.lvType.Items(5).Selected = True
                       seen.Add(d.txtTypeName.Text & "|" & d.rdInOut.SelectedIndex & "|" & d.clTypeDefault.Text & "|" & d.memoType.Text)
                       ' Runs the edit reply directly on this form. Its "Yes" and "OK" then come
                       ' from the queue.
                       EditType("餐饮", "修改", "吃饭", True, "15", "午")(f)
                   End Sub), "Yes", "OK",
               EditType("交通", "删除"), "Yes", "OK", close, close, close)
        Assert.Equal("1[]交通,1[]住房,1[]其他支出,1[]购物,1[]通讯,1[]餐饮,0[ ]其他收入,0[ ]奖金,0[ ]工资,餐饮|1|8|早", String.Join(",", seen))
        Assert.Equal({"用户登录", "配置费用列表", "您是否确定要修改该费用类型属性？", "该费用类型属性已经修改成功！", "配置费用列表",
                      "您是否确定要删除该费用类型记录？请注意原先属于该费用类型的所有帐务记录会随之被清除！", "该费用类型属性已被删除！", "配置费用列表",
                      "配置费用列表", "配置费用列表"}, Ui.Messages.ToArray())
        ' 吃饭 was saved as income, so it moved into the image-0 group. 交通 is gone.
        Assert.Equal("0其他收入,0吃饭,0奖金,0工资,1住房,1其他支出,1购物,1通讯", Types(m))
        Dim rows As New List(Of String)
        For Each it As ListViewItem In m.lvAccount.Items
            ' Per entry: image index, Text, and column 2, here the type name, so the rows read
            ' like "0吃饭20".
            rows.Add(it.ImageIndex & it.Text & it.SubItems(2).Text)
        Next
        Assert.Equal("0吃饭20,0工资50", String.Join(",", rows))
        Assert.Equal("-1|15|午", Sql("SELECT InOut || '|' || TypeDefault || '|' || TypeMemo FROM Type WHERE TypeName = '吃饭'"))
        ' 交通 is gone, and the 30 entry of its type went with it, leaving 2 of the 3 entries.
        Assert.Equal("0|2", Sql("SELECT (SELECT count(*) FROM Type WHERE TypeName = '交通') || '|' || count(*) FROM Account"))
    End Sub

    ''' <summary>
    ''' With nothing selected, 修改 and 删除 each warn. Renaming 餐饮 to another type's name is refused,
    ''' but keeping its own name while changing the memo is accepted.
    ''' </summary>
    <Fact> Public Sub MaintainTypesNeedsASelectionAndRefusesAnotherTypesName()
        Ui.Run(Sub() Program.OpenMain().btnEditType.PerformClick(),
               Program.Login(), Act(Sub(f) Ui.Click(f, "修改")), "OK", Act(Sub(f) Ui.Click(f, "删除")), "OK",
               EditType("餐饮", "修改", "交通"), "OK", EditType("餐饮", "修改", "餐饮", Nothing, Nothing, "改"), "Yes", "OK",
               Act(Sub(f) Ui.Click(f, "关闭")))
        Assert.Equal({"用户登录", "配置费用列表", "请选择要修改的费用类型！", "配置费用列表", "请选择要删除的费用类型！", "配置费用列表",
                      "该费用类型已经存在，请重新设置！", "配置费用列表", "您是否确定要修改该费用类型属性？", "该费用类型属性已经修改成功！", "配置费用列表"}, Ui.Messages.ToArray())
        ' Still exactly one 餐饮 row, now with memo 改.
        Assert.Equal("1|改", Sql("SELECT count(*) || '|' || group_concat(TypeMemo) FROM Type WHERE TypeName IN ('餐饮')"))
    End Sub
    ' A Chinese password is told apart from another of the same length.
    <Fact> Public Sub EditUserSavesNameLookAndPasswordForTheNextLogin()
        Dim m As frmMain = Nothing
        Dim seen As New List(Of String)
        Dim xml As String = Path.Combine(Program.Folder, "UserInfo.xml")
        Ui.Run(Sub()
                   m = Program.OpenMain()
                   Bar(m, "ibtnEditUser")
                   ' Bar returns only after the modal edit dialog closes, so the XML read here is
                   ' the one written by that save with remember set.
                   seen.Add(File.ReadAllText(xml))
                   CloseDB()
                   ' A second main window, after closing the database as OpenMain does. Its logins
                   ' are answered by the last three Login replies, and the old admin/admin and the
                   ' wrong 口令 are both refused.
                   m = New frmMain
                   m.Show()
                   seen.Add(m.barManager1.GetController().PaintStyleName & "|" & m.iLoginStatus.Caption)
               End Sub, Program.Login(), EditUser("admin", "小林", "密码", "密码", "Office2003", True, seen), "OK",
               Program.Login(), "OK", Program.Login("小林", "口令"), "OK", Program.Login("小林", "密码"))
        Assert.Equal("admin|WindowsXP", seen(0))
        Assert.Contains("<AutoLogin>True</AutoLogin>", seen(1))
        Assert.Contains("<Name>小林</Name>", seen(1))
        Assert.Contains("<PassWord>" & New MD5().GetMD5("密码") & "</PassWord>", seen(1))
        ' The saved look is applied at start, and the login counter for the renamed user shows its
        ' second login.
        Assert.Equal("Office2003|欢迎小林的第2次登录", seen(2))
        Assert.Equal({"用户登录", "维护帐号", "帐号信息已经更改成功！", "用户登录", "用户名、密码不正确，请重试！", "用户登录", "用户名、密码不正确，请重试！", "用户登录"}, Ui.Messages.ToArray())
        Assert.Equal("小林|" & New MD5().GetMD5("密码") & "|Office2003", Sql("SELECT UserName || '|' || UserPassword || '|' || UserLookAndFeel FROM Admin"))
    End Sub

    ''' <summary>
    ''' The invalid edits are given in the order the dialog checks them: empty old password, empty
    ''' name, quote in the name, mismatched new passwords, wrong old password. Each is dismissed
    ''' with "OK" before the next.
    ''' </summary>
    <Fact> Public Sub EditUserChecksOldPasswordNewPasswordsAndName()
        Dim xml As String = Path.Combine(Program.Folder, "UserInfo.xml")
        Dim before As String = Nothing
        Ui.Run(Sub()
                   Dim m As frmMain = Program.OpenMain()
                   before = File.ReadAllText(xml)
                   Bar(m, "ibtnEditUser")
               End Sub, Program.Login("admin", "admin", True), EditUser("", "admin", "", ""), "OK", EditUser("admin", "", "", ""), "OK",
               EditUser("admin", "a'b", "", ""), "OK", EditUser("admin", "admin", "x", "y"), "OK", EditUser("bad", "admin", "", ""), "OK",
               EditUser("admin", "林", "", "", "OfficeXP"), "OK")
        Assert.Equal({"用户登录", "维护帐号", "请输入原密码！", "维护帐号", "请输入新用户名！", "维护帐号", "用户名中不能含有单引号！", "维护帐号",
                      "请确认两次输入的新密码是否一致！", "维护帐号", "您输入的原密码不正确，请重新确认！", "维护帐号", "帐号信息已经更改成功！"}, Ui.Messages.ToArray())
        ' The last edit leaves both new-password boxes empty and is accepted, keeping the old
        ' password hash.
        Assert.Equal("林|" & New MD5().GetMD5("admin") & "|OfficeXP", Sql("SELECT UserName || '|' || UserPassword || '|' || UserLookAndFeel FROM Admin"))
        Assert.Contains("<AutoLogin>True</AutoLogin>", before)
        ' Saving with remember off rewrites UserInfo.xml: AutoLogin becomes False, the name
        ' becomes 林, and the stored password element becomes empty.
        Assert.Equal(before.Replace("True", "False").Replace("admin", "林").Replace("<PassWord>" & New MD5().GetMD5("admin") & "</PassWord>", "<PassWord />"), File.ReadAllText(xml))
    End Sub

    <Fact> Public Sub PaintStyleItemsSwitchTheLookAndTheSavedLookIsAppliedAtStart()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Dim m As frmMain = Program.OpenMain("UPDATE Admin SET UserLookAndFeel = 'OfficeXP'")
                   ' Records the bar manager's paint style, the paint-style item's hint, and
                   ' either the menu's gradient end colour name or, for a non-professional
                   ' renderer, the renderer's type name.
                   Dim look As Action = Sub()
                                            Dim r As ToolStripRenderer = m.MainMenuStrip.Renderer
                                            seen.Add(m.barManager1.GetController().PaintStyleName & "|" & m.iPaintStyle.Hint & "|" &
                                                     If(TypeOf r Is ToolStripProfessionalRenderer, CType(r, ToolStripProfessionalRenderer).ColorTable.MenuStripGradientEnd.Name, r.GetType().Name))
                                        End Sub
                   ' Before any click, the style saved in Admin is already applied, while the hint
                   ' is still empty.
                   look()
                   For Each name As String In {"ipsWXP", "ipsO2K", "ipsOXP", "ipsO3"}
                       Bar(m, name)
                       look()
                   Next
                   ' Tool bar link of the same item, to show it switches the look like the menu
                   ' link.
                   Bar(m, "ipsWXP", True)
                   look()
               End Sub, Program.Login())
        Assert.Equal({"OfficeXP||ControlLight", "WindowsXP|WindowsXP|ToolStripSystemRenderer", "Office2000|Office2000|Control", "OfficeXP|OfficeXP|ControlLight",
                      "Office2003|Office2003|ff87ade4", "WindowsXP|WindowsXP|ToolStripSystemRenderer"}, seen.ToArray())
    End Sub
End Class
