' Shows every income and expense type from the Type table in a list view and lets the user edit,
' add or delete them. Choosing a row copies its columns into the edit fields and puts its TypeID
' in the hidden txtTmpTypeID box. The update and delete handlers both act on that TypeID. After
' each change the list is reloaded from the database, and boolDealAccountType is set to True.
Imports System.Data.OleDb

Public Class frmCreateType
    Inherits 个人理财.frmStantard

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds lvType from the Type table, sorted by InOut and then TypeName. Each row holds a
    ''' marker, name, default, memo, two blank columns and the TypeID at index 6.
    ''' lvType_SelectedIndexChanged reads these columns back by position, so their order must stay
    ''' as it is.
    ''' </summary>
    Private Sub initlvAccountType()
        lvType.Items.Clear()

        Dim SQL As String
        Dim oleReader As OleDbDataReader
        Dim lvItem As ListViewItem
        Dim lvItem1 As ListViewItem


        SQL = "Select * From Type Order By InOut,TypeName"
        oleReader = DoSQLReader(SQL)
        While oleReader.Read()
            ' When InOut is true the row gets a single-space marker and image 0; otherwise it gets
            ' an empty marker and image 1. The selection handler checks for that space to set the
            ' radio group.
            If oleReader("InOut") Then
                lvItem = New ListViewItem(" ", 0)
                lvItem.SubItems.Add(oleReader("TypeName").ToString)
                lvItem.SubItems.Add(oleReader("TypeDefault").ToString)
                lvItem.SubItems.Add(oleReader("TypeMemo").ToString)
                lvItem.SubItems.Add("")
                lvItem.SubItems.Add("")
                lvItem.SubItems.Add(oleReader("TypeID").ToString)
                lvType.Items.AddRange(New ListViewItem() {lvItem})
            Else
                lvItem1 = New ListViewItem("", 1)
                lvItem1.SubItems.Add(oleReader("TypeName").ToString)
                lvItem1.SubItems.Add(oleReader("TypeDefault").ToString)
                lvItem1.SubItems.Add(oleReader("TypeMemo").ToString)
                lvItem1.SubItems.Add("")
                lvItem1.SubItems.Add("")
                lvItem1.SubItems.Add(oleReader("TypeID").ToString)
                lvType.Items.AddRange(New ListViewItem() {lvItem1})
            End If
        End While
        oleReader.Close()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub frmCreateType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initlvAccountType()
    End Sub

    ''' <summary>
    ''' Fills the edit fields from the selected row. If several rows are selected, the values from
    ''' the last one are left in the fields.
    ''' </summary>
    Private Sub lvType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvType.SelectedIndexChanged
        Dim objItem As ListViewItem
        For Each objItem In lvType.SelectedItems
            txtTypeName.Text = objItem.SubItems(1).Text
            If objItem.SubItems(0).Text = " " Then
                rdInOut.SelectedIndex = 0
            Else
                rdInOut.SelectedIndex = 1
            End If
            clTypeDefault.Text = objItem.SubItems(2).Text
            memoType.Text = objItem.SubItems(3).Text
            txtTmpTypeID.Text = objItem.SubItems(6).Text
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The hidden ID is empty until a row has been selected, and it is emptied again after a
        ' delete.
        If Len(txtTmpTypeID.Text) = 0 Then
            MessageBox.Show("请选择要修改的费用类型！")
            Exit Sub
        End If
        If Len(txtTypeName.Text) = 0 Then
            MessageBox.Show("请输入费用类型名称！")
            txtTypeName.Focus()
            Exit Sub
        End If
        ' A name that belongs to a different TypeID blocks the update.
        If CheckTypeName(txtTmpTypeID.Text, txtTypeName.Text) Then
            MessageBox.Show("该费用类型已经存在，请重新设置！")
            txtTypeName.Focus()
            Exit Sub
        End If
        ' A blank default is stored as 0, which also keeps the CDbl calls below from failing on
        ' empty text.
        If Len(clTypeDefault.Text) = 0 Then
            clTypeDefault.Text = 0
        End If
        ' Only values from -99999999999 to 99999999999 pass this check; for example, 100000000000
        ' is rejected.
        If CDbl(clTypeDefault.Text) > 99999999999.0# Or CDbl(clTypeDefault.Text) < -99999999999.0# Then
            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clTypeDefault.Focus()
            Exit Sub
        End If
        If Len(memoType.Text) >= 2000 Then
            MessageBox.Show("备注文字过长！")
            memoType.Focus()
            Exit Sub
        End If
        Dim MsgResult As MsgBoxResult
        MsgResult = MsgBox("您是否确定要修改该费用类型属性？", MsgBoxStyle.YesNo, "确认修改")
        If MsgResult = MsgBoxResult.Yes Then
            Dim SQL As String
            ' Apostrophes in text fields are doubled to keep the SQL literal valid. The default is
            ' written with the invariant culture, so a value entered as 12,5 under a comma-decimal
            ' culture is sent as 12.5. InOut takes the radio group's text exactly as it appears.
            SQL = "Update Type Set TypeName = '" & Replace(txtTypeName.Text, "'", "''") & "'," & _
                  "InOut = " & rdInOut.Text & "," & _
                  "TypeMemo = '" & Replace(memoType.Text, "'", "''") & "'," & _
                  "TypeDefault = " & CDec(clTypeDefault.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
                  "Where TypeID = " & txtTmpTypeID.Text
            DoSQLExecute(SQL)
            MessageBox.Show("该费用类型属性已经修改成功！")
            initlvAccountType()
            boolDealAccountType = True
        End If
    End Sub


    ''' <summary>
    ''' Returns True when another row, one with a different TypeID, already has this name. Because
    ''' the row being edited is excluded, saving a type under its own unchanged name still passes.
    ''' </summary>
    Private Function CheckTypeName(ByVal TypeID As String, ByVal TypeName As String) As Boolean
        Dim oleReader As OleDbDataReader

        Dim SQL As String
        SQL = "Select * From Type Where TypeID <> " & TypeID & " And TypeName = '" & Replace(TypeName, "'", "''") & "'"
        oleReader = DoSQLReader(SQL)
        If oleReader.Read() Then
            CheckTypeName = True
        Else
            CheckTypeName = False
        End If
        oleReader.Close()
    End Function

    ''' <summary>
    ''' The list is reloaded after the dialog closes, so any type added there shows up here.
    ''' </summary>
    Private Sub btnNewType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewType.Click
        Dim frm As New frmAddType
        frm.ShowDialog()
        initlvAccountType()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Both the name and the ID must be filled in, which means a row has to be selected.
        If Len(txtTypeName.Text) = 0 Or Len(txtTmpTypeID.Text) = 0 Then
            MessageBox.Show("请选择要删除的费用类型！")
            Exit Sub
        End If
        Dim MsgResult As MsgBoxResult
        MsgResult = MsgBox("您是否确定要删除该费用类型记录？请注意原先属于该费用类型的所有帐务记录会随之被清除！", MsgBoxStyle.YesNo, "确认删除")
        If MsgResult = MsgBoxResult.Yes Then
            Dim SQL As String
            ' The row is removed by the TypeID held in the hidden box.
            SQL = "Delete From Type Where TypeID = " & txtTmpTypeID.Text
            DoSQLExecute(SQL)
            MessageBox.Show("该费用类型属性已被删除！")
            initlvAccountType()
            ' Clearing the name and ID blocks another delete or change until a row is selected again.
            txtTypeName.Text = ""
            txtTmpTypeID.Text = ""
            memoType.Text = ""
            boolDealAccountType = True
        End If
    End Sub
End Class
