' Creates a new account book after checking its name, opening balance and memo. When it is opened
' through the ShowDialog overload with a nonzero book ID, the Load handler settles that book by
' prefilling its final total as the new opening balance, along with a memo, and sets txtFlag to
' "Balance". On confirmation, btnOK_Click inserts the new book and, if that flag is set, marks the
' source book as balanced.
Option Strict Off
Option Explicit On 
Public Class frmAddAccountBook

    Public Sub New()
        MyBase.New()

        '这个调用是 Windows Form 设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' ID of the book being settled; 0 means a plain creation, and initTotalCount then returns
    ''' early.
    ''' </summary>
    Public intAccountBookID As Integer = 0
    Public fltTotal As Decimal = 0
    Public fltIn As Decimal = 0
    Public fltOut As Decimal = 0
    Public fltAccountBalance As Decimal = 0

    ''' <summary>
    ''' Stores the ID before the modal dialog opens, so the Load handler can read it.
    ''' </summary>
    Overloads Sub ShowDialog(ByVal AccountBookID As Integer)
        intAccountBookID = AccountBookID
        Me.ShowDialog()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '检查数据
        If Len(txtAccountBookName.Text) = 0 Then
            MessageBox.Show("请输入记帐本名称！")
            txtAccountBookName.Focus()
            Exit Sub
        End If

        ' Passing "0" excludes only ID 0 from the comparison, so the name is checked against the
        ' existing books.
        If CheckAccountBookName("0", txtAccountBookName.Text) = True Then
            MessageBox.Show("该记帐本已经存在，请重新设置！")
            txtAccountBookName.Focus()
            Exit Sub
        End If

        ' An empty balance is treated as zero before the numeric checks.
        If Len(clAccountBalance.Text) = 0 Then
            clAccountBalance.Text = 0
        End If

        If CDbl(clAccountBalance.Text) > 99999999999.0 Or CDbl(clAccountBalance.Text) < -99999999999.0 Then
            MessageBox.Show("哇赛，这么多钱？俺这个小理财工具可管不了，嚯嚯！")
            clAccountBalance.Focus()
            Exit Sub
        End If

        If Len(memoAccountBook.Text) >= 2000 Then
            MessageBox.Show("备注文字过长！")
            memoAccountBook.Focus()
            Exit Sub
        End If
        '检查数据 完
        Dim Msg As MsgBoxResult
        Msg = MsgBox("您是否确定要添加新记帐本？", MsgBoxStyle.YesNo, "确认添加")
        If Msg = MsgBoxResult.Yes Then
            Dim strSQL As String
            ' Doubling single quotes keeps the text inside the SQL literals, and the invariant
            ' culture always writes the balance with a period as the decimal point.
            strSQL = "Insert into AccountBook(AccountBookName,AccountBalance,AccountBookMemo) " & _
                    "Values( '" & Replace(txtAccountBookName.Text, "'", "''") & "'," & CDec(clAccountBalance.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & Replace(memoAccountBook.Text, "'", "''") & "')"
            DoSQLExecute(strSQL)
            ' Set only by initTotalCount, this flags the source book (intAccountBookID), not the
            ' newly inserted one.
            If txtFlag.Text = "Balance" Then
                strSQL = "Update AccountBook Set IsBalance = true Where AccountBookID = " & intAccountBookID
                DoSQLExecute(strSQL)
            End If
            MessageBox.Show("新记帐本已经创建成功！")
            Me.Close()
            boolDealAccountBook = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True if any book other than the given ID already has this name; the reader is closed
    ''' before returning.
    ''' </summary>
    Private Function CheckAccountBookName(ByVal AccountBookID As String, ByVal AccountBookName As String) As Boolean
        Dim dr As OleDb.OleDbDataReader
        Dim strSQL As String
        strSQL = "Select * From AccountBook Where AccountBookID <> " & AccountBookID & " And AccountBookName = '" & Replace(AccountBookName, "'", "''") & "'"
        dr = DoSQLReader(strSQL)
        If dr.Read() Then
            CheckAccountBookName = True
        Else
            CheckAccountBookName = False
        End If
        dr.Close()
    End Function

    Private Sub initTotalCount(ByVal AccountBookID As Integer)
        If AccountBookID = 0 Then
            Return
        End If
        Dim dr As OleDb.OleDbDataReader
        Dim strSQL As String
        strSQL = "Select * From viewAccountDetail Where AccountBookID = " & AccountBookID
        dr = DoSQLReader(strSQL)
        Dim strName As Object = ""

        ' A true InOut value adds the sum to income, and false adds it to expense.
        While dr.Read
            If dr("InOut") Then
                fltIn += dr("AccountSum")
            Else
                fltOut += dr("AccountSum")
            End If
        End While

        dr.Close()

        strSQL = "Select * From AccountBook  Where AccountBookID = " & AccountBookID
        dr = DoSQLReader(strSQL)
        If dr.Read Then
            fltAccountBalance = dr("AccountBalance")
            strName = dr("AccountBookName")
        End If
        dr.Close()
        ' For example, a stored balance of 100 with 50 income and 30 expense gives 120.
        fltTotal = fltAccountBalance + fltIn - fltOut

        clAccountBalance.Text = Math.Round(fltTotal, 2)
        memoAccountBook.Text = "<" & strName & ">于" & Now & " 结算" & Math.Round(fltTotal, 2) & "元，记入期初结余。"
        ' btnOK_Click reads this marker to decide whether to flag the source book.
        txtFlag.Text = "Balance"

    End Sub

    Private Sub frmAddAccountBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initTotalCount(intAccountBookID)
    End Sub

End Class
