Imports System.Data.OleDb
''' <summary>
''' Form for searching account entries and editing or deleting one at a time. The search button
''' builds a WHERE clause from the toolbar editors (book, date range, income/expense, type, amount
''' bounds) and keeps the full query in strAccountSql. initAccountDetail runs that query into
''' lvAccount and totals income and expense. Selecting a row copies its fields into the edit panel
''' and puts its AccountID in txtTmpAccountID. Update and delete act on that ID and then rerun
''' strAccountSql to refresh the list. Load must fill the book and type combos before a search can
''' pick values from them.
''' </summary>
Public Class frmTurboSearch
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。 
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化 
    End Sub

#End Region
    ''' <summary>
    ''' Single status window reused by every load of the list; shown while rows are read and hidden
    ''' before the totals message.
    ''' </summary>
    Dim frmStatus As New frmStatus
    ''' <summary>
    ''' Last query run by a search. It stays empty until the first search, and the update, delete
    ''' and type-edit handlers rerun it to refresh lvAccount after a change.
    ''' </summary>
    Public strAccountSql As String = ""
    '----------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------初始化记帐单列表-----------------------------------------------
    '----------------------------------------------------------------------------------------------------------------------
    '     * 以string为查询声明，获取数据，放入lvAccount里，并计算合计、结算
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub initAccountDetail(ByVal strSql As String)
        frmStatus.Show("数据读取中……")
        ' Decimal keeps money totals exact. Income and expense are summed separately as positive
        ' amounts and netted at the end.
        Dim dbIn, dbOut, dbBalance As Decimal
        dbIn = 0
        dbOut = 0
        dbBalance = 0
        ' Clearing first lets this method be called again after an edit without duplicating rows.
        lvAccount.Items.Clear()
        '打开数据表
        Dim dataRow As System.Data.OleDb.OleDbDataReader
        dataRow = DoSQLReader(strSql)

        '遍历数据
        While dataRow.Read
            ' A true InOut is income (image 0). The subitem order here is relied on by
            ' lvAccount_SelectedIndexChanged: 1 type name, 2 date, 3 sum, 4 memo, 5 blank, 6
            ' TypeID, 7 AccountID, 8 IsBalance.
            If dataRow.Item("InOut") Then
                Dim ltmpIn As System.Windows.Forms.ListViewItem = New ListViewItem(dataRow.Item("AccountBookName").ToString, 0)
                ltmpIn.SubItems.Add(dataRow.Item("TypeName"))
                ltmpIn.SubItems.Add(Format(dataRow.Item("AccountDate"), "yyyy-MM-dd"))
                ltmpIn.SubItems.Add(dataRow.Item("AccountSum").ToString)
                ltmpIn.SubItems.Add(dataRow.Item("AccountMemo").ToString)
                ltmpIn.SubItems.Add("")
                ltmpIn.SubItems.Add(dataRow.Item("TypeID").ToString)
                ltmpIn.SubItems.Add(dataRow.Item("AccountID").ToString)
                ltmpIn.SubItems.Add(dataRow.Item("IsBalance").ToString)
                lvAccount.Items.AddRange(New ListViewItem() {ltmpIn})
                dbIn = dbIn + dataRow.Item("AccountSum")
            Else
                Dim ltmpOut As System.Windows.Forms.ListViewItem = New ListViewItem(dataRow.Item("AccountBookName").ToString, 1)
                ltmpOut.SubItems.Add(dataRow.Item("TypeName"))
                ltmpOut.SubItems.Add(Format(dataRow.Item("AccountDate"), "yyyy-MM-dd"))
                ' Expense rows display the amount with a leading minus, but the positive stored
                ' value is what goes into dbOut.
                ltmpOut.SubItems.Add("-" & dataRow.Item("AccountSum").ToString)
                ltmpOut.SubItems.Add(dataRow.Item("AccountMemo").ToString)
                ltmpOut.SubItems.Add("")
                ltmpOut.SubItems.Add(dataRow.Item("TypeID").ToString)
                ltmpOut.SubItems.Add(dataRow.Item("AccountID").ToString)
                ltmpOut.SubItems.Add(dataRow.Item("IsBalance").ToString)
                lvAccount.Items.AddRange(New ListViewItem() {ltmpOut})
                dbOut = dbOut + dataRow.Item("AccountSum")
            End If
        End While
        ' For example, income rows of 100 and 50 and an expense of 30 give dbIn 150, dbOut 30 and
        ' a balance of 120.
        dbBalance = dbIn - dbOut
        '关闭数据表
        dataRow.Close()
        '显示结果
        frmStatus.Hide()
        ' Shown even when no rows matched, in which case all three figures read 0.00.
        MessageBox.Show("收入费用：￥" & Format(dbIn, "0.00") & vbCrLf & "支出费用：￥" & Format(dbOut, "0.00") & vbCrLf & vbCrLf & "费用结算：￥" & Format(dbBalance, "0.00"))

    End Sub
    '----------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------初始化记帐本下拉框---------------------------------------------
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub initAccountBook()
        '打开数据表
        Dim dataRow As System.Data.OleDb.OleDbDataReader
        Dim strSql As String
        ' Descending ID puts the highest-numbered books at the top, under the fixed "all books"
        ' entry.
        strSql = "Select * From AccountBook Order by AccountBookID Desc"
        dataRow = DoSQLReader(strSql)
        ' The first item carries value 0, which the search handler treats as "no book filter"
        ' through its EditValue <> 0 test.
        Me.icmbAccountBook.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("所有记帐本", 0, 4)})
        While dataRow.Read
            ' Books whose IsBalance flag is true get image 7, the others image 6.
            If dataRow.Item("IsBalance") Then
                Me.icmbAccountBook.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("AccountBookName"), dataRow.Item("AccountBookID"), 7)})
            Else
                Me.icmbAccountBook.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("AccountBookName"), dataRow.Item("AccountBookID"), 6)})
            End If

        End While
        '关闭数据表
        dataRow.Close()

    End Sub
    '----------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------初始化支出费用类型列表[string-收入/支出]-----------------------------------------------
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub initAccountType(ByVal Type As String)
        ' Cleared before the Select Case, so choosing "All" leaves this combo empty rather than
        ' holding the previous category's types.
        Me.icmbAccountType2.Properties.Items.Clear()
        Dim dataRow As System.Data.OleDb.OleDbDataReader
        Dim strSql As String = ""
        Select Case Type
            Case "All"
                Exit Sub
            Case "In"
                strSql = "Select * From Type Where InOut = True Order By TypeName"
            Case "Out"
                strSql = "Select * From Type Where InOut = False Order By TypeName"
        End Select

        '打开数据表
        dataRow = DoSQLReader(strSql)
        ' Value 0 marks "all types"; the search handler skips the TypeID condition when the second
        ' type editor is 0.
        Me.icmbAccountType2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("所有费用类型", 0, 2)})

        '遍历数据
        While dataRow.Read
            ' The query already restricts InOut, so every row in one call gets the same image: 0
            ' for income, 1 for expense.
            If dataRow.Item("InOut") Then
                Me.icmbAccountType2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("TypeName"), dataRow.Item("TypeID"), 0)})
            Else
                Me.icmbAccountType2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("TypeName"), dataRow.Item("TypeID"), 1)})
            End If

        End While
        '关闭数据表
        dataRow.Close()
    End Sub
    '----------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------初始化支出费用类型列表[no para-所有收入/支出]-----------------------------------------------
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub initAccountType()
        ' Fills the edit-panel type combo with every type, grouped by InOut and then by name. Rows
        ' are later matched to it by display text, so duplicate type names resolve to the first
        ' one listed.
        Me.cmbAccountType.Properties.Items.Clear()
        Dim dataRow As System.Data.OleDb.OleDbDataReader
        Dim strSql As String
        strSql = "Select * From Type Order By InOut,TypeName"

        '打开数据表
        dataRow = DoSQLReader(strSql)
        '遍历数据
        While dataRow.Read
            If dataRow.Item("InOut") Then
                Me.cmbAccountType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("TypeName"), dataRow.Item("TypeID"), 0)})
            Else
                Me.cmbAccountType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(dataRow.Item("TypeName"), dataRow.Item("TypeID"), 1)})
            End If

        End While
        '关闭数据表
        dataRow.Close()

    End Sub

    ''' <summary>
    ''' Clearing the edit panel and txtTmpAccountID first means a row selected before the reload
    ''' cannot be updated or deleted by ID.
    ''' </summary>
    Private Sub ibtnTurboSearch_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ibtnTurboSearch.ItemClick
        dtAccountDate.DateTime = Now()
        clAccountSum.Text = ""
        memoAccount.Text = ""
        cmbAccountType.SelectedIndex = -1
        txtTmpAccountID.Text = ""

        ' "1=1" lets every filter below be appended uniformly with " And", whether or not earlier
        ' ones were added.
        Dim strCondition As String = " Where 1=1"
        Dim strFilter As String = "查询条件——"

        ' Any conversion error while reading the editors lands in the Catch block. That aborts
        ' before lblFilter or strAccountSql change, so the previous query stays in use.
        Try
            '判断帐本
            If Len(barAccountBook.EditValue) > 0 And barAccountBook.EditValue <> 0 Then
                strCondition = strCondition & " And AccountBookID = " & barAccountBook.EditValue
                strFilter = strFilter & "记帐本为" & getAccountBookName(barAccountBook.EditValue) & "；"
            Else
                strFilter = strFilter & "记帐本为全部；"
            End If

            '判断起始时间
            If Len(barFromDate.EditValue) > 0 Then
                ' Date bounds are wrapped in # as a date literal, using the editor value's string
                ' form.
                strCondition = strCondition & " And AccountDate >= #" & barFromDate.EditValue & "#"
                strFilter = strFilter & "记帐起始时间大于等于" & barFromDate.EditValue & "；"
            Else
                strFilter = strFilter & "记帐起始时间无限制；"
            End If

            '判断截止时间
            If Len(barToDate.EditValue) > 0 Then
                strCondition = strCondition & " And AccountDate <= #" & barToDate.EditValue & "#"
                strFilter = strFilter & "记帐截止时间小于等于" & barToDate.EditValue & "；"
            Else
                strFilter = strFilter & "记帐截止时间无限制；"
            End If

            '判断收入/支出
            If barAccountType1.EditValue = "All" Then
                strFilter = strFilter & "费用类型无限制；"
            ElseIf barAccountType1.EditValue = "In" Then
                strCondition = strCondition & " And InOut = true"
                strFilter = strFilter & "费用类型为收入"
                ' The type filter is only considered inside the In/Out branches, so a leftover
                ' type value is ignored when "All" is chosen.
                If Len(barAccountType2.EditValue) > 0 And barAccountType2.EditValue <> 0 Then
                    strCondition = strCondition & " And TypeID = " & barAccountType2.EditValue
                    ' The description shows the TypeID number, not the type name.
                    strFilter = strFilter & "（" & barAccountType2.EditValue & "）；"
                Else
                    strFilter = strFilter & "；"
                End If
            ElseIf barAccountType1.EditValue = "Out" Then
                strCondition = strCondition & " And InOut = false"
                strFilter = strFilter & "费用类型为支出"
                If Len(barAccountType2.EditValue) > 0 And barAccountType2.EditValue <> 0 Then
                    strCondition = strCondition & " And TypeID = " & barAccountType2.EditValue
                    strFilter = strFilter & "（" & barAccountType2.EditValue & "）；"
                Else
                    strFilter = strFilter & "；"
                End If
            End If

            '判断金额下限
            If Len(barAccountSum1.EditValue) <> 0 And barAccountSum1.EditValue <> "0" Then
                ' Invariant culture forces a "." decimal separator in the SQL whatever the locale,
                ' e.g. 12,5 entered under a comma locale becomes 12.5.
                strCondition = strCondition & " And AccountSum >= " & CDec(barAccountSum1.EditValue).ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
                strFilter = strFilter & "费用金额大于等于" & barAccountSum1.EditValue & "；"
            Else
                strFilter = strFilter & "费用金额下限无限制；"
            End If

            '判断金额上限
            If Len(barAccountSum2.EditValue) <> 0 And barAccountSum2.EditValue <> "0" Then
                strCondition = strCondition & " And AccountSum <= " & CDec(barAccountSum2.EditValue).ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
                strFilter = strFilter & "费用金额小于等于" & barAccountSum2.EditValue & "。"
            Else
                strFilter = strFilter & "费用金额上限限无限制。"
            End If
        Catch ex As Exception
            MsgBox("查询条件有问题，请重新设置！")
            Exit Sub
        End Try

        lblFilter.Text = strFilter
        ' Sorted by book, then newest date first, then newest ID first within the same date.
        strAccountSql = "Select * From viewAccountDetail" & _
        strCondition & " Order By AccountBookID,AccountDate DESC,AccountID DESC"
        initAccountDetail(strAccountSql)

    End Sub

    Private Sub frmTurboSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initAccountBook()
        initAccountType()
        ' Set after both type loads so the search starts with no income/expense restriction.
        Me.barAccountType1.EditValue = "All"
    End Sub



    Private Sub irdAccountType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles irdAccountType1.SelectedIndexChanged
        ' Reloads the second type combo to match the chosen category ("All", "In" or "Out").
        Me.initAccountType(Me.barAccountType1.EditValue)
    End Sub

    Private Sub lvAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvAccount.SelectedIndexChanged
        ' With several rows selected, each one overwrites the panel in turn, so the last selected
        ' item's values remain.
        For Each item As ListViewItem In lvAccount.SelectedItems
            ' Parses the yyyy-MM-dd text written by initAccountDetail.
            dtAccountDate.DateTime = CDate(item.SubItems(2).Text)
            ' Expense rows carry a leading minus, so the amount is negated to always show the
            ' magnitude; "-30" becomes 30.
            If CDbl(item.SubItems(3).Text) > 0 Then
                clAccountSum.Text = item.SubItems(3).Text
            Else
                clAccountSum.Text = CStr(CDbl(item.SubItems(3).Text) * -1)
            End If
            memoAccount.Text = item.SubItems(4).Text

            ' Column 7 holds AccountID, the key the update and delete statements use.
            txtTmpAccountID.Text = item.SubItems(7).Text

            For i As Int16 = 0 To cmbAccountType.Properties.Items.Count - 1
                ' Matches by display text against the type name in column 1 and selects the first
                ' combo item with that name.
                If cmbAccountType.Properties.Items.Item(i).ToString = item.SubItems(1).Text Then
                    cmbAccountType.SelectedIndex = i
                    Exit For
                End If
            Next
            ' Rows with IsBalance "True" lock the editors and both delete paths. Text other than
            ' "True" or "False" leaves the enabled states as the previous selection left them.
            If item.SubItems(8).Text = "True" Then

                dtAccountDate.Enabled = False
                cmbAccountType.Enabled = False
                clAccountSum.Enabled = False
                memoAccount.Enabled = False

                btnUpdateAccount.Enabled = False
                btnDeleteAccount.Enabled = False

                menuDelAccountDetail.Enabled = False
            ElseIf item.SubItems(8).Text = "False" Then
                dtAccountDate.Enabled = True
                cmbAccountType.Enabled = True
                clAccountSum.Enabled = True
                memoAccount.Enabled = True

                btnUpdateAccount.Enabled = True
                btnDeleteAccount.Enabled = True


                menuDelAccountDetail.Enabled = True

            End If
        Next

    End Sub

    Private Sub btnUpdateAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAccount.Click
        ' Checks run in a fixed order and stop at the first failure, focusing the offending
        ' control.
        If (Len(txtTmpAccountID.Text) = 0) Then
            '用户未选定选修改帐单
            MessageBox.Show("请选择要修改的费用记录！")
            Return
        End If

        If Len(dtAccountDate.Text) = 0 Then
            '日期为空
            MessageBox.Show("请输入日期！")
            Me.dtAccountDate.Focus()
            Return
        End If

        If Len(clAccountSum.Text) = 0 Then
            '金额为空
            MessageBox.Show("请输入金额！")
            Me.clAccountSum.Focus()
            Return
        End If

        If CDbl(clAccountSum.Text) = 0 Then
            '金额为零
            MessageBox.Show("请输入金额！")
            Me.clAccountSum.Focus()
            Return
        End If

        ' Amounts are limited to at most 999999999 in magnitude.
        If CDbl(clAccountSum.Text) > 999999999 Or CDbl(clAccountSum.Text) < -999999999 Then
            '金额过大
            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            Me.clAccountSum.Focus()
            Return
        End If

        If Len(cmbAccountType.Value) = 0 Then
            '未选择费用类型
            MessageBox.Show("请选择费用类型！")
            Me.cmbAccountType.Focus()
            Return
        End If

        ' The memo must be under 2000 characters.
        If Len(memoAccount.Text) >= 2000 Then
            '备注过长
            MessageBox.Show("备注文字过长！")
            Me.memoAccount.Focus()
            Return
        End If

        Dim intAnswer As Microsoft.VisualBasic.MsgBoxResult
        intAnswer = MsgBox("您是否真的要修改该费用记录？", vbYesNo, "确认修改")
        If intAnswer = vbYes Then
            Dim sqlString As String
            ' The date is written as quoted control text and the memo has single quotes doubled.
            ' AccountRecordDate is set to the database's Now(). The amount uses invariant
            ' formatting as in the search.
            sqlString = "Update Account Set AccountDate = '" & dtAccountDate.Text & "' ," & _
                    "AccountSum = " & CDec(clAccountSum.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    "AccountMemo = '" & Replace(memoAccount.Text, "'", "''") & "' ," & _
                    "TypeID = " & cmbAccountType.Value & "," & _
                    "AccountRecordDate = Now()" & _
                    " Where AccountID = " & txtTmpAccountID.Text
            Call DoSQLExecute(sqlString)
            ' Reruns the last search so the list shows the changed row. txtTmpAccountID is not
            ' cleared, so the same ID stays selected for further edits.
            initAccountDetail(strAccountSql)
            MessageBox.Show("该费用记录已成功修改！")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as menuDelAccountDetail_Click: the ID must be present, the user confirms, then the
    ''' row is deleted and the last search is rerun.
    ''' </summary>
    Private Sub btnDeleteAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAccount.Click
        If (Len(txtTmpAccountID.Text) = 0) Then
            '用户未选定删除帐单
            MessageBox.Show("请选择要删除的费用记录！")
            Return
        End If

        Dim intAnswer As Microsoft.VisualBasic.MsgBoxResult
        intAnswer = MsgBox("您是否真的要删除该费用记录？", vbYesNo, "确认删除")
        If intAnswer = vbYes Then
            Dim sqlString As String
            sqlString = "Delete From Account Where AccountID = " & txtTmpAccountID.Text
            Call DoSQLExecute(sqlString)
            MessageBox.Show("该费用记录已成功删除！")
            ' The success message appears before the refresh here, unlike the update handler.
            initAccountDetail(strAccountSql)
        End If
    End Sub

    ''' <summary>
    ''' Context-menu version of btnDeleteAccount_Click. It is enabled and disabled together with
    ''' that button by the row-selection handler.
    ''' </summary>
    Private Sub menuDelAccountDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDelAccountDetail.Click
        If (Len(txtTmpAccountID.Text) = 0) Then
            '用户未选定删除帐单
            MessageBox.Show("请选择要删除的费用记录！")
            Return
        End If

        Dim intAnswer As Microsoft.VisualBasic.MsgBoxResult
        intAnswer = MsgBox("您是否真的要删除该费用记录？", vbYesNo, "确认删除")
        If intAnswer = vbYes Then
            Dim sqlString As String
            sqlString = "Delete From Account Where AccountID = " & txtTmpAccountID.Text
            Call DoSQLExecute(sqlString)
            MessageBox.Show("该费用记录已成功删除！")
            initAccountDetail(strAccountSql)
        End If
    End Sub

    Private Sub menuAddAccountType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddAccountType.Click
        Dim frmAddType As New frmAddType
        frmAddType.ShowDialog()
        ' Only the edit-panel type combo is reloaded; the search-bar type combo keeps its old
        ' items until the category changes.
        Me.initAccountType() '重新加载费用类型列表
    End Sub
    ''' <summary>
    ''' Returns the last matching name, or "" when no book has that ID. The Object result is
    ''' converted to String on return.
    ''' </summary>
    Private Function getAccountBookName(ByVal ID As String) As String
        '打开数据表
        Dim dataRow As System.Data.OleDb.OleDbDataReader
        dataRow = DoSQLReader("Select AccountBookName From AccountBook Where AccountBookID = " & ID)
        Dim strName As Object = ""
        While dataRow.Read
            strName = dataRow.Item("AccountBookName")
        End While
        '关闭数据表
        dataRow.Close()
        Return strName
    End Function

    ''' <summary>
    ''' Handles both the button and the menu item. After the dialog closes it reloads the edit-panel
    ''' types and reruns the list only if a search has already set strAccountSql, so renamed types
    ''' show up in lvAccount.
    ''' </summary>
    Private Sub btnEditType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditType.Click, menuCreateAccountType.Click
        Dim frmCreateType As New frmCreateType
        frmCreateType.ShowDialog()
        Me.initAccountType() '重新加载费用类型列表
        If Me.strAccountSql <> "" Then
            initAccountDetail(strAccountSql)
        End If
    End Sub
End Class
