' Shows a settlement summary for one account book and marks that book as balanced. ShowDialog
' stores the book ID first, then the Load handler runs the summary and the update in that order.
' The summary sums income and expense detail rows and reads the opening balance and date range. It
' then writes these figures into memoTotalCount before the book's IsBalance flag is set.
Imports System.Data.OleDb

Public Class frmJieSuan
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器所必需的
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Public intAccountBookID As Integer = 0
#End Region

    ''' <summary>
    ''' These totals are filled by initMemoTotalCount and shown rounded to two decimals.
    ''' </summary>
    Public fltTotal As Decimal = 0
    Public fltIn As Decimal = 0
    Public fltOut As Decimal = 0
    Public fltAccountBalance As Decimal = 0

    Public minAccountDate As String = ""
    Public maxAccountDate As String = ""
    ''' <summary>
    ''' The ID must be stored before the form opens, because the Load handler reads
    ''' intAccountBookID. Calling the base ShowDialog directly leaves it at 0.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal AccountBookID As Integer)
        intAccountBookID = AccountBookID

        Me.ShowDialog()

        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub initMemoTotalCount(ByVal AccountBookID As Integer)
        Dim strSQL As String = "Select * From viewAccountDetail Where AccountBookID = " & AccountBookID
        Dim RS As OleDbDataReader = DoSQLReader(strSQL)

        While RS.Read
            ' A true InOut adds the row to income, and a false one adds it to expense.
            If RS("InOut") Then
                fltIn = fltIn + RS("AccountSum")
            Else
                fltOut = fltOut + RS("AccountSum")
            End If
        End While
        RS.Close()

        strSQL = "Select * From AccountBook  Where AccountBookID = " & AccountBookID
        RS = DoSQLReader(strSQL)
        If RS.Read Then
            fltAccountBalance = RS("AccountBalance")
        End If
        RS.Close()

        ' For example, an opening balance of 100 with income of 50 and expense of 30 gives 120.
        fltTotal = fltAccountBalance + fltIn - fltOut

        strSQL = "Select Min(AccountDate) As minAccountDate,Max(AccountDate) As maxAccountDate From viewAccountDetail Where AccountBookID = " & AccountBookID
        RS = DoSQLReader(strSQL)
        If RS.Read Then
            ' With no detail rows, Min and Max return null, so both dates stay empty strings.
            If Not RS.IsDBNull(0) Then
                minAccountDate = RS("minAccountDate")
            End If

            If Not RS.IsDBNull(1) Then
                maxAccountDate = RS("maxAccountDate")
            End If
        End If
        RS.Close()

        ' Lines are appended to whatever the memo already holds.
        memoTotalCount.Text = memoTotalCount.Text & "起始时间：" & minAccountDate & "，截止时间：" & maxAccountDate & ControlChars.CrLf

        memoTotalCount.Text = memoTotalCount.Text & "期初余额：￥" & Math.Round(fltAccountBalance, 2) & ControlChars.CrLf
        memoTotalCount.Text = memoTotalCount.Text & "收入费用：￥" & Math.Round(fltIn, 2) & ControlChars.CrLf
        memoTotalCount.Text = memoTotalCount.Text & "支出费用：￥" & Math.Round(fltOut, 2) & ControlChars.CrLf
        memoTotalCount.Text = memoTotalCount.Text & "费用结算：￥" & Math.Round(fltTotal, 2) & ControlChars.CrLf

    End Sub

    Private Sub JieSuan(ByVal AccountBookID As Integer)
        Dim strSQL As String = "Update AccountBook Set IsBalance = true Where AccountBookID = " & AccountBookID
        Call DoSQLExecute(strSQL)
    End Sub

    Private Sub frmJieSuan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call initMemoTotalCount(intAccountBookID)
        ' The summary is read before the book is flagged as balanced, and boolDealAccountBook is
        ' set afterwards.
        Call JieSuan(intAccountBookID)

        boolDealAccountBook = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
