' Defines the application's main window as a partial Windows Forms class. It holds the
' constructor, the Dispose override and the `WithEvents` fields for the form's DevExpress bars,
' bar items and editors, along with standard list, menu, label and timer controls. Construction
' calls `InitializeComponent` and does nothing else, so every control field stays Nothing until
' that call assigns it. `Dispose` releases the `components` container only when called through
' `Dispose()`. Two public fields at the end hold state that any code with a reference to the form
' can read or change.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The constructor runs the base `Form` constructor and then `InitializeComponent`, and does no
    ''' other setup. Any code that reads these control fields must therefore run after construction
    ''' finishes, or it will see Nothing.
    ''' </summary>
    Public Sub New()
        ' In a Visual Basic constructor, the call to `MyBase.New` must be the first statement, so
        ' the base `Form` is set up before `InitializeComponent` runs.
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' `disposing` is True only on an explicit `Dispose()` call, not from the finalizer. Only
        ' in that case is it correct to touch other managed objects such as the `components`
        ' container.
        If disposing Then
            ' `components` stays Nothing if nothing ever assigned a container to it. This check
            ' keeps `Dispose` from throwing a `NullReferenceException` in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both the disposing and finalizer paths, so the `Form` always gets
        ' to release its own window handle and child controls. It comes last so the container is
        ' released first.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is `Friend`, so any code in the same assembly can reach it. Because it is
    ''' `WithEvents`, a `Handles` clause naming it attaches when the field is assigned and detaches
    ''' when the field is replaced or set to Nothing.
    ''' </summary>
    Friend WithEvents menuCreateAccountBook As System.Windows.Forms.MenuItem
    Friend WithEvents barAccountBook As DevExpress.XtraBars.Bar
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barType As DevExpress.XtraBars.Bar
    Friend WithEvents barTools As DevExpress.XtraBars.Bar
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ibtnBackup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnCompact As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents memoAccount As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents clAccountSum As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents dtAccountDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAccountType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mAccountBook As DevExpress.XtraBars.BarSubItem
    Friend WithEvents imageList16 As System.Windows.Forms.ImageList
    Friend WithEvents ibtnTotalCount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnAddAccountType As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnAddAccountBook As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ibtnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuBalanceBook As System.Windows.Forms.MenuItem
    Friend WithEvents ibtnBalanceAccountBook As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuCountTotal As System.Windows.Forms.MenuItem
    Friend WithEvents ibtnHouse As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuTurboSearch As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddAccountType As System.Windows.Forms.MenuItem
    Friend WithEvents menuCreateAccountType As System.Windows.Forms.MenuItem
    Friend WithEvents menuDelAccountDetail As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddAccountDetail As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms `ContextMenu` only appears for a control whose `ContextMenu` property refers
    ''' to it. The `MenuItem` fields near it are separate objects that become entries only once
    ''' added to a menu's `MenuItems`.
    ''' </summary>
    Friend WithEvents cmenuAccountDetail As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents listBalance As System.Windows.Forms.ListBox
    Friend WithEvents ibtnTurboSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ibtnEditUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTotalCount As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A DevExpress `RepositoryItem` is not a control. It holds editor settings, and a
    ''' `BarEditItem` shows an editor by referring to one through its `Edit` property, so a single
    ''' repository item can be shared by several bar items.
    ''' </summary>
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BarToDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents icmbAccountType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' The four `BarDockControl` fields are the areas where the `BarManager` docks bars along the
    ''' form's edges. Removing one would leave bars with nowhere to dock on that side.
    ''' </summary>
    Friend WithEvents barDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barMenu As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' `barManager1` owns the bars and bar items. A `Bar` or `BarItem` only shows and raises item
    ''' events once its `Manager` is set to this instance.
    ''' </summary>
    Friend WithEvents barManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents repositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents repositoryImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents iPaintStyle As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ipsWXP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ipsOXP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ipsO2K As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ipsO3 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' `BarStaticItem` shows text or an image in a bar but does not act as a button.
    ''' </summary>
    Friend WithEvents iLoginStatus As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents iCopyright As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A `System.Windows.Forms.Timer` raises `Tick` on the UI thread, so a handler for it can
    ''' update controls directly without `Invoke`. It raises nothing until `Enabled` is True or
    ''' `Start` is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents iDateTime As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ibtnCalculator As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDefaultAccountBook As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' `ImageListBoxControl` is a DevExpress list whose items can each show an image from an image
    ''' list as well as text.
    ''' </summary>
    Friend WithEvents imglistAccountBook As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents btnDeleteAccount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreateAccount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateAccount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTmpAccountID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A `ListView` only shows the `ColumnHeader` fields declared here once they are added to its
    ''' `Columns` collection. Column indexes in that collection start at zero.
    ''' </summary>
    Friend WithEvents lvAccount As System.Windows.Forms.ListView
    Friend WithEvents clmnTypeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ibtnStock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnTax As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnCredit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnBankRate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ibtnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barReport As DevExpress.XtraBars.Bar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents barSearch As DevExpress.XtraBars.Bar
    Friend WithEvents barPaintStyle As DevExpress.XtraBars.Bar
    Friend WithEvents ibtnEditAccountType As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ibtnEditAccountBook As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clmnAccountDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents menuTotalCount As System.Windows.Forms.MenuItem
    Friend WithEvents clmnAccountSum As System.Windows.Forms.ColumnHeader
    Friend WithEvents ibtnCreateAccount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents clmnMemo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnTypeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmnTmp As System.Windows.Forms.ColumnHeader
    Friend WithEvents barAccount As DevExpress.XtraBars.Bar
    Friend WithEvents clmnAccountID As System.Windows.Forms.ColumnHeader
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuSetDefault As System.Windows.Forms.MenuItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents discontinued As DevExpress.XtraBars.BarEditItem
    Friend WithEvents barFromDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents barAccountType As DevExpress.XtraBars.BarEditItem
    Friend WithEvents mUser As DevExpress.XtraBars.BarSubItem
    Friend WithEvents idtFromDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents ibtnSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents idtToDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents mSearch As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cmenuAccountBook As System.Windows.Forms.ContextMenu
    Friend WithEvents imageList24 As System.Windows.Forms.ImageList
    Friend WithEvents menuDelAccount As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddAccountBook As System.Windows.Forms.MenuItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
#End Region

#Region " Variable declaration "
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so reading it before anything assigns it
    ''' gives a zero-length string instead of a null reference. It is `Public`, so code outside the
    ''' form can read or replace it.
    ''' </summary>
    Public strAccountSql As String = ""
    ''' <summary>
    ''' Set to -1 because `ListView` column indexes start at 0, so -1 matches no column. For
    ''' example, with four columns the valid indexes are 0 to 3, and a test such as `index =
    ''' sortColumn` is False for all of them until a real index is stored.
    ''' </summary>
    Public sortColumn As Integer = -1
#End Region

End Class
