' IncomeTax.exe (003_part) as its user works it: open the window, pick an income category, type the
' amounts, press 计算 and read 应纳税额 and 税后收入 from the result boxes.
' (The program shows no message box, so this project needs no helper to answer one.)
Imports System.Globalization
Imports Compona.Windows.Forms
Imports DevExpress.XtraEditors

' One window at a time: the forms share one display and one set of open forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class IncomeTaxTests
    Implements IDisposable

    Private ReadOnly Window As New 个人所得税计算.frmMain()

    Public Sub New()
        Window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        Return DirectCast(Window.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Types the amounts (left as they are when Nothing), picks the category and presses 计算.</summary>
    Private Sub Count(category As Integer, income As String, Optional insurance As String = Nothing, Optional deduction As String = Nothing)
        If insurance IsNot Nothing Then Find(Of CurrencyEditControl)("txtInsurance").Text = insurance
        If deduction IsNot Nothing Then Find(Of CurrencyEditControl)("txtLimit").Text = deduction
        Find(Of ComboBoxEdit)("cmbType").SelectedIndex = category
        Find(Of CurrencyEditControl)("txtIncome").Text = income
        Find(Of Button)("btnCount").PerformClick()
    End Sub

    Private Sub AssertShown(tax As Double, afterTax As Double)
        Assert.Equal(tax.ToString("0.00", CultureInfo.CurrentCulture), Find(Of CurrencyEditControl)("txtTax").Text)
        Assert.Equal(afterTax.ToString("0.00", CultureInfo.CurrentCulture), Find(Of CurrencyEditControl)("txtIncomeAfterTax").Text)
    End Sub

    ' 工资、薪金所得: taxable = income - insurance - deduction, in nine bands with quick deductions.
    <Theory>
    <InlineData("5000", "0", "1600", 385, 4615)>          ' taxable 3400: 15 % less 125
    <InlineData("8000", "500", "1600", 805, 6695)>        ' insurance is deducted too: 5900 at 20 % less 375
    <InlineData("3600", "0", "1600", 175, 3425)>          ' a band's bound belongs to the band above: 2000 at 15 % less 125
    <InlineData("201600", "0", "1600", 74625, 126975)>    ' the top band has no upper limit: 200000 at 45 % less 15375
    <InlineData("1000", "0", "1600", 0, 1000)>            ' below the deduction the negative tax shows as 0
    <InlineData("5000", "", "1600", 385, 4615)>           ' an emptied field shows "{null}" and counts as 0
    Public Sub Salary_ShowsTaxAndIncomeAfterTax(income As String, insurance As String, deduction As String, tax As Double, afterTax As Double)
        Count(0, income, insurance, deduction)
        AssertShown(tax, afterTax)
    End Sub

    ' The other nine categories; insurance and deduction typed beforehand do not count for them.
    <Theory>
    <InlineData(1, "60000", 14250, 45750)>   ' 个体工商户 (year): 35 % less 6750
    <InlineData(2, "29600", 2750, 26850)>    ' 承包经营 (year): 800 a month off, 20000 at 20 % less 1250
    <InlineData(3, "3000", 440, 2560)>       ' 劳务报酬 up to 4000: 20 % of income less 800
    <InlineData(3, "25000", 4000, 21000)>    ' 劳务报酬 above 4000: a fifth off, then 30 % less 2000
    <InlineData(3, "500", 0, 500)>           ' under 800 the negative tax shows as 0
    <InlineData(4, "4000", 448, 3552)>       ' 稿酬 at 4000 still takes 800 off, 20 % of it less 30 %
    <InlineData(4, "10000", 1120, 8880)>     ' 稿酬 above 4000: a fifth off
    <InlineData(5, "10000", 1600, 8400)>     ' 特许权使用费
    <InlineData(6, "3000", 440, 2560)>       ' 财产租赁
    <InlineData(7, "10000", 2000, 8000)>     ' 财产转让: 20 % of all
    <InlineData(8, "10000", 2000, 8000)>     ' 利息、股息、红利
    <InlineData(9, "10000", 2000, 8000)>     ' 偶然所得
    Public Sub OtherCategories_ShowTaxAndIncomeAfterTax(category As Integer, income As String, tax As Double, afterTax As Double)
        Find(Of CurrencyEditControl)("txtInsurance").Text = "500"
        Find(Of CurrencyEditControl)("txtLimit").Text = "1600"
        Count(category, income)
        AssertShown(tax, afterTax)
    End Sub

    <Fact>
    Public Sub InsuranceAndDeduction_AreOpenOnlyForSalary()
        For category As Integer = 9 To 0 Step -1
            Find(Of ComboBoxEdit)("cmbType").SelectedIndex = category
            Assert.Equal(category = 0, Find(Of CurrencyEditControl)("txtInsurance").Enabled)
            Assert.Equal(category = 0, Find(Of CurrencyEditControl)("txtLimit").Enabled)
        Next
    End Sub

End Class
