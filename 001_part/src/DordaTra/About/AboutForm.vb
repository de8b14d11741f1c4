' Shows an About dialog for the application whose main form is passed in. The constructor builds
' an AboutInfo from that form and gives it the form's icon. InitAboutInfo then copies its product,
' authorization, description, assembly rows, icon, alarm text and caption into the controls. Link
' labels open the site or a mail message through the shell, and a button starts the system
' information tool. Clicking a column sorts the assembly list by it, and the window fades out as
' it closes.
Option Explicit On 

Imports Microsoft.Win32
Imports System.ComponentModel

Namespace DordaTra.About

Public Class AboutForm

    Public Sub New(ByVal MainForm As Form)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        m_AboutInfo = New AboutInfo(MainForm)
        ' The icon is set before InitAboutInfo runs because that method draws it into the picture
        ' box.
        m_AboutInfo.Icon = MainForm.Icon

        InitAboutInfo()

    End Sub

    Private m_AboutInfo As AboutInfo
    ''' <summary>
    ''' -1 matches no column index, so the first click on any column starts an ascending sort.
    ''' </summary>
    Public sortColumn As Integer = -1

    Public ReadOnly Property AboutInfo() As AboutInfo
        Get
            Return m_AboutInfo
        End Get
    End Property

    Public Sub InitAboutInfo()
        With m_AboutInfo
            ' Initializes About Info Box
            ProductLabel.Text = .Product
            UserTextBox.Text = .Authorization
            DescriptionTextBox.Text = .Description
            ' Rows are added only when the list is empty, so calling InitAboutInfo again does not
            ' duplicate them.
            If AssemblyListView.Items.Count = 0 Then
                For Each item As Object In .AssemblyItems
                    ' Each entry is cast to a string array, one element per list column.
                    AssemblyListView.Items.Add(New ListViewItem(CType(item, String())))
                Next
            End If

            ICOPictureBox.Image = .Icon.ToBitmap

            AlarmLabel.Text = .Alarm

            Me.Text = .Text

            lblUrl.Text = strUrl
            lblEmail.Text = strEmail
            lblOtherInfo.Text = "QQ:" & strQQ & "    MSN:" & strMsn
        End With
    End Sub

    Private Sub SystemInfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemInfoButton.Click
        Process.Start("msinfo32.exe")
    End Sub

    Private Sub AboutForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim opacityValue As Double
        ' Opacity drops by 0.2 from fully opaque, with a 50 ms pause per step; DoEvents and
        ' Refresh let each level paint before the form closes.
        For opacityValue = 1 To 0.2 Step -0.2
            Threading.Thread.Sleep(50)
            Application.DoEvents()
            Me.Opacity = opacityValue
            Me.Refresh()
        Next
    End Sub

    '转到地址
    Private Sub lblUrl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUrl.LinkClicked
        lblUrl.Links.Item(lblUrl.Links.IndexOf(e.Link)).Visited = True

        Process.Start(strUrl)
    End Sub

    Private Sub lblEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEmail.LinkClicked
        lblEmail.Links.Item(lblEmail.Links.IndexOf(e.Link)).Visited = True

        ' The mailto scheme makes the shell open a new message in the default mail client.
        Process.Start("mailto:" & strEmail)
    End Sub

    Private Sub AssemblyListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AssemblyListView.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            AssemblyListView.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If AssemblyListView.Sorting = Windows.Forms.SortOrder.Ascending Then
                ' The same column was clicked again, so the current direction flips.
                AssemblyListView.Sorting = Windows.Forms.SortOrder.Descending
            Else
                AssemblyListView.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        ' Call the sort method to manually sort.
        AssemblyListView.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object.
        AssemblyListView.ListViewItemSorter = New ListViewItemComparer(e.Column, AssemblyListView.Sorting)
    End Sub


End Class
End Namespace
