''' <summary>
''' Form for settling an account book or merging one account book's records into another. All three
''' list boxes are bound to the same query of books whose IsBalance is false. The settle button
''' confirms and then opens one of three dialogs with the selected book ID. The merge button
''' rewrites Account rows in SQL, marks the source book balanced, sets boolDealAccountBook and
''' closes. Both actions rebind the lists afterwards so a book that was just settled or merged drops
''' out.
''' </summary>
Public Class frmBalanceAccountBook

    ''' <summary>
    ''' Each call builds its own view, so the three lists keep separate selections. DisplayMember
    ''' shows the book name while SelectedValue returns the AccountBookID.
    ''' </summary>
    Private Sub initAccountBook(ByVal listName As ListBox)

        Dim dvAccountBook As New DataView

        dvAccountBook = CreateDataView("AccountBook", "Order by AccountBookID", "Where IsBalance = false")
        With listName
            .DataSource = dvAccountBook
            .DisplayMember = "AccountBookName"
            .ValueMember = "AccountBookID"
        End With

    End Sub

    ''' <summary>
    ''' Rebinds every list after a change so they reflect the current IsBalance flags.
    ''' </summary>
    Private Sub initAccountBook()
        initAccountBook(listFrom)
        initAccountBook(listTo)
        initAccountBook(listBalance)
    End Sub

    Private Sub frmBalanceAccountBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initAccountBook()
        ' All lists share the same query, so an empty listBalance means no unbalanced book exists
        ' and the form closes before any use.
        If listBalance.Items.Count < 1 Then
            MessageBox.Show("没有合适的记帐本可供操作！")
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub btnCancle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle1.Click
        ' Clears the settle panel: no book selected and the first option restored.
        listBalance.SelectedIndex = -1
        rdMethod1.Checked = True
    End Sub

    Private Sub btnCancle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle2.Click
        listFrom.SelectedIndex = -1
        listTo.SelectedIndex = -1
    End Sub

    Private Sub btnOK1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK1.Click
        If listBalance.SelectedIndex < 0 Then
            MessageBox.Show("请选择要结算的记帐本！")
            listBalance.Focus()
            Exit Sub
        End If
        ' Every option asks the same confirmation and then passes the selected ID to a different
        ' form's ShowDialog. The selection is reset whether the answer was Yes or No.
        If rdMethod1.Checked = True Then

            Dim Msg As MsgBoxResult = MsgBox("您是否确定要结算该记帐本？您以后将不能再在该记帐本内进行记帐操作！", MsgBoxStyle.YesNo, "确认封帐")
            Select Case Msg
                Case MsgBoxResult.Yes

                    Dim frmTemp As New frmJieSuan
                    frmTemp.ShowDialog(listBalance.SelectedValue)

                Case MsgBoxResult.No
            End Select
            listBalance.SelectedIndex = -1
            rdMethod1.Checked = True

        ElseIf rdMethod2.Checked = True Then
            Dim Msg As MsgBoxResult = MsgBox("您是否确定要结算该记帐本？您以后将不能再在该记帐本内进行记帐操作！", MsgBoxStyle.YesNo, "确认封帐")
            Select Case Msg
                Case MsgBoxResult.Yes

                    Dim frmTemp As New frmAddAccountBook
                    frmTemp.ShowDialog(listBalance.SelectedValue)

                Case MsgBoxResult.No
            End Select
            listBalance.SelectedIndex = -1
            rdMethod1.Checked = True
        ElseIf rdMethod3.Checked = True Then
            Dim Msg As MsgBoxResult = MsgBox("您是否确定要结算该记帐本？您以后将不能再在该记帐本内进行记帐操作！", MsgBoxStyle.YesNo, "确认封帐")
            Select Case Msg
                Case MsgBoxResult.Yes
                    Dim frmTemp As New frmAddAccountItem
                    frmTemp.ShowDialog(listBalance.SelectedValue)

                Case MsgBoxResult.No
            End Select
            listBalance.SelectedIndex = -1
            rdMethod1.Checked = True
        Else
            MessageBox.Show("请选择您要进行的操作！")
            rdMethod1.Focus()
            Exit Sub
        End If

        ' Runs after any of the three branches, including a No answer.
        initAccountBook()

    End Sub

    Private Sub btnOK2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK2.Click
        If listFrom.SelectedIndex < 0 Then
            MessageBox.Show("请选择要合并的记帐本！")
            listFrom.Focus()
            Exit Sub
        End If
        If listTo.SelectedIndex < 0 Then
            MessageBox.Show("请选择目标记帐本！")
            listTo.Focus()
            Exit Sub
        End If
        ' Compares the bound IDs, not the displayed names.
        If listFrom.SelectedValue = listTo.SelectedValue Then
            MessageBox.Show("源与目标不能相同！")
            Exit Sub
        End If

        Dim Msg As MsgBoxResult = MsgBox("您是否确定要将<" & listFrom.Text & ">中的费用记录合并至<" & listTo.Text & ">中？", _
                                                   MsgBoxStyle.YesNo, "确认添加")
        If Msg = MsgBoxResult.Yes Then

            ' Moves every Account row of the source book to the target and appends the current
            ' time and the source name to AccountMemo. Single quotes in the name are doubled to
            ' fit the SQL string literal.
            Dim strSQL As String = "Update Account Set AccountBookID = " & listTo.SelectedValue & _
                                   ",AccountMemo = AccountMemo + '" & vbCrLf & "(于" _
                                    & Now.ToString & "，由记帐本<" & Replace(listFrom.Text, "'", "''") & ">转入)' Where AccountBookID = " & listFrom.SelectedValue

            Call DoSQLExecute(strSQL)

            ' Marks the source balanced so the rebind below hides it from all lists.
            strSQL = "Update AccountBook Set IsBalance = true Where AccountBookID = " & listFrom.SelectedValue
            Call DoSQLExecute(strSQL)
            initAccountBook()

            ' This is the only place in this form that sets this shared flag.
            boolDealAccountBook = True

            MessageBox.Show("记帐本合并成功！")

            Me.Close()

        End If

    End Sub

    Private Sub btnClose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose1.Click
        Me.Close()
    End Sub

    Private Sub btnClose2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose2.Click
        Me.Close()
    End Sub

End Class
