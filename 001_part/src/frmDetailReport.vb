Imports System.Data.OleDb

''' <summary>
''' 报表: every entry of viewAccountDetail (book, type, date, signed sum, memo) as the main
''' window's list shows them, with the income, expense and balance totals under it.
''' </summary>
Public Class frmDetailReport
    Inherits System.Windows.Forms.Form

    Friend lvReport As New ListView
    Friend lblTotal As New Label

    Public Sub New()
        MyBase.New()
        Me.Text = "报表"
        Me.ClientSize = New Size(640, 400)
        Me.StartPosition = FormStartPosition.CenterParent
        lvReport.View = View.Details
        lvReport.FullRowSelect = True
        lvReport.Dock = DockStyle.Fill
        lvReport.Columns.Add("记帐本", 120, HorizontalAlignment.Left)
        lvReport.Columns.Add("费用类型", 100, HorizontalAlignment.Left)
        lvReport.Columns.Add("日期", 90, HorizontalAlignment.Left)
        lvReport.Columns.Add("金额", 90, HorizontalAlignment.Right)
        lvReport.Columns.Add("备注", 220, HorizontalAlignment.Left)
        lblTotal.Dock = DockStyle.Bottom
        lblTotal.Height = 24
        ' Docking lays out the last-added control first, so adding the Fill list before the Bottom
        ' label keeps the label's strip from being covered.
        Me.Controls.Add(lvReport)
        Me.Controls.Add(lblTotal)
        ' Rows are read in the constructor, so the report shows the data as it stood when the form
        ' was created.
        initReport()
    End Sub

    Private Sub initReport()
        Dim decIn As Decimal = 0
        Dim decOut As Decimal = 0
        ' AccountID DESC breaks ties between entries of the same date, matching the main list's
        ' order.
        Dim rs As OleDbDataReader = DoSQLReader("Select * From viewAccountDetail Order By AccountDate DESC,AccountID DESC")
        While rs.Read()
            Dim decSum As Decimal = rs("AccountSum")
            ' Expenses are shown negative, as in the main window's list.
            If CBool(rs("InOut")) Then
                decIn += decSum
            Else
                ' decOut collects stored amounts as positive numbers, and only the displayed value
                ' is negated, after it has been added.
                decOut += decSum
                decSum = -decSum
            End If
            Dim glvm As New ListViewItem(rs("AccountBookName").ToString())
            glvm.SubItems.Add(rs("TypeName").ToString())
            glvm.SubItems.Add(Format(rs("AccountDate"), "yyyy-MM-dd"))
            glvm.SubItems.Add(decSum.ToString())
            glvm.SubItems.Add(rs("AccountMemo").ToString())
            lvReport.Items.Add(glvm)
        End While
        rs.Close()
        ' For income 100 and one expense of 30, the label reads 收入：100, 支出：30 and 结余：70.
        lblTotal.Text = "收入：" & decIn & "    支出：" & decOut & "    结余：" & (decIn - decOut)
    End Sub
End Class
