''' <summary>
''' A dialog that settles one account book by posting its net result as a single record into another
''' book. ShowDialog(AccountBookID) stores the source book ID before the form opens, because Load
''' reads it. Load first sums that book's income and expenses with its opening balance, which sets
''' flag. It then lists only income or only expense types to match the sign, and offers the other
''' unsettled books as targets. Confirming validates the input, inserts the positive amount into
''' Account under the chosen book, marks the source book settled and raises
''' mdlConstant.boolDealAccountBook.
''' </summary>
Public Class frmAddAccountItem

	Public Sub New()
		MyBase.New()

		'该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

		'在 InitializeComponent() 调用之后添加任何初始化

	End Sub

#Region " 属性声明 "

	'假定个人理财就只有一个总账本，总账本的日常费用就是所有日常费用相加
    Public intAccountBookID As Integer = 0
    ''' <summary>
    ''' Net result of the source book, opening balance plus income minus expenses. It starts at 0
    ''' and is never reset, so the sums are only correct for the first Load of an instance.
    ''' </summary>
    Public fltTotal As Decimal = 0
    Public fltIn As Decimal = 0
    Public fltOut As Decimal = 0
    Public fltAccountBalance As Decimal = 0
    ''' <summary>
    ''' Earliest and latest AccountDate of the source book. They stay empty when the book has no
    ''' entries, because Min/Max then return NULL.
    ''' </summary>
    Public minAccountDate As String = ""
    Public maxAccountDate As String = ""
    ''' <summary>
    ''' Set by initTotalCount: 1 when fltTotal is zero or more, otherwise 0. initAccountType uses it
    ''' to list only income types (InOut = true) or only expense types.
    ''' </summary>
    Public flag As Short = 0

#End Region

#Region " 公共函数区域 "

    ''' <summary>
    ''' Sets intAccountBookID before the modal show, so Load runs initTotalCount and initAccountBook
    ''' against that book instead of the default 0.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal AccountBookID As Integer)

        '建立一个需要重载構造函數的窗體
        intAccountBookID = AccountBookID
        ShowDialog()
        System.Windows.Forms.Application.DoEvents()

    End Sub

#End Region

#Region " 事件区域 "

	Private Sub frmAddAccountItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtAccountDate.DateTime = Now.ToString
        '初始化Count值
        initTotalCount(intAccountBookID)
        '初始化费用类别
        initAccountType(flag)
        '初始化记入账本
        initAccountBook(intAccountBookID)

    End Sub

	Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

		Me.Close()

	End Sub

    ''' <summary>
    ''' Checks run in order and the first failure focuses its control and stops. The amount may be
    ''' negative here; it is stored as its absolute value further down.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' 验证数据的正确性(格式,是否为空，是否大于数据库定义长度等)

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

        ' Rejects amounts whose magnitude exceeds 99999999999.
        If clAccountSum.Text > 99999999999.0 Or clAccountSum.Text < -99999999999.0 Then

            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clAccountSum.Focus()
            Exit Sub
        End If

        If Len(cmbAccountType.Value) = 0 Then

            MessageBox.Show("请选择费用类型！")
            cmbAccountType.Focus()
            Exit Sub
        End If

        If Len(cmbAccountBook.Value) = 0 Then

            MessageBox.Show("请选择记帐本！")
            cmbAccountBook.Focus()
            Exit Sub
        End If

        If Len(memoAccount.Text) >= 2000 Then

            MessageBox.Show("备注文字过长！")
            memoAccount.Focus()
            Exit Sub
        End If

        ' A negative settlement, for example -30, is saved as 30. The expense type chosen from the
        ' flag = 0 list carries the direction instead of the sign.
        If clAccountSum.Text < 0 Then

            clAccountSum.Text = clAccountSum.Text * -1
        End If

        Dim ReturnMsg As MsgBoxResult

        ReturnMsg = MsgBox("您是否确定要添加费用记录？", MsgBoxStyle.YesNo, "确认添加")

        If (ReturnMsg = MsgBoxResult.Yes) Then

            Dim str As String

            Dim decAccountSum As Decimal = CDec(clAccountSum.Text)
            Dim intTypeID As Integer = CInt(cmbAccountType.Value)
            Dim intTargetBookID As Integer = CInt(cmbAccountBook.Value)

            ' Single quotes in the date and memo are doubled so the text stays inside its SQL
            ' string literal. Numbers use the invariant culture so the decimal separator is always
            ' a dot.
            str = "Insert Into Account(AccountDate,AccountSum,AccountMemo,TypeID,AccountBookID) Values('" & Replace(dtAccountDate.Text, "'", "''") & "'," & decAccountSum.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & Replace(memoAccount.Text, "'", "''") & "'," & intTypeID.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & intTargetBookID.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            mdlCommon.DoSQLExecute(str)

            ' Marks the source book settled, not the target book. initAccountBook then leaves it
            ' out of future target lists because of its IsBalance = false filter.
            str = "Update AccountBook Set IsBalance = true Where AccountBookID = " & intAccountBookID
            mdlCommon.DoSQLExecute(str)
            MessageBox.Show("数据插入成功！" & vbCrLf & "小李提醒您：请时刻牢记，勤俭持家！")
            ' Shared flag, set only after both statements have run.
            mdlConstant.boolDealAccountBook = True

            Me.Close()
        End If

    End Sub

    Private Sub initAccountType(ByVal flag As Short)
        ' 功能：初始化费用类型
        ' 参数：flag as short

        cmbAccountType.Properties.Items.Clear()

        Dim str As String
        str = ""

        ' flag = 1 keeps only income types, and any other value keeps only expense types, so the
        ' list always holds one kind.
        If flag = 1 Then

            str = " Where InOut = true"
        Else

            str = " Where InOut = false"
        End If

        Dim oleReader As OleDb.OleDbDataReader
        Dim strSQL As String = "Select * From Type" & str & " Order By InOut,TypeName"

        oleReader = mdlCommon.DoSQLReader(strSQL)

        '设置图片控件
        cmbAccountType.Properties.LargeImages = imageList2

        Do While oleReader.Read()

            ' Image index 0 marks income types and 1 marks expense types. Each item's value is its
            ' TypeID, which the save handler reads back with CInt.
            If CType(oleReader("InOut"), Boolean) Then

                cmbAccountType.Properties.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(CType(oleReader("TypeName"), String), oleReader("TypeID"), 0)})
            Else

                cmbAccountType.Properties.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(CType(oleReader("TypeName"), String), oleReader("TypeID"), 1)})
            End If

        Loop

        oleReader.Close()

    End Sub

    Private Sub initAccountBook(ByVal AccountBookID As Integer)
        ' 功能：初始化账本名称
        ' 参数：AccountBookID

        cmbAccountBook.Properties.Items.Clear()

        Dim oleReader As OleDb.OleDbDataReader
        ' Lists settled-free books other than the source, so the source book cannot receive its
        ' own settlement.
        Dim strSQL As String = "Select * From AccountBook Where IsBalance = false And AccountBookID <> " & AccountBookID & " Order By AccountBookName"

        oleReader = mdlCommon.DoSQLReader(strSQL)

        '设置图片控件
        cmbAccountType.Properties.LargeImages = imageList2

        Do While oleReader.Read()

            ' Each item's value is its AccountBookID. Index 2 is the book image.
            cmbAccountBook.Properties.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem(CType(oleReader("AccountBookName"), String), oleReader("AccountBookID"), 2)})
        Loop

        oleReader.Close()

    End Sub

    Private Sub initTotalCount(ByVal AccountBookID As Integer)
        ' 功能：计算总金额
        ' 参数：AccountBookID

        If AccountBookID = 0 Then
            ' No book was given, so the totals, flag and memo text stay at their defaults and
            ' expense types are listed.
            Exit Sub
        End If
        Dim oleReader As OleDb.OleDbDataReader
        Dim strSQL As String = "Select * From viewAccountDetail Where AccountBookID = " & AccountBookID
        Dim strAccountBookName

        oleReader = mdlCommon.DoSQLReader(strSQL)

        strAccountBookName = ""

        ' Each row adds its AccountSum to income or to expenses depending on the InOut of its
        ' type.
        Do While oleReader.Read()

            If CType(oleReader("InOut"), Boolean) Then

                fltIn = fltIn + oleReader("AccountSum")
            Else

                fltOut = fltOut + oleReader("AccountSum")
            End If
        Loop

        oleReader.Close()

        strSQL = "Select * From AccountBook  Where AccountBookID = " & AccountBookID

        oleReader = mdlCommon.DoSQLReader(strSQL)

        If oleReader.Read() Then

            fltAccountBalance = oleReader("AccountBalance")
            strAccountBookName = oleReader("AccountBookName")
        End If

        oleReader.Close()

        '设置费用结算
        fltTotal = fltAccountBalance + fltIn - fltOut

        ' Example: opening balance 100, income 50, expenses 80 gives 70, so flag = 1. With
        ' expenses of 200 the result is -50, so flag = 0.
        If fltTotal >= 0 Then

            flag = 1
        Else

            flag = 0
        End If

        '求出该帐本的起始时间到截止时间
        strSQL = "Select Min(AccountDate) As minAccountDate,Max(AccountDate) As maxAccountDate From viewAccountDetail Where AccountBookID = " & AccountBookID

        oleReader = mdlCommon.DoSQLReader(strSQL)

        If oleReader.Read() Then

            ' Min/Max over an empty set give one row of NULLs. The checks keep the date fields
            ' empty in that case.
            If Not oleReader.IsDBNull(0) Then

                minAccountDate = CType(oleReader("minAccountDate"), String)
            End If

            If Not oleReader.IsDBNull(1) Then

                maxAccountDate = CType(oleReader("maxAccountDate"), String)
            End If
        End If

        oleReader.Close()

        '设置描述信息
        '初始为空白，所以就不添加一个空格了
        memoAccount.Text = memoAccount.Text & "起始时间：" & minAccountDate & "，截止时间：" & maxAccountDate & vbCrLf
        ' Appended to whatever the memo already holds. All amounts are rounded to 2 places for
        ' display.
        memoAccount.Text = memoAccount.Text & "期初余额：￥" & Math.Round(fltAccountBalance, 2) & vbCrLf
        memoAccount.Text = memoAccount.Text & "收入费用：￥" & Math.Round(fltIn, 2) & vbCrLf
        memoAccount.Text = memoAccount.Text & "支出费用：￥" & Math.Round(fltOut, 2) & vbCrLf
        memoAccount.Text = memoAccount.Text & "费用结算：￥" & Math.Round(fltTotal, 2) & vbCrLf
        ' The amount box is pre-filled with the rounded net result, which may be negative.
        clAccountSum.Text = Math.Round(fltTotal, 2)

        memoAccount.Text = memoAccount.Text + ("<" & strAccountBookName & ">于" & Now & " 结算" & Math.Round(fltTotal, 2) & "元，记作费用项。")

    End Sub


    Private Sub btnEditAccountType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAccountType.Click
        Dim frmTemp As frmCreateType
        frmTemp = New frmCreateType
        frmTemp.ShowDialog()
        ' Reloads the type list after the type dialog closes so new types appear. It uses the same
        ' flag filter.
        initAccountType(flag)
    End Sub

#End Region

End Class
