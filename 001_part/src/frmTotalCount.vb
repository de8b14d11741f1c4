' Shows a one-off summary of a single account book in a modal dialog. The caller passes the book
' ID to ShowDialog, which keeps it in a public field. The Load handler then reads the detail view
' for income and expense totals and the book table for its opening balance. It computes the
' closing total, finds the date range, and appends a text report to the memo box. The public
' fields hold the results afterwards.
Option Explicit On
Partial Public Class frmTotalCount

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Public intAccountBookID As Integer = 0
    Public fltTotal As Decimal = 0
    Public fltIn As Decimal = 0
    Public fltOut As Decimal = 0
    Public fltAccountBalance As Decimal = 0
    Public minAccountDate As String = ""
    Public maxAccountDate As String = ""
    ''' <summary>
    ''' The ID must be stored before Me.ShowDialog, because the Load handler reads intAccountBookID
    ''' while that call is still running. DoEvents runs only after the dialog closes.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal AccountBookID As Integer)
        intAccountBookID = AccountBookID
        Me.ShowDialog()
        Application.DoEvents()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub
    Private Sub initMemoTotalCount(ByVal AccountBookID As Integer)
        Dim mdr As OleDb.OleDbDataReader
        Dim strSQL As String = "Select * From viewAccountDetail Where AccountBookID = " & _
                               AccountBookID
        mdr = DoSQLReader(strSQL)
        ' A true InOut adds AccountSum to income, and anything else adds it to expense. The sums
        ' add onto the current field values, which start at zero.
        Do While mdr.Read
            If CBool(mdr("InOut")) = True Then
                fltIn = fltIn + mdr("AccountSum")
            Else
                fltOut = fltOut + mdr("AccountSum")
            End If
        Loop
        mdr.Close()
        strSQL = "Select * From AccountBook  Where AccountBookID = " & _
                               AccountBookID
        mdr = DoSQLReader(strSQL)
        If mdr.Read Then
            fltAccountBalance = mdr("AccountBalance")
        End If
        mdr.Close()
        ' Example: opening balance 100, income 50 and expense 30 give a total of 120.
        fltTotal = fltAccountBalance + fltIn - fltOut

        strSQL = "Select Min(AccountDate) As minAccountDate,Max(AccountDate) As maxAccountDate From viewAccountDetail Where AccountBookID = " & _
                               AccountBookID
        mdr = DoSQLReader(strSQL)
        If mdr.Read Then
            ' Min and Max return NULL when the book has no detail rows, so the date strings stay
            ' empty.
            If Not mdr.IsDBNull(0) Then
                minAccountDate = mdr("minAccountDate")
            End If
            If Not mdr.IsDBNull(1) Then
                maxAccountDate = mdr("maxAccountDate")
            End If
        End If
        mdr.Close()
        With memoTotalCount
            ' Lines are added onto any text already in the memo. Math.Round on a Decimal rounds
            ' midpoints to even, so 2.345 shows as 2.34.
            .Text = .Text & "起始时间：" & minAccountDate & "，截止时间：" & maxAccountDate & ControlChars.CrLf
            .Text = .Text & "期初余额：￥" & Math.Round(fltAccountBalance, 2) & ControlChars.CrLf
            .Text = .Text & "收入费用：￥" & Math.Round(fltIn, 2) & ControlChars.CrLf
            .Text = .Text & "支出费用：￥" & Math.Round(fltOut, 2) & ControlChars.CrLf
            .Text = .Text & "费用结算：￥" & Math.Round(fltTotal, 2) & ControlChars.CrLf
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmTotalCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initMemoTotalCount(intAccountBookID)
    End Sub
End Class
