' Runs the main window of a bookkeeping program. It allows only one running copy, asks the user to
' log in, and then keeps two lists of account books, a combo of account types and a list view of
' entries in step with an OleDb database. imglistAccountBook shows the book names. listBalance is
' bound to the same AccountBook rows in the same order and supplies each book's AccountBookID and
' IsBalance, so handlers check the index in one list and read the value from the other.
' strAccountSql holds the last query used to fill lvAccount; each edit, delete or dialog refresh
' runs it again, so an active filter survives. initAccountBook and initAccountType rebuild only
' when their boolDeal flags were set to True beforehand.
#Region " Namespaces importados "

Imports System.Data.OleDb
Imports System.Threading

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Sub Main: 入口程序 "

    ''' <summary>
    ''' Sub Main: 入口程序
    ''' </summary>
    ''' <remarks>
    ''' Sub Main: 入口程序
    ''' </remarks>
    <STAThread()> _
    Shared Sub Main(ByVal CmdArgs() As String)
        ' The Mutex constructor sets bCreatedNew to True only when this process created the named
        ' mutex; with initiallyOwned True, that process also owns it.
        Dim bCreatedNew As Boolean
        Dim myMutex As New System.Threading.Mutex(True, "my", bCreatedNew)
        ' A second copy finds the mutex already there, shows the message and returns without
        ' opening any window.
        If bCreatedNew Then
            System.Windows.Forms.Application.Run(New frmMain)
            ' Run blocks until the main form closes. Releasing the mutex afterwards also keeps
            ' myMutex referenced for the whole session.
            myMutex.ReleaseMutex()
        Else
            System.Windows.Forms.MessageBox.Show("本程序只允许同时运行一个")
        End If
    End Sub

#End Region

#Region " frmMain_Load: 初始化程序 "

    ''' <summary>
    ''' frmMain_Load: 初始化程序
    ''' </summary>
    ''' <remarks>
    ''' frmMain_Load: 初始化程序
    ''' </remarks>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The database is opened first because every later step here reads through DoSQLReader or
        ' CreateDataView. frmMain_Closing is where it is closed again.
        OpenDB()                        '打开数据库

        ' The login dialog is modal, so Load waits until it closes before checking the outcome.
        Dim frm As New frmLogin         '显示登录窗口
        frm.ShowDialog()

        ' If boolEnter is still False, End stops the whole process at once and the main window
        ' never appears.
        If boolEnter = False Then End   '判断登陆是否成功

        Me.Text = strProductName & " " & strVersion         '设置窗口标题

        ' The status window stays up while the book and type lists load. It is closed before the
        ' query choice below.
        Dim staForm As New frmStatus    '状态窗口

        staForm.Show("系统初始化中……")

        staForm.ShowMessage("设置默认外观")

        Me.barManager1.GetController.PaintStyleName = strLookAndFeel

        staForm.ShowMessage("设置底部状态栏显示信息")      '设置底部状态栏显示信息

        iCopyright.Caption = strAuthor & "   " & strUrl & "  " & strEmail
        iLoginStatus.Caption = "欢迎" & strUserName & "的第" & intLoginTimes.ToString & "次登录"

        staForm.ShowMessage("列出所有记帐簿")
        ' initAccountBook returns at once unless this flag is True and clears it when done. The
        ' flag must therefore be set before each call that should rebuild the lists.
        ' boolDealAccountType and initAccountType below work the same way.
        boolDealAccountBook = True          '列出所有记帐簿
        initAccountBook()

        staForm.ShowMessage("读取所有费用类型")
        boolDealAccountType = True          '读取所有费用类型
        initAccountType()

        staForm.Close()

        '决定费用列表显示的内容
        If Me.listBalance.SelectedIndex >= 0 Then

            ' strAccountSql is the query that later refreshes reuse. With book ID 3 selected it
            ' becomes Select * From viewAccountDetail where AccountBookID = 3 Order By AccountDate
            ' DESC,AccountID DESC. Load itself does not fill lvAccount.
            strAccountSql = "Select * From viewAccountDetail where AccountBookID = " & Me.listBalance.SelectedValue.ToString & " Order By AccountDate DESC,AccountID DESC"

        Else

            ' With no book selected, the query covers the entries of every book, newest date first
            ' and, within a date, highest AccountID first.
            strAccountSql = "Select * From viewAccountDetail Order By AccountDate DESC,AccountID DESC"

        End If

    End Sub

#End Region

#Region " frmMain_Closing: > 程序退出处理 "

    ''' <summary>
    ''' frmMain_Closing: > 程序退出处理
    ''' </summary>
    ''' <remarks>
    ''' frmMain_Closing: > 程序退出处理
    ''' </remarks>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        '确认是否退出
        If MsgBox("您是否要真的退出？", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question, "关闭") = MsgBoxResult.Ok Then

            ' The database is closed only when the user confirms with OK; the form then goes on to
            ' close.
            CloseDB()       '关闭数据库

        Else

            ' Cancelling the event keeps the form, and its database connection, open.
            e.Cancel = True

        End If

    End Sub

#End Region

#Region " initAccountBook: 初始化记帐簿列表 (在ImageList中显示) "

    ''' <summary>
    ''' initAccountBook: 初始化记帐本列表
    ''' </summary>
    ''' <remarks>
    ''' initAccountBook: 初始化记帐本列表
    ''' </remarks>
    Private Sub initAccountBook()

        ' Unless a caller set boolDealAccountBook to True, nothing is rebuilt and the current
        ' lists and selection stay as they are.
        If boolDealAccountBook = False Then

            boolDealAccountBook = False

            Exit Sub

        End If

        Dim cntTmp As Short

        ' The items are cleared so that a rebuild does not append rows to the previous contents.
        Me.imglistAccountBook.Items.Clear()

        ' This ORDER BY must stay equal to the one in initListBalance. Both lists then hold
        ' the same books at the same positions. Every handler that checks
        ' imglistAccountBook.SelectedIndex but reads listBalance.SelectedValue relies on that.
        Dim strSql As String

        '创建SELECT命令配置
        strSql = "Select * From AccountBook Order by IsBalance DESC,AccountBookID Desc"

        Dim readAccountBookSet As OleDbDataReader

        readAccountBookSet = DoSQLReader(strSql)

        ' 循环插入imglistAccountBook控件
        While readAccountBookSet.Read
            '根据IsBalance的结果, 选择不同的图标
            If CBool(readAccountBookSet("IsBalance")) = True Then
                ' Books whose IsBalance is True get image index 7 and the rest get index 6; the
                ' item text is AccountBookName.
                Me.imglistAccountBook.Items.AddRange(New Global.DevExpress.XtraEditors.Controls.ImageListBoxItem() {New Global.DevExpress.XtraEditors.Controls.ImageListBoxItem(readAccountBookSet("AccountBookName"), 7)})
            Else
                Me.imglistAccountBook.Items.AddRange(New Global.DevExpress.XtraEditors.Controls.ImageListBoxItem() {New Global.DevExpress.XtraEditors.Controls.ImageListBoxItem(readAccountBookSet("AccountBookName"), 6)})
            End If
        End While

        ' The reader is read to the end and closed, and only then is listBalance rebound through
        ' initListBalance.
        readAccountBookSet.Close()

        '利用DataView, 将AccountBookId插入记帐本
        initListBalance()

        '如果根据AccountBookID找到了listBalance所指向的索引就写在这里
        '使帐本列表(imglistAccountBook)与记帐本选择(listBalance)同步
        For cntTmp = 0 To Me.listBalance.Items.Count - 1   ' imglistAccountBook 和 Me.listBalance是相同的内容(都是AccountBook表的记帐本名称)

            ' The loop selects each listBalance row in turn to read its AccountBookID through
            ' SelectedValue, clearing the same index in imglistAccountBook. Example: books in
            ' order with IDs 5, 9, 2 and intAccountBook 9. Index 0 reads 5 and moves on; index 1
            ' reads 9, selects imglistAccountBook item 1 and stops.
            Me.imglistAccountBook.SetSelected(cntTmp, False)

            Me.listBalance.SetSelected(cntTmp, True)

            ' intAccountBook holds the default book's ID. When no row matches, the loop ends with
            ' listBalance on the last row and with nothing selected in imglistAccountBook by the
            ' loop.
            If Me.listBalance.SelectedValue = intAccountBook Then

                Me.imglistAccountBook.SetSelected(cntTmp, True)

                Exit For

            End If

        Next

        ' The imglistAccountBook index is copied back so both lists end on the same row. In the
        ' no-match case, listBalance follows whatever selection imglistAccountBook has.
        Me.listBalance.SelectedIndex = imglistAccountBook.SelectedIndex

        ' The flag is cleared so the next call does nothing unless a caller sets it again.
        boolDealAccountBook = False

    End Sub

#End Region

#Region " initListBalance: 列出记帐本(listBalance) "

    ''' <summary>
    ''' initListBalance: 列出记帐本(listBalance)
    ''' </summary>
    ''' <remarks>
    ''' initListBalance: 列出记帐本(listBalance)
    ''' </remarks>
    Private Sub initListBalance()

        ' CreateDataView receives the table name, the ordering and an always-true Where condition,
        ' so every AccountBook row is included.
        Dim dvAccountBook As New DataView

        dvAccountBook = CreateDataView( _
                        "AccountBook", _
                        "Order by IsBalance DESC, AccountBookID Desc", _
                        "Where 1=1")

        With listBalance

            .DataSource = dvAccountBook
            ' With DisplayMember set to IsBalance, listBalance.Text reads True or False for the
            ' chosen book; imglistAccountBook_SelectedIndexChanged uses this to lock or unlock
            ' editing. ValueMember supplies the AccountBookID that handlers pass to queries and
            ' dialogs.
            .DisplayMember = "IsBalance"
            .ValueMember = "AccountBookID"

        End With

    End Sub

#End Region

#Region " initAccountType: 初始化费用类型 "

    ''' <summary>
    ''' initAccountType: 初始化费用类型
    ''' </summary>
    ''' <remarks>
    ''' initAccountType: 初始化费用类型
    ''' </remarks>
    Private Sub initAccountType()

        ' This is the same guard as in initAccountBook: the combo is rebuilt only after
        ' boolDealAccountType has been set to True.
        If boolDealAccountType = False Then

            boolDealAccountType = False

            Exit Sub

        End If

        ' The combo is cleared first so that it holds only the rows read now.
        Me.cmbAccountType.Properties.Items.Clear()

        Dim dataReader As OleDbDataReader

        Dim strSQL As String

        '创建SELECT命令配置
        strSQL = "Select * From Type Order By InOut,TypeName"

        ' Rows come grouped by InOut and, within each group, ordered by TypeName.
        dataReader = DoSQLReader(strSQL)

        '循环插入控件
        While dataReader.Read

            ' Each item carries TypeName as its text and TypeID as its value, so
            ' cmbAccountType.Value yields the TypeID that btnUpdateAccount_Click writes. InOut
            ' True uses image index 0; False uses 1.
            If CBool(dataReader("InOut")) = True Then

                Me.cmbAccountType.Properties.Items.AddRange(New Object() { _
                    New Global.DevExpress.XtraEditors.Controls.ImageComboBoxItem( _
                        CStr(dataReader("TypeName")), _
                        dataReader("TypeID"), 0)})

            Else

                Me.cmbAccountType.Properties.Items.AddRange(New Object() { _
                    New Global.DevExpress.XtraEditors.Controls.ImageComboBoxItem( _
                        CStr(dataReader("TypeName")), _
                        dataReader("TypeID"), 1)})

            End If

        End While

        dataReader.Close()

        ' The flag is cleared so later calls skip the rebuild until it is set again.
        boolDealAccountType = False

    End Sub

#End Region

#Region " initListView: 列出费用列表 (默认格式是lvAccount A) "

    ''' <summary>
    ''' initListView: 列出费用列表
    ''' </summary>
    ''' <param name="strSql">执行的SQL语法</param>
    ''' <remarks>
    ''' initListView: 列出费用列表
    ''' </remarks>
    Private Sub initListView(ByVal strSql As String)

        ' The list view is emptied and refilled entirely from strSql, so any query that returns
        ' viewAccountDetail's columns can be passed in.
        Me.lvAccount.Items.Clear()

        Dim rs As OleDbDataReader

        rs = DoSQLReader(strSql)

        While rs.Read()

            ' Columns per row: 0 TypeName (the item text), 1 date as yyyy-MM-dd, 2 amount, 3 memo,
            ' 4 an empty placeholder, 5 TypeID, 6 AccountID. lvAccount_SelectedIndexChanged reads
            ' these positions, so their order must not change.
            If CBool(rs("InOut")) = True Then
                Dim glvm As New ListViewItem(rs("TypeName").ToString(), 0)

                glvm.SubItems.Add(Format(rs("AccountDate"), "yyyy-MM-dd"))

                glvm.SubItems.Add(rs("AccountSum"))

                glvm.SubItems.Add(rs("AccountMemo").ToString())

                glvm.SubItems.Add("")

                glvm.SubItems.Add(rs("TypeID").ToString())

                glvm.SubItems.Add(rs("AccountID").ToString())

                Me.lvAccount.Items.AddRange(New ListViewItem() {glvm})

            Else
                ' Rows whose InOut is False use image 1 and show the amount negated; a stored
                ' AccountSum of 25.5 appears as -25.5.
                Dim glvm As New ListViewItem(rs("TypeName").ToString(), 1)

                glvm.SubItems.Add(Format(rs("AccountDate"), "yyyy-MM-dd"))

                glvm.SubItems.Add((-1) * rs("AccountSum"))

                glvm.SubItems.Add(rs("AccountMemo").ToString())

                glvm.SubItems.Add("")

                glvm.SubItems.Add(rs("TypeID").ToString())

                glvm.SubItems.Add(rs("AccountID").ToString())

                Me.lvAccount.Items.AddRange(New ListViewItem() {glvm})

            End If

        End While

        ' The reader is closed after the last row so that it does not stay open between refreshes.
        rs.Close()

    End Sub

#End Region

#Region " imglistAccountBook_SelectedIndexChanged: 记帐本选择发生改变 "

    ''' <summary>
    ''' imglistAccountBook_SelectedIndexChanged: 记帐本选择发生改变
    ''' </summary>
    ''' <remarks>
    ''' imglistAccountBook_SelectedIndexChanged: 记帐本选择发生改变
    ''' </remarks>
    Private Sub imglistAccountBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles imglistAccountBook.SelectedIndexChanged

        ' A new book selection resets the entry fields. Clearing txtTmpAccountID means update and
        ' delete refuse to act until an entry is picked again.
        dtAccountDate.DateTime = Now()

        clAccountSum.Text = ""

        memoAccount.Text = ""

        cmbAccountType.SelectedIndex = -1

        txtTmpAccountID.Text = ""

        ' This relies on both lists holding the same books in the same order, so the same index
        ' gives the matching AccountBookID in listBalance.
        Me.listBalance.SelectedIndex = Me.imglistAccountBook.SelectedIndex

        ' With no selection, SelectedValue is not numeric, so the list, the query and the control
        ' states are left untouched.
        If IsNumeric(listBalance.SelectedValue) Then

            Dim staForm As frmStatus

            staForm = New frmStatus

            staForm.Show("数据读取中……")

            ' The query is stored in strAccountSql so that later edits, deletes and dialog
            ' refreshes reload this book's entries. Book ID 5 gives Select * From
            ' viewAccountDetail Where AccountBookID = 5 Order By AccountDate DESC,AccountID DESC.
            strAccountSql = "Select * From viewAccountDetail Where AccountBookID = " _
                                    & listBalance.SelectedValue.ToString & " Order By AccountDate DESC,AccountID DESC"

            initListView(strAccountSql)

            staForm.Close()

            ' listBalance.Text is the book's IsBalance value. True disables every editing control
            ' and menu for the book, False enables them again, and any other text leaves their
            ' states as they were.
            If listBalance.Text = "True" Then

                dtAccountDate.Enabled = False

                cmbAccountType.Enabled = False

                clAccountSum.Enabled = False

                memoAccount.Enabled = False

                btnUpdateAccount.Enabled = False

                btnDeleteAccount.Enabled = False

                btnCreateAccount.Enabled = False

                btnDefaultAccountBook.Enabled = False

                ibtnCreateAccount.Enabled = False

                menuSetDefault.Enabled = False

                menuAddAccountDetail.Enabled = False

                menuDelAccountDetail.Enabled = False

            ElseIf listBalance.Text = "False" Then

                dtAccountDate.Enabled = True

                cmbAccountType.Enabled = True

                clAccountSum.Enabled = True

                memoAccount.Enabled = True

                btnUpdateAccount.Enabled = True

                btnDeleteAccount.Enabled = True

                btnCreateAccount.Enabled = True

                btnDefaultAccountBook.Enabled = True

                ibtnCreateAccount.Enabled = True

                menuSetDefault.Enabled = True

                menuAddAccountDetail.Enabled = True

                menuDelAccountDetail.Enabled = True

            End If

        End If

    End Sub

#End Region

#Region " lvAccount_SelectedIndexChanged -> 显示到输入行 "

    ''' <summary>
    ''' lvAccount_SelectedIndexChanged -> 显示到输入行
    ''' </summary>
    ''' <remarks>
    ''' lvAccount_SelectedIndexChanged -> 显示到输入行
    ''' </remarks>
    Private Sub lvAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAccount.SelectedIndexChanged

        Dim lvItem As ListViewItem

        Dim cntTmp As Short

        ' Only the first selected item whose type name is found in cmbAccountType gets copied,
        ' because the match below leaves the handler.
        For Each lvItem In Me.lvAccount.SelectedItems

            Me.dtAccountDate.DateTime = lvItem.SubItems.Item(1).Text

            ' The amount field always receives the magnitude: a displayed -25.5 becomes 25.5, and
            ' 0 goes through the negation and stays 0.
            If lvItem.SubItems.Item(2).Text > 0 Then

                Me.clAccountSum.Text = lvItem.SubItems.Item(2).Text

            Else

                Me.clAccountSum.Text = lvItem.SubItems.Item(2).Text * -1

            End If

            Me.memoAccount.Text = lvItem.SubItems.Item(3).Text

            ' The AccountID from column 6 goes into txtTmpAccountID, which is the key that update
            ' and delete use.
            Me.txtTmpAccountID.Text = lvItem.SubItems.Item(6).Text

            ' The combo is matched by the type name text, not by the TypeID in column 5. If no
            ' item matches, the combo keeps its previous selection.
            For cntTmp = 0 To Me.cmbAccountType.Properties.Items.Count - 1

                If Me.cmbAccountType.Properties.Items(cntTmp).ToString = lvItem.SubItems.Item(0).Text Then

                    Me.cmbAccountType.SelectedIndex = cntTmp

                    Exit Sub

                End If

            Next

        Next

    End Sub

#End Region

#Region " btnSearch_Click -> 查询按钮被单击事件 "

    ''' <summary>
    ''' btnSearch_Click -> 查询按钮被单击事件
    ''' </summary>
    ''' <remarks>
    ''' btnSearch_Click -> 查询按钮被单击事件
    ''' </remarks>
    Private Sub ibtnSearch_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnSearch.ItemClick

        ' A book is required because the query below is always limited to listBalance's selected
        ' AccountBookID.
        If Me.imglistAccountBook.SelectedIndex < 0 Then

            MessageBox.Show("请选择要查询的记帐本！")

            Exit Sub

        End If

        ClearDetail()

        '组合Where部分
        Dim strWhere As String

        ' The Where clause starts with either an InOut condition or the always-true 1=1, so each
        ' later part can simply begin with And.
        If Me.barAccountType.EditValue = "收入" Then
            strWhere = " Where InOut = True"
        ElseIf Me.barAccountType.EditValue = "支出" Then
            strWhere = " Where Inout = False"
        Else
            strWhere = " Where 1=1"
        End If

        ' Date bounds are added only when the bar fields are not empty, and they are wrapped in #
        ' to form date literals in the query.
        If Len(Me.barFromDate.EditValue) > 0 Then
            strWhere = strWhere & " And AccountDate >= #" & Me.barFromDate.EditValue & "#"
        End If

        If Len(Me.BarToDate.EditValue) > 0 Then
            strWhere = strWhere & " And AccountDate <= #" & Me.BarToDate.EditValue & "#"
        End If

        ' The trailing space keeps the book ID apart from Order By, which is appended with no
        ' leading space. Example: expense type, no dates and book 5 give Select * From
        ' viewAccountDetail Where Inout = False And AccountBookID = 5 Order By AccountDate
        ' DESC,AccountID DESC.
        strWhere = strWhere & " And AccountBookID = " & Me.listBalance.SelectedValue.ToString & " "

        ' The query is saved in strAccountSql so that refreshes after edits or deletes keep this
        ' filter.
        strAccountSql = "Select * From viewAccountDetail" & strWhere & "Order By AccountDate DESC,AccountID DESC"

        initListView(strAccountSql)

    End Sub

#End Region

#Region " lvAccount_ColumnClick 列头排序 "

    ''' <summary>
    ''' lvAccount_ColumnClick 列头排序
    ''' </summary>
    ''' <remarks>
    ''' lvAccount_ColumnClick 列头排序
    ''' </remarks>
    Private Sub lvAccount_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvAccount.ColumnClick

        ' 确定已经被排序的列
        If (e.Column <> sortColumn) Then

            ' 设置要被排序的列
            sortColumn = e.Column

            ' 默认按升序排序
            lvAccount.Sorting = System.Windows.Forms.SortOrder.Ascending

        Else

            ' 确定排序顺序
            If lvAccount.Sorting = System.Windows.Forms.SortOrder.Ascending Then

                ' sortColumn remembers the last clicked column, so clicking the same header again
                ' switches between ascending and descending.
                lvAccount.Sorting = System.Windows.Forms.SortOrder.Descending

            Else

                lvAccount.Sorting = System.Windows.Forms.SortOrder.Ascending

            End If

        End If

        ' 执行排序
        lvAccount.Sort()

        ' 设置排列专用列
        lvAccount.ListViewItemSorter = New ListViewItemComparer(e.Column, lvAccount.Sorting)

    End Sub

#End Region

#Region " menuAddAccountBook_Click: 增加帐本主菜单 "

    ''' <summary>
    ''' menuAddAccountBook_Click: 增加帐本主菜单
    ''' </summary>
    ''' <remarks>
    ''' menuAddAccountBook_Click: 增加帐本主菜单
    ''' </remarks>
    Private Sub menuAddAccountBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAddAccountBook.Click

        ' The dialog is modal. Afterwards initAccountBook rebuilds the book lists only if
        ' boolDealAccountBook is True at that point; otherwise they stay unchanged.
        Dim frm As New frmAddAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " ibtnAddAccountBook_ItemClick: 增加帐本菜单单击事件 "

    ''' <summary>
    ''' ibtnAddAccountBook_ItemClick: 增加帐本菜单单击事件
    ''' </summary>
    ''' <remarks>
    ''' ibtnAddAccountBook_ItemClick: 增加帐本菜单单击事件
    ''' </remarks>
    Private Sub ibtnAddAccountBook_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnAddAccountBook.ItemClick

        ' This follows the same flow as menuAddAccountBook_Click, reached from the toolbar item.
        Dim frm As New frmAddAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " menuAddAccountType_Click: 增加新科目主菜单 "

    ''' <summary>
    ''' menuAddAccountType_Click: 增加新科目主菜单
    ''' </summary>
    ''' <remarks>
    ''' menuAddAccountType_Click: 增加新科目主菜单
    ''' </remarks>
    Private Sub menuAddAccountType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAddAccountType.Click

        ' After the modal dialog, initAccountType refills the combo only when boolDealAccountType
        ' is True.
        Dim frm As New frmAddType

        frm.ShowDialog()

        initAccountType()

    End Sub

#End Region

#Region " ibtnAddAccountType_ItemClick: 增加新科目菜单单击事件 "

    ''' <summary>
    ''' ibtnAddAccountType_ItemClick: 增加新科目菜单单击事件
    ''' </summary>
    ''' <remarks>
    ''' ibtnAddAccountType_ItemClick: 增加新科目菜单单击事件
    ''' </remarks>
    Private Sub ibtnAddAccountType_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnAddAccountType.ItemClick

        ' This is the toolbar counterpart of menuAddAccountType_Click, with the same flow.
        Dim frm As New frmAddType

        frm.ShowDialog()

        initAccountType()

    End Sub

#End Region

#Region " btnCreateAccount_Click -> 登帐按钮被单击事件 "

    ''' <summary>
    ''' btnCreateAccount_Click -> 登帐按钮被单击事件
    ''' </summary>
    ''' <remarks>
    ''' btnCreateAccount_Click -> 登帐按钮被单击事件
    ''' </remarks>
    Private Sub btnCreateAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateAccount.Click, menuAddAccountDetail.Click

        Dim frm As New frmCreateAccountItem

        ' This handles both the button and the menu item. The selected book's AccountBookID is
        ' passed to the dialog through its ShowDialog overload.
        If Me.listBalance.SelectedIndex >= 0 Then
            frm.ShowDialog(listBalance.SelectedValue)
        Else
            MessageBox.Show("请先确认您要在什么记帐本下记帐！")

            Exit Sub

        End If

        ' After the dialog, the type combo is refreshed if flagged, and lvAccount is reloaded from
        ' the last stored query so the list reflects the book under any active search filter.
        initAccountType()

        initListView(strAccountSql)

    End Sub

#End Region

#Region " ibtnCreateAccount_ItemClick: 登帐菜单单击事件 "

    ''' <summary>
    ''' ibtnCreateAccount_ItemClick: 登帐菜单单击事件
    ''' </summary>
    ''' <remarks>
    ''' ibtnCreateAccount_ItemClick: 登帐菜单单击事件
    ''' </remarks>
    Private Sub ibtnCreateAccount_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnCreateAccount.ItemClick

        Dim frm As New frmCreateAccountItem

        ' This is the toolbar counterpart of btnCreateAccount_Click, with the same guard and the
        ' same refresh order.
        If Me.listBalance.SelectedIndex >= 0 Then
            frm.ShowDialog(listBalance.SelectedValue)
        Else
            MessageBox.Show("请先确认您要在什么记帐本下记帐！")

            Exit Sub

        End If

        initAccountType()

        initListView(strAccountSql)

    End Sub

#End Region

#Region " ibtnEditAccountBook_ItemClick 帐本维护 "

    ''' <summary>
    ''' ibtnEditAccountBook_ItemClick 帐本维护
    ''' </summary>
    ''' <remarks>
    ''' ibtnEditAccountBook_ItemClick 帐本维护
    ''' </remarks>
    Private Sub ibtnEditAccountBook_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnEditAccountBook.ItemClick

        ' This opens the book maintenance dialog; the lists are rebuilt afterwards under the same
        ' boolDealAccountBook guard.
        Dim frm As New frmCreateAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " menuCreateAccountBook_Click -> 帐本维护 "

    ''' <summary>
    ''' menuCreateAccountBook_Click -> 帐本维护
    ''' </summary>
    ''' <remarks>
    ''' menuCreateAccountBook_Click -> 帐本维护
    ''' </remarks>
    Private Sub menuCreateAccountBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuCreateAccountBook.Click

        ' This is the menu counterpart of ibtnEditAccountBook_ItemClick.
        Dim frm As New frmCreateAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " ibtnEditUser_ItemClick 用户修改 "

    ''' <summary>
    ''' ibtnEditUser_ItemClick 用户修改
    ''' </summary>
    ''' <remarks>
    ''' ibtnEditUser_ItemClick 用户修改
    ''' </remarks>
    Private Sub ibtnEditUser_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnEditUser.ItemClick

        Dim frm As New frmEditUser

        ' No list on this form is reloaded after this dialog.
        frm.ShowDialog()

    End Sub

#End Region

#Region " btnEditType_Click,menuCreateAccountType_Click: 科目维护 "

    ''' <summary>
    ''' btnEditType_Click,menuCreateAccountType_Click: 科目维护
    ''' </summary>
    ''' <remarks>
    ''' btnEditType_Click,menuCreateAccountType_Click: 科目维护
    ''' </remarks>
    Private Sub btnEditType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuCreateAccountType.Click, btnEditType.Click

        ' lvAccount shows TypeName from the view, so after the dialog it is reloaded along with
        ' the type combo.
        Dim frm As New frmCreateType

        frm.ShowDialog()

        initAccountType()

        initListView(strAccountSql)

    End Sub

#End Region

#Region " ibtnEditAccountType_ItemClick: 科目维护 "

    ''' <summary>
    ''' ibtnEditAccountType_ItemClick: 科目维护
    ''' </summary>
    ''' <remarks>
    ''' ibtnEditAccountType_ItemClick: 科目维护
    ''' </remarks>
    Private Sub ibtnEditAccountType_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnEditAccountType.ItemClick

        ' This is the toolbar counterpart of btnEditType_Click.
        Dim frm As New frmCreateType

        frm.ShowDialog()

        initAccountType()

        initListView(strAccountSql)

    End Sub

#End Region

#Region " btnUpdateAccount_Click -> 修改消费记录按钮被单击事件 "

    ''' <summary>
    ''' btnUpdateAccount_Click -> 修改消费记录按钮被单击事件
    ''' </summary>
    ''' <remarks>
    ''' btnUpdateAccount_Click -> 修改消费记录按钮被单击事件
    ''' </remarks>
    Private Sub btnUpdateAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateAccount.Click

        '检查需要更新的字段的合法性
        If Len(txtTmpAccountID.Text) = 0 Then

            MessageBox.Show("请选择要修改的费用记录！")

            Exit Sub

        End If

        ' Checks run in a fixed order: a picked entry, a date, a non-empty and non-zero amount
        ' within plus or minus 999999999, a chosen type, and a memo shorter than 2000 characters.
        ' The first failure shows a message, focuses its field where one applies, and stops.
        If Len(dtAccountDate.Text) = 0 Then

            MessageBox.Show("请输入日期！")

            dtAccountDate.Focus()

            Exit Sub

        End If

        '如果要修改金额，则检查金额的合法性
        If Len(clAccountSum.Text) = 0 Then

            MessageBox.Show("请输入金额！")

            clAccountSum.Focus()           '将焦点移到相应的BOX上

            Exit Sub

        End If

        If CDbl(clAccountSum.Text) = 0 Then

            MessageBox.Show("请输入金额！")

            clAccountSum.Focus()           '将焦点移到相应的BOX上

            Exit Sub

        End If

        ' Example: 1000000000 is refused, while 999999999 passes.
        If CDbl(clAccountSum.Text) > 999999999 Or CDbl(clAccountSum.Text) < -999999999 Then

            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")

            clAccountSum.Focus()           '将焦点移到相应的BOX上

            Exit Sub

        End If

        '如果要修改费用类型，则检查费用类型的合法性
        If Len(cmbAccountType.Value) = 0 Then

            MessageBox.Show("请选择费用类型！")

            cmbAccountType.Focus()           '将焦点移到相应的BOX上

            Exit Sub

        End If

        '检查消费记录的合法性
        If Len(memoAccount.Text) >= 2000 Then

            MessageBox.Show("备注文字过长！")

            memoAccount.Focus()           '将焦点移到相应的BOX上

            Exit Sub

        End If

        Dim intMsgBoxResult As MsgBoxResult             '确认修改记录讯息盒
        ' Nothing is written unless the user answers Yes.
        intMsgBoxResult = MsgBox("您是否真的要修改该费用记录？", MsgBoxStyle.YesNo, "确认修改")

        If intMsgBoxResult = MsgBoxResult.Yes Then

            Dim strSql As String

            ' The amount is formatted with the invariant culture so the decimal separator is a
            ' period whatever the machine's locale. The memo has each apostrophe doubled so it
            ' stays inside its quoted literal; for example, it's becomes it''s. AccountRecordDate
            ' is set by Now() inside the SQL statement.
            strSql = "Update Account Set AccountDate = '" & dtAccountDate.Text & "' " _
                    & ",AccountSum = " & CDec(clAccountSum.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ",AccountMemo = '" & Replace(memoAccount.Text, "'", "''") & "' " _
                    & ",TypeID = " & cmbAccountType.Value _
                    & ",AccountRecordDate = Now() Where AccountID = " & txtTmpAccountID.Text

            DoSQLExecute(strSql)

            ' lvAccount is reloaded from strAccountSql so the edit shows under the current filter.
            initListView(strAccountSql)

            MessageBox.Show("该费用记录已成功修改！")

        End If

    End Sub

#End Region

#Region " menuBalanceBook_Click: 帐本维护 "

    ''' <summary>
    ''' menuBalanceBook_Click: 帐本维护
    ''' </summary>
    ''' <remarks>
    ''' menuBalanceBook_Click: 帐本维护
    ''' </remarks>
    Private Sub menuBalanceBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuBalanceBook.Click

        ' After the dialog, the book lists are rebuilt if boolDealAccountBook is True, which also
        ' refreshes each book's IsBalance state and the editing lock.
        Dim frm As New frmBalanceAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " ibtnBalanceAccountBook_ItemClick: 帐本维护 "

    ''' <summary>
    ''' ibtnBalanceAccountBook_ItemClick: 帐本维护
    ''' </summary>
    ''' <remarks>
    ''' ibtnBalanceAccountBook_ItemClick: 帐本维护
    ''' </remarks>
    Private Sub ibtnBalanceAccountBook_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnBalanceAccountBook.ItemClick

        ' This is the toolbar counterpart of menuBalanceBook_Click.
        Dim frm As New frmBalanceAccountBook

        frm.ShowDialog()

        initAccountBook()

    End Sub

#End Region

#Region " menuSetDefault_Click,btnDefaultAccountBook_Click: 设置默认记帐本 "

    ''' <summary>
    ''' menuSetDefault_Click,btnDefaultAccountBook_Click: 设置默认记帐本
    ''' </summary>
    ''' <remarks>
    ''' menuSetDefault_Click,btnDefaultAccountBook_Click: 设置默认记帐本
    ''' </remarks>
    Private Sub menuSetDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultAccountBook.Click, menuSetDefault.Click

        ' This handles both the button and the menu. A selection in imglistAccountBook is
        ' required, and listBalance at the same index supplies the ID.
        If Me.imglistAccountBook.SelectedIndex < 0 Then

            MessageBox.Show("请选择要设为默认的记帐本！")

            Exit Sub

        End If

        Dim strSQL As String

        ' The selected AccountBookID is stored as the current user's default in Admin; apostrophes
        ' in the user name are doubled.
        strSQL = "Update Admin Set AccountBookId = " & listBalance.SelectedValue _
                & " Where UserName ='" & Replace(strUserName, "'", "''") & "'"

        DoSQLExecute(strSQL)

        ' Updating intAccountBook in memory lets the next initAccountBook run reselect this book
        ' without reading Admin again.
        intAccountBook = listBalance.SelectedValue

        ' imglistAccountBook.Text supplies the book name shown in the message.
        MessageBox.Show("默认记帐本已修改为<" & imglistAccountBook.Text & ">！")

    End Sub

#End Region

#Region " btnTotalCount_Click,menuTotalCount_Click: 结帐统计 "

    ''' <summary>
    ''' btnTotalCount_Click,menuTotalCount_Click: 结帐统计
    ''' </summary>
    ''' <remarks>
    ''' btnTotalCount_Click,menuTotalCount_Click: 结帐统计
    ''' </remarks>
    Private Sub btnTotalCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTotalCount.Click, menuTotalCount.Click, menuCountTotal.Click

        ' This handles three events. The statistics dialog receives the selected AccountBookID
        ' through its ShowDialog overload.
        If Me.imglistAccountBook.SelectedIndex < 0 Then

            MessageBox.Show("请选择要统计的记帐本！")

            Exit Sub

        End If

        Dim frm As New frmTotalCount
        frm.ShowDialog(listBalance.SelectedValue)

    End Sub

#End Region

#Region " ibtnTotalCount_ItemClick: 结帐统计 "

    ''' <summary>
    ''' ibtnTotalCount_ItemClick: 结帐统计
    ''' </summary>
    ''' <remarks>
    ''' ibtnTotalCount_ItemClick: 结帐统计
    ''' </remarks>
    Private Sub ibtnTotalCount_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnTotalCount.ItemClick

        ' This is the toolbar counterpart of btnTotalCount_Click, with the same guard.
        If Me.imglistAccountBook.SelectedIndex < 0 Then

            MessageBox.Show("请选择要统计的记帐本！")

            Exit Sub

        End If

        Dim frm As New frmTotalCount
        frm.ShowDialog(listBalance.SelectedValue)

    End Sub

#End Region

#Region " btnDeleteAccount_Click,menuDelAccountDetail_Click: 删除消费记录按钮被单击事件 "

    ''' <summary>
    ''' btnDeleteAccount_Click,menuDelAccountDetail_Click: 删除消费记录按钮被单击事件
    ''' </summary>
    ''' <remarks>
    ''' btnDeleteAccount_Click,menuDelAccountDetail_Click: 删除消费记录按钮被单击事件
    ''' </remarks>
    Private Sub btnDeleteAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAccount.Click, menuDelAccountDetail.Click

        ' txtTmpAccountID is filled by picking an entry in lvAccount and cleared when the book
        ' changes, so an empty value means no entry is chosen.
        If Len(txtTmpAccountID.Text) = 0 Then

            MessageBox.Show("请选择要删除的费用记录！")

            Exit Sub

        End If

        Dim intMsgBoxResult As MsgBoxResult '确认删除记录讯息盒
        intMsgBoxResult = MsgBox("您是否真的要删除该费用记录？", MsgBoxStyle.YesNo, "确认删除")

        If intMsgBoxResult = MsgBoxResult.Yes Then

            Dim strSql As String
            ' After a Yes answer, the Account row with that AccountID is deleted, and lvAccount is
            ' then reloaded from strAccountSql so the current filter stays applied.
            strSql = "Delete From Account Where AccountID = " & txtTmpAccountID.Text

            DoSQLExecute(strSql)

            initListView(strAccountSql)

            MessageBox.Show("该费用记录已成功删除！")

        End If

    End Sub

#End Region


End Class
