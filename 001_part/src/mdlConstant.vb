''' <summary>
''' Holds application-wide settings and session state: the database file paths, the two Jet OLE DB
''' connection strings built from them and the shared password, the one shared connection used by
''' mdlCommon, and the current user and account-book flags. Module fields are initialized in
''' declaration order, so the paths and password must stay above the strings that concatenate them.
''' </summary>
Module mdlConstant
    Private strDatabase As String = Application.StartupPath + "\Money.ZensaZo"
    Private strTmpDatabase As String = Application.StartupPath + "\tmpMoney.ZensaZo"
    Private strDatabasePwd As String = "**********"
    '使用连接字符串打开数据库的（09-12/125-7）
    Public strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & strDatabase & ";Jet OLEDB:DataBase Password='" _
                & strDatabasePwd & "'"
    Public strTmpConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & strTmpDatabase & ";Jet OLEDB:DataBase Password='" _
        & strDatabasePwd & "'"
    ''' <summary>
    ''' Created once from strConnection and left closed; OpenDB and CloseDB open and close it.
    ''' </summary>
    Public conn As New OleDb.OleDbConnection(strConnection)
    Public intAccountBook As Integer = 0
    Public strUserName As String = ""
    Public intLoginTimes As Integer = 0
    Public strLookAndFeel As String = "WindowsXP"
    Public boolEnter As Boolean = False
    Public boolDealAccountBook As Boolean = False
    Public boolDealAccountType As Boolean = False

    Public strProductName As String = "示例个人理财"    '产品名称
    Public strVersion As String = "1.6"    '版本号
    Public strAuthor As String = "示例工作室制造"    '作者
    Public strReleaseDate As String = "Release date:2005-03-08(纪念我进入示例公司一周年)"    '发行日期
    Public strUrl As String = "http://work.sample.example"    '主页
    Public strEmail As String = "author@sample.example"    'e-mail
    Public strQQ As String = "10000000"    'qq号码
    Public strMsn As String = "author.msn@sample.example"    'msn

End Module
