''' <summary>
''' Shows the account books from the AccountBook table in a list view and lets the user edit,
''' delete, total up or make default the selected one. Loading fills the list, and selecting a row
''' copies its name, balance, memo and ID into the edit controls. txtTmpAccountBookID is the state
''' that the OK, delete, statistics and set-default actions all read. Edit and delete both write to
''' the table, set boolDealAccountBook and reload the list. Adding a book goes through
''' frmAddAccountBook, and the list reloads once that dialog closes.
''' </summary>
Public Class frmCreateAccountBook

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#Region "自定义函数"
    ''' <summary>
    ''' Books whose IsBalance is true get empty first-column text and image 1, and all others get a
    ''' single space and image 0. lvAccountBook_SelectedIndexChanged relies on that empty text to
    ''' lock the row, so the two markers must stay distinct. Open books are listed first (Jet
    ''' stores a true IsBalance as -1), newest ID first within each group.
    ''' </summary>
    Private Sub initlvAccountBook()
        '加载记帐本
        Me.lvAccountBook.Items.Clear()
        Dim dbrDB As OleDb.OleDbDataReader
        Dim strSQL As String
        strSQL = "Select * From AccountBook Order By IsBalance DESC,AccountBookID DESC"
        dbrDB = DoSQLReader(strSQL)
        ' Each row gets seven columns: the marker, name, balance, memo, two empty columns and the
        ' ID at index 6. The selection handler reads them back by these positions, so the order
        ' must not change. The two branches differ only in marker text and image index.
        While dbrDB.Read
            If dbrDB("IsBalance") Then
                Dim linNewItem As New ListViewItem("", 1)
                linNewItem.SubItems.Add(dbrDB("AccountBookName").ToString)
                linNewItem.SubItems.Add(dbrDB("AccountBalance").ToString)
                linNewItem.SubItems.Add(dbrDB("AccountBookMemo").ToString)
                linNewItem.SubItems.Add("")
                linNewItem.SubItems.Add("")
                linNewItem.SubItems.Add(dbrDB("AccountBookID").ToString)
                Me.lvAccountBook.Items.AddRange(New ListViewItem() {linNewItem})
            Else
                Dim linNewItem As New ListViewItem(" ", 0)
                linNewItem.SubItems.Add(dbrDB("AccountBookName").ToString)
                linNewItem.SubItems.Add(dbrDB("AccountBalance").ToString)
                linNewItem.SubItems.Add(dbrDB("AccountBookMemo").ToString)
                linNewItem.SubItems.Add("")
                linNewItem.SubItems.Add("")
                linNewItem.SubItems.Add(dbrDB("AccountBookID").ToString)
                Me.lvAccountBook.Items.AddRange(New ListViewItem() {linNewItem})
            End If
        End While
        dbrDB.Close()
    End Sub
#End Region

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An empty ID box means no row has been selected since the form loaded or since a delete
        ' cleared the fields.
        If Len(txtTmpAccountBookID.Text) = 0 Then
            MessageBox.Show("请选择要修改的记帐本！")
            Exit Sub
        End If

        If Len(txtAccountBookName.Text) = 0 Then
            MessageBox.Show("请输入记帐本名称！")
            txtAccountBookName.Focus()
            Exit Sub
        End If

        ' An empty balance is saved as zero; the integer 0 assigned here becomes the text "0"
        ' before the range check converts it.
        If Len(clAccountBalance.Text) = 0 Then
            clAccountBalance.Text = 0
        End If

        ' The accepted range is ±99,999,999,999: for example, 99999999999 passes and 100000000000
        ' shows the message.
        If CType(clAccountBalance.Text, Double) > 99999999999 Or CType(clAccountBalance.Text, Double) < -99999999999 Then

            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clAccountBalance.Focus()
            Exit Sub
        End If

        ' The memo must be shorter than 2000 characters: 1999 passes and 2000 is rejected.
        If Len(memoAccountBook.Text) >= 2000 Then
            MessageBox.Show("备注文字过长！")
            memoAccountBook.Focus()
            Exit Sub
        End If

        ' The name check leaves out the book being edited, so saving a book under its own
        ' unchanged name is allowed.
        If CheckAccountBookName(txtTmpAccountBookID.Text, txtAccountBookName.Text) Then
            MessageBox.Show("该记帐本已经存在，请重新设置！")
            txtAccountBookName.Focus()
            Exit Sub
        End If

        Dim m As MsgBoxResult
        Dim strSQL As String
        m = MsgBox("您是否确定要修改该记帐本信息？", MsgBoxStyle.YesNo, "确认修改")
        If m = MsgBoxResult.Yes Then
            ' Single quotes are doubled in name and memo; balance and ID go in unquoted as
            ' numbers, the balance as it was read, without thousands separators.
            strSQL = "Update AccountBook Set AccountBookName = '" & Replace(txtAccountBookName.Text, "'", "''") & "',AccountBalance = " & CDec(clAccountBalance.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",AccountBookMemo = '" & Replace(memoAccountBook.Text, "'", "''") & "' Where AccountBookID = " & txtTmpAccountBookID.Text

            DoSQLExecute(strSQL)

            MessageBox.Show("该记帐本信息已经修改成功！")
            ' The edit fields keep the entered text, while the reload makes the row show the new
            ' values and resets the list's selection.
            boolDealAccountBook = True
            initlvAccountBook()
        End If
    End Sub

    Private Sub frmCreateAccountBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '加载记帐本
        initlvAccountBook()
    End Sub

    Private Sub lvAccountBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAccountBook.SelectedIndexChanged
        Dim objListViewItem As ListViewItem
        ' If the selection is cleared, the loop does not run and the fields keep the last book's
        ' values; if several rows are selected, the last one wins.
        For Each objListViewItem In Me.lvAccountBook.SelectedItems
            Me.txtAccountBookName.Text = objListViewItem.SubItems(1).Text
            Me.clAccountBalance.Text = objListViewItem.SubItems(2).Text
            Me.memoAccountBook.Text = objListViewItem.SubItems(3).Text
            Me.txtTmpAccountBookID.Text = objListViewItem.SubItems(6).Text
            ' A row with an empty marker is a balanced book, so its fields and OK are disabled.
            ' Otherwise they are re-enabled, because an earlier selection may have turned them
            ' off; delete and the menu actions are not affected either way.
            If objListViewItem.SubItems(0).Text.Length = 0 Then
                Me.clAccountBalance.Properties.Enabled = False
                Me.txtAccountBookName.Enabled = False
                Me.memoAccountBook.Enabled = False
                Me.btnOK.Enabled = False
            Else
                Me.clAccountBalance.Properties.Enabled = True
                Me.txtAccountBookName.Enabled = True
                Me.memoAccountBook.Enabled = True
                Me.btnOK.Enabled = True
            End If
        Next objListViewItem
    End Sub

    Private Sub btnNewAccountBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAccountBook.Click, menuAddAccountBook.Click
        Dim frmAddAccountBook As New frmAddAccountBook
        ' ShowDialog blocks until the add form closes, so the reload that follows picks up any
        ' book it inserted.
        frmAddAccountBook.ShowDialog()
        initlvAccountBook()
    End Sub
    Private Function CheckAccountBookName(ByVal AccountBookID As String, ByVal AccountBookName As String) As Boolean
        Dim strSQL As String
        ' Matches only rows with a different ID and the same name, with quotes doubled as in the
        ' update, so any row found means the name is already taken.
        strSQL = "Select * From AccountBook Where AccountBookID <> " & AccountBookID & " And AccountBookName = '" & Replace(AccountBookName, "'", "''") & "'"
        Dim dbrDB As OleDb.OleDbDataReader
        dbrDB = DoSQLReader(strSQL)
        ' A single row is enough to decide, so nothing is counted.
        If dbrDB.Read Then
            CheckAccountBookName = True
        Else
            CheckAccountBookName = False
        End If
        dbrDB.Close()
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, menuDelAccount.Click
        If Len(txtAccountBookName.Text) = 0 Or Len(txtTmpAccountBookID.Text) = 0 Then
            MessageBox.Show("请选择要删除的记帐本！")
            Exit Sub
        End If
        Dim m As MsgBoxResult
        Dim strSQL As String
        m = MsgBox("您是否确定要删除该记帐本？请注意原先属于该记帐本的所有帐务记录会随之被清除！", MsgBoxStyle.YesNo, "确认删除")

        If m = MsgBoxResult.Yes Then
            strSQL = "Delete From AccountBook Where AccountBookID = " & txtTmpAccountBookID.Text
            DoSQLExecute(strSQL)

            MessageBox.Show("该记帐本已被删除，它下面的所有帐务记录也已被删除！")

            ' After the reload, the edit fields are cleared so that later actions find no
            ' selection and ask the user to pick a book again.
            initlvAccountBook()
            txtAccountBookName.Text = ""
            clAccountBalance.Text = 0
            memoAccountBook.Text = ""
            txtTmpAccountBookID.Text = ""
            boolDealAccountBook = True
        End If
    End Sub

    Private Sub menuTotalCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTotalCount.Click
        If Len(txtAccountBookName.Text) = 0 Or Len(txtTmpAccountBookID.Text) = 0 Then
            MessageBox.Show("请选择要统计的记帐本！")
            Exit Sub
        End If

        Dim frmTotalCount As New frmTotalCount
        ' The selected ID is passed as an Integer to frmTotalCount's own ShowDialog.
        frmTotalCount.ShowDialog(CInt(txtTmpAccountBookID.Text))

    End Sub

    Private Sub menuSetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSetDefault.Click
        If Len(txtAccountBookName.Text) = 0 Or Len(txtTmpAccountBookID.Text) = 0 Then
            MessageBox.Show("请选择要设为默认的记帐本！")
            Exit Sub
        End If

        ' The default book is stored per user in Admin, as the main window's 设为默认帐簿 does.
        Dim myCommand As New OleDb.OleDbCommand("Update Admin Set AccountBookID = ? Where UserName = ?", conn)
        ' OleDb matches ? placeholders by position and not by name, so the parameters must be
        ' added in the same order as they appear in the SQL.
        myCommand.Parameters.AddWithValue("AccountBookID", CInt(txtTmpAccountBookID.Text))
        myCommand.Parameters.AddWithValue("UserName", strUserName)
        myCommand.ExecuteNonQuery()
        ' The in-memory intAccountBook is set to the same ID as the Admin row just written, so
        ' both hold the new default.
        intAccountBook = CInt(txtTmpAccountBookID.Text)

        MessageBox.Show("默认记帐本已修改为<" & txtAccountBookName.Text & ">！")
    End Sub
End Class
