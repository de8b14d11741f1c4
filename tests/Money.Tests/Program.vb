Imports System.IO
Imports 个人理财

''' <summary>
''' Starts the main program the way its Sub Main does, on a fresh copy of the database: the
''' first call keeps the database test.sh made as the pristine copy, and the setup SQL runs on
''' the copy before the program opens it. Call inside Ui.Run, with a Login reply first among
''' the answers.
''' </summary>
Public Module Program
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Database As String = Path.Combine(Folder, "Money.ZensaZo")

    Public Function OpenMain(ByVal ParamArray setup() As String) As frmMain
        CloseDB()
        Dim pristine As String = Database & ".orig"
        If Not File.Exists(pristine) Then File.Copy(Database, pristine)
        File.Copy(pristine, Database, True)
        File.Delete(Path.Combine(Folder, "UserInfo.xml"))
        For Each sql As String In setup
            Scalar(sql)
        Next
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>A reply for the login dialog: types the name and password and clicks OK.</summary>
    Public Function Login(Optional ByVal user As String = "admin", Optional ByVal password As String = "admin", Optional ByVal remember As Boolean = False) As Action(Of Form)
        Return Sub(f)
                   Dim frm As frmLogin = CType(f, frmLogin)
                   frm.txtUserName.Text = user
                   frm.txtPassword.Text = password
                   frm.chkPwd.Checked = remember
                   frm.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>The first column of the first row of a query, as text.</summary>
    Public Function Sql(ByVal q As String) As String
        Return Convert.ToString(Scalar(q))
    End Function

    ''' <summary>Runs a query on the program's database and returns the first column of the first row.</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Database)
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
