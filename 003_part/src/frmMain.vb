''' <summary>
''' Form that works out a tax and the income left after it from an entered income and a chosen
''' category. The click handler reads the fields and picks the parallel bracket tables by the
''' category's text. GetRate then turns the taxable amount into a bracket index into those tables.
''' The result is clamped at zero and rounded before it is shown. Changing the selection enables the
''' insurance and limit fields only for the first item.
''' </summary>
Public Class frmMain
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
		Dim Rate As Short
		Dim Insurance, Limit As Decimal
		Dim PayTax As Decimal
		' Each group is three parallel arrays: bracket upper bounds, percentage rates and quick
		' deductions. The repeated last bound lets amounts past the top land on the last bracket.
		Dim LimitRate() As Integer = {500, 2000, 5000, 20000, 40000, 60000, 80000, 100000, 100000}
		Dim RateArr() As Integer = {5, 10, 15, 20, 25, 30, 35, 40, 45}
		Dim QuickDeduction() As Integer = {0, 25, 125, 375, 1375, 3375, 6375, 10375, 15375}
		Dim LimitRateSmall() As Integer = {5000, 10000, 30000, 50000, 50000}
		Dim RateArrSmall() As Integer = {5, 10, 20, 30, 35}
		Dim QuickDeductionSmall() As Integer = {0, 250, 1250, 4250, 6750}
		Dim LimitManyIncome() As Integer = {20000, 50000, 50000}
		Dim RateManyIncome() As Integer = {20, 30, 40}
		Dim QuickDeductionManyIncome() As Integer = {0, 2000, 7000}

		Dim Taxable As Decimal = 0
		' An emptied field shows its NullString, which is read as 0.
		Dim CustIncome As Decimal = CDec(txtIncome.Text.Replace(txtIncome.NullString, "0"))
		' Insurance and Limit stay 0 unless the first item is selected.
		If cmbType.SelectedIndex = 0 Then
			Insurance = CDec(txtInsurance.Text.Replace(txtInsurance.NullString, "0"))
			Limit = CDec(txtLimit.Text.Replace(txtLimit.NullString, "0"))
		End If

		Select Case cmbType.Text
			Case "工资、薪金所得"   '工资、薪金所得
				Taxable = CustIncome - Insurance - Limit
				' Example: taxable 3000 fails "< 500" and "< 2000" but passes "< 5000". That gives
				' index 2, so the tax is 3000*15/100 - 125 = 325.
				Rate = GetRate(Taxable, LimitRate)
				PayTax = Taxable * RateArr(Rate) / 100 - QuickDeduction(Rate)

			Case "个体工商户的生产、经营所得 (年度)"  '个体工商户的生产、经营所得
				Limit = 0
				Taxable = CustIncome - Limit * 12
				Rate = GetRate(Taxable, LimitRateSmall)
				PayTax = Taxable * RateArrSmall(Rate) / 100 - QuickDeductionSmall(Rate)

			Case "对企事业单位的承包经营、承租经营所得 (年度)"  '对企事业单位的承包经营、承租经营所得
				Limit = 800
				' A fixed 800 per month, so 9600 is subtracted from the yearly income.
				Taxable = CustIncome - Limit * 12
				Rate = GetRate(Taxable, LimitRateSmall)
				PayTax = Taxable * RateArrSmall(Rate) / 100 - QuickDeductionSmall(Rate)

			Case "劳务报酬所得"    '劳务报酬所得
				' At or below 4000 a flat 800 is deducted; above it, 20% is deducted. Example:
				' 5000 gives 4000, which is index 0, so the tax is 800.
				If CustIncome <= 4000 Then
					PayTax = (CustIncome - 800) * 0.2
				Else
					Taxable = CustIncome * 0.8
					Rate = GetRate(Taxable, LimitManyIncome)
					PayTax = Taxable * RateManyIncome(Rate) / 100 - QuickDeductionManyIncome(Rate)
				End If

			Case "稿酬所得"    '稿酬所得
				If CustIncome <= 4000 Then
					PayTax = (CustIncome - 800) * 0.2 * 0.7
				Else
					PayTax = CustIncome * 0.8 * 0.2 * 0.7
				End If

			Case "特许权使用费所得"  '特许权使用费所得
				If CustIncome <= 4000 Then
					PayTax = (CustIncome - 800) * 0.2
				Else
					PayTax = CustIncome * 0.8 * 0.2
				End If

			Case "财产租赁所得"    '财产租赁所得
				If CustIncome <= 4000 Then
					PayTax = (CustIncome - 800) * 0.2
				Else
					PayTax = CustIncome * 0.8 * 0.2
				End If

			Case "财产转让所得"    '财产转让所得
				PayTax = CustIncome * 0.2

			Case "利息、股息、红利所得"  '利息、股息、红利所得
				PayTax = CustIncome * 0.2

			Case "偶然所得"    '偶然所得
				PayTax = CustIncome * 0.2

		End Select

		' Income below the deductions gives a negative tax, which is shown as 0.
		If PayTax < 0 Then
			PayTax = 0
		Else
			PayTax = Math.Round(PayTax, 2)
		End If

		Dim IncomeAfterTax As Decimal
		' Only the first item subtracts insurance from the take-home income.
		If cmbType.SelectedIndex = 0 Then
			IncomeAfterTax = CustIncome - Insurance - PayTax
		Else
			IncomeAfterTax = CustIncome - PayTax
		End If

		If IncomeAfterTax < 0 Then
			IncomeAfterTax = 0
		Else
			IncomeAfterTax = Math.Round(IncomeAfterTax, 2)
		End If

		txtTax.Value = PayTax
		txtIncomeAfterTax.Value = IncomeAfterTax

	End Sub

	''' <summary>
	''' Returns the first index whose bound exceeds Sums, or the last index when none does.
	''' </summary>
	Private Function GetRate(ByVal Sums As Decimal, ByVal List() As Integer) As Short
		For i As Short = 0 To List.Length - 1
			If Sums < List(i) Then
				Return i
			End If
		Next
		Return List.Length - 1
	End Function

	Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
		' Keeps the editable fields in step with the only case that reads them.
		If cmbType.SelectedIndex <> 0 Then
			txtInsurance.Enabled = False
			txtLimit.Enabled = False
		Else
			txtInsurance.Enabled = True
			txtLimit.Enabled = True
		End If
	End Sub

End Class
