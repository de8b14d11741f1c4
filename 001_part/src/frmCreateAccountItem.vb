' Collects one entry and inserts it as a row in the Account table for the account book whose ID is
' passed to ShowDialog and kept in a textbox. On load, the date defaults to now and two combos are
' filled from the Type table in one pass, so their item indexes line up. Picking a type copies its
' default amount into the amount field. OK validates each input, asks for confirmation, then runs
' the insert and closes the form.
Option Strict Off
Option Explicit On 
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Partial Public Class frmCreateAccountItem
    Inherits frmStantard

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The ID is stored before the modal call, so it is already in place when Load runs and when OK
    ''' builds the insert.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Message As String)
        txtTmpAccountBookID.Text = Message
        Me.ShowDialog()
        Application.DoEvents()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Len(dtAccountDate.Text) = 0 Then
            MessageBox.Show("请输入日期！")
            dtAccountDate.Focus()
            Exit Sub
        End If

        If Len(clAccountSum.Text) = 0 Then
            MessageBox.Show("请输入金额！")
            clAccountSum.Focus()
            Exit Sub
        End If

        ' A parsable zero such as "0.00" passes the empty check, so it is rejected here.
        If CDbl(clAccountSum.Text) = 0 Then
            MessageBox.Show("请输入金额！")
            clAccountSum.Focus()
            Exit Sub
        End If


        If CDbl(clAccountSum.Text) > 99999999999.0# Or CDbl(clAccountSum.Text) < -99999999999.0# Then
            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clAccountSum.Focus()
            Exit Sub
        End If

        If Len(cmbAccountType.Value) = 0 Then
            MessageBox.Show("请选择费用类型！")
            cmbAccountType.Focus()
            Exit Sub
        End If

        ' The memo must stay under 2000 characters, so 1999 is the longest accepted.
        If Len(memoAccount.Text) >= 2000 Then
            MessageBox.Show("备注文字过长！")
            memoAccount.Focus()
            Exit Sub
        End If


        Dim Msg As MsgBoxResult
        Msg = MsgBox("您是否确定要添加费用记录？", MsgBoxStyle.YesNo, "确认添加")
        If Msg = MsgBoxResult.Yes Then
            Dim strSQL As String

            strSQL = "Insert Into Account(" & _
                    "AccountDate," & _
                    "AccountSum," & _
                    "AccountMemo," & _
                    "TypeID," & _
                    "AccountBookID" & _
                    ") Values('" & _
                    dtAccountDate.Text & "'," & _
                    CDec(clAccountSum.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & _
                    Replace(memoAccount.Text, "'", "''") & "'," & _
                    cmbAccountType.Value & "," & _
                    txtTmpAccountBookID.Text & ")"

            DoSQLExecute(strSQL)
            MessageBox.Show("数据插入成功！" & vbCrLf & "小林提醒您：请时刻牢记，勤俭持家！")
            Me.Close()
        End If

    End Sub

    Private Sub frmCreateAccountItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtAccountDate.DateTime = Now.ToString
        initAccountType()
    End Sub

    Private Sub btnEditAccountType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAccountType.Click
        Dim frmCreateTypeModel As New frmCreateType
        frmCreateTypeModel.ShowDialog()
        ' Reloads both combos so types added or changed in the dialog appear at once.
        initAccountType()
    End Sub

    Private Sub initAccountType()
        '初始化下拉列表
        Dim rs As OleDbDataReader
        Dim strSQL As String

        '清空支出类型
        cmbAccountType.Properties.Items.Clear()
        cmbTypeDefault.Properties.Items.Clear()

        ' Each row adds one item to both combos, so index i in both refers to the same TypeID.
        ' Image 0 marks rows whose InOut is true, and image 1 marks the rest.
        strSQL = "Select * From Type Order By InOut,TypeName"
        rs = DoSQLReader(strSQL)
        cmbAccountType.Properties.SmallImages = imageList1
        cmbAccountType.Properties.LargeImages = imageList2
        While rs.Read
            If rs("InOut") Then
                cmbAccountType.Properties.Items.AddRange(New Object() {New ImageComboBoxItem(rs("TypeName"), rs("TypeID"), 0)})
            Else
                cmbAccountType.Properties.Items.AddRange(New Object() {New ImageComboBoxItem(rs("TypeName"), rs("TypeID"), 1)})
            End If
            cmbTypeDefault.Properties.Items.AddRange(New Object() {New ImageComboBoxItem(rs("TypeDefault"), rs("TypeID"), 0)})
        End While
        rs.Close()
    End Sub

    Private Sub cmbAccountType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAccountType.SelectedIndexChanged
        ' Relies on the aligned indexes from initAccountType to fetch the matching default amount.
        cmbTypeDefault.SelectedIndex = cmbAccountType.SelectedIndex
        clAccountSum.Text = cmbTypeDefault.Text
    End Sub

End Class
