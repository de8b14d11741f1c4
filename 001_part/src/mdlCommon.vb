Imports System.Data.OleDb

Module mdlCommon
#Region "连接到本地Microsoft Access数据库"

    ''' <summary>
    ''' Opens the shared connection from mdlConstant; any failure, such as opening it twice, only
    ''' shows a message, so callers continue unaware.
    ''' </summary>
    Public Sub OpenDB()
        Try
            conn.Open()
        Catch ex As Exception
            MessageBox.Show("数据库操作异常")
        End Try
    End Sub

    Public Sub CloseDB()
        Try
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("数据库操作异常")
        End Try
    End Sub

#End Region
#Region "执行SQL语句"

    ''' <summary>
    ''' Runs on the shared connection, which must already be open; the reader occupies it until
    ''' closed, and Nothing comes back on failure.
    ''' </summary>
    Public Function DoSQLReader(ByVal strSQL As String) As OleDb.OleDbDataReader
        Try
            Dim myCommand As New OleDbCommand(strSQL, conn)
            Dim objRs As OleDbDataReader = myCommand.ExecuteReader()
            Return objRs
        Catch ex As Exception
            MessageBox.Show("数据库操作异常")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Also needs the shared connection open; errors are shown with their message and then
    ''' swallowed.
    ''' </summary>
    Public Sub DoSQLExecute(ByVal strSQL As String)
        Try
            Dim myCommand As New OleDbCommand(strSQL, conn)
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message + "数据库操作异常")
        End Try
    End Sub

#End Region
#Region "创建数据源(DataView)"

    ''' <summary>
    ''' Uses its own connection built from strConnection, which Fill opens and closes, so OpenDB is
    ''' not needed; Filter and Sort are pasted in verbatim, e.g. "T", "ORDER BY id", "WHERE id=1"
    ''' gives "SELECT * FROM T WHERE id=1 ORDER BY id"; errors are not caught.
    ''' </summary>
    Public Function CreateDataView(ByVal TableName As String, _
                           ByVal Sort As String, ByVal Filter As String) As DataView
        Dim myDataSet As New DataSet()
        Dim strSQL As String = _
                    "SELECT * FROM " & TableName & " " & Filter & " " & Sort
        Dim myDataAdapter As _
                    New OleDb.OleDbDataAdapter(strSQL, strConnection)

        myDataAdapter.Fill(myDataSet, TableName)
        Return myDataSet.Tables(TableName).DefaultView
    End Function

#End Region
#Region "创建数据集(DataSet)"

    Public Function CreateDataSet(ByVal TableName As String, _
                                  ByVal Sort As String, ByVal Filter As String) As DataSet
        Dim myDataSet As New DataSet()
        Dim strSQL As String = _
                     "SELECT * FROM " & TableName & " " & Filter & " " & Sort

        Dim myDataAdapter As _
                        New OleDb.OleDbDataAdapter(strSQL, strConnection)

        myDataAdapter.Fill(myDataSet, TableName)
        Return myDataSet
    End Function

#End Region
End Module
