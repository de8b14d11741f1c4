' Adds a new expense type. The OK handler checks the name, default amount and memo, and uses
' CheckTypeName to reject a duplicate name. After confirmation it inserts the row into the Type
' table, sets boolDealAccountType to True and closes the form.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Public Class frmAddType

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim intResult As MsgBoxResult
        Dim strSQL As String

        '进行数据的有效性检测


        If Len(txtTypeName.Text) = 0 Then
            MessageBox.Show("请输入费用类型名称！")
            txtTypeName.Focus()
            Exit Sub
        End If


        ' Passing "0" excludes only a row whose TypeID is 0, so any other existing type with this
        ' name counts as a duplicate.
        If CheckTypeName("0", txtTypeName.Text) = True Then
            MessageBox.Show("该费用类型已经存在，请重新设置！")
            txtTypeName.Focus()
            Exit Sub
        End If

        ' A blank default becomes 0 so CDbl below does not fail and the insert never gets an empty
        ' value in place of the number. The insert writes the number as it was read, without
        ' thousands separators.
        If Len(clTypeDefault.Text) = 0 Then
            clTypeDefault.Text = 0
        End If

        ' The allowed range is ±99999999999, so a default of 100000000000 is rejected.
        If CDbl(clTypeDefault.Text) > 99999999999.0 Or CDbl(clTypeDefault.Text) < -99999999999.0 Then
            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clTypeDefault.Focus()
            Exit Sub
        End If

        ' The check uses >=, so a memo may have at most 1999 characters.
        If Len(memoType.Text) >= 2000 Then
            MessageBox.Show("备注文字过长！")
            memoType.Focus()
            Exit Sub
        End If

        intResult = MsgBox("您是否确定要添加新费用类型？", MsgBoxStyle.YesNo, "确认添加")

        If intResult = MsgBoxResult.Yes Then
            ' Each single quote is doubled (a'b becomes a''b). rdInOut.Text goes into the
            ' statement unquoted.
            strSQL = "Insert into Type(TypeName,InOut,TypeMemo,TypeDefault) Values( '" & Replace(txtTypeName.Text, "'", "''") & "'," & rdInOut.Text & ",'" & Replace(memoType.Text, "'", "''") & "'," & CDec(clTypeDefault.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

            Call DoSQLExecute(strSQL)

            MessageBox.Show("新费用类型属性已经创建成功！")

            boolDealAccountType = True
            Me.Close()
        End If

    End Sub

    Private Function CheckTypeName(ByVal TypeID As String, ByVal TypeName As String) As Boolean
        Dim tmpRs As OleDbDataReader
        Dim strSQL As String

        ' A single matching row is enough to report the name as taken.
        strSQL = "Select * From Type Where TypeID <> " & TypeID & " And TypeName = '" & Replace(TypeName, "'", "''") & "'"

        tmpRs = DoSQLReader(strSQL)

        If tmpRs.Read Then
            CheckTypeName = True
        Else
            CheckTypeName = False
        End If

        ' The reader is read once and then closed.
        tmpRs.Close()

    End Function

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

End Class
