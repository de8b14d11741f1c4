Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.IO
''' <summary>
''' File tools for the database. The helpers below swallow their own errors instead of throwing,
''' except a failed copy, which CopyFiles throws to its caller.
''' </summary>
Public Class DataFile
    '******************************************************
    '函 数 名：CompactDatabase
    '日    期：2004年1月22日
    '功    能：压缩数据库
    '说    明：应用于压缩数据库
    '返 回 值：boolean;true是成功;false是失败
    '参    数：无
    '
    '******************************************************
    Public Function CompactDatabase(ByVal strDatabase As String) As Boolean
        Dim objEngine As New JRO.JetEngine
        ' The order matters. A copy is saved first so UNDO can restore it, because the live file
        ' is deleted before the compacted copy replaces it. A backup left by an earlier run is
        ' deleted first, so UNDO never restores it; a failed copy throws, so UNDO runs.
        Try
            DeleteFiles("backupMoney.ZensaZo")
            CopyFiles(strDatabase, "backupMoney.ZensaZo")
            ' Clears any leftover temporary file from an earlier run before compacting.
            DeleteFiles("tmpMoney.ZensaZo")
            objEngine.CompactDatabase(strConnection, strTmpConnection)
            DeleteFiles(strDatabase)
            CopyFiles("tmpMoney.ZensaZo", strDatabase)
            DeleteFiles("tmpMoney.ZensaZo")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            UNDO(strDatabase)
            Return False
        End Try
    End Function

    '******************************************************
    '函 数 名：BackupDatabase
    '日    期：2004年1月29日
    '功    能：备份数据库
    '说    明：主要用于备份数据库
    '返 回 值：boolean;true是成功;false是失败
    '参    数：strSourcePath表示备份数据库的地址
    '
    '******************************************************
    Public Function BackupDatabase(ByVal strSourcePath As String) As Boolean
        Dim strPath As String
        Dim strFileName As String
        strPath = Application.StartupPath & "\Backup\"
        strFileName = ""
        Try
            ' MkDir throws when the folder already exists, and that error is ignored.
            MkDir(strPath)
        Catch ex As Exception
        End Try
        strFileName = Format(Now, "yyyy-MM-dd_HH-mm-ss") & ".ZensaZo"
        Try
            CopyFiles(strSourcePath, strPath & "\" & strFileName)
            ' A missing source is skipped by CopyFiles, and then no backup file is there.
            Return File.Exists(strPath & "\" & strFileName)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '******************************************************
    '函 数 名：ExportDatabase
    '日    期：2004年1月31日
    '功    能：导出数据库
    '说    明：主要用于导出数据库
    '返 回 值：boolean;true是成功;false是失败
    '参    数：无
    '
    '******************************************************
    Public Function ExportDatabase() As Boolean
        ' These are built outside the Try, so an exception from CreateDataSet reaches the caller
        ' instead of returning False.
        Dim dsAdmin As DataSet = mdlCommon.CreateDataSet("Admin", "", "")
        Dim dsAccount As DataSet = mdlCommon.CreateDataSet("Account", "", "")
        Dim dsAccountBook As DataSet = mdlCommon.CreateDataSet("AccountBook", "", "")
        Dim dsType As DataSet = mdlCommon.CreateDataSet("Type", "", "")
        Dim dsViewAccountDetail As DataSet = mdlCommon.CreateDataSet("viewAccountDetail", "", "")
        Dim strPath As String
        Dim strFileName As String
        strPath = Application.StartupPath & "\XML\"
        strFileName = ""
        Try
            MkDir(strPath)
        Catch ex As Exception
        End Try
        Try
            strFileName = "Admin.xml"
            WriteXmlToFile(dsAdmin, strPath & "\" & strFileName)
            strFileName = "Account.xml"
            WriteXmlToFile(dsAccount, strPath & "\" & strFileName)
            strFileName = "AccountBook.xml"
            WriteXmlToFile(dsAccountBook, strPath & "\" & strFileName)
            strFileName = "Type.xml"
            WriteXmlToFile(dsType, strPath & "\" & strFileName)
            strFileName = "viewAccountDetail.xml"
            WriteXmlToFile(dsViewAccountDetail, strPath & "\" & strFileName)
            ' The log is written last, so it exists only if all five XML files were written
            ' without an exception. Each export overwrites the earlier files.
            Dim sw As New StreamWriter(strPath & "\" & "log.txt")
            sw.WriteLine(strProductName & " " & strVersion)
            sw.WriteLine("--------------------")
            sw.WriteLine("数据导出时间：" & Now)
            sw.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    '******************************************************
    '函 数 名：ImportDatabase
    '日    期：2004年2月1日
    '功    能：导入数据库
    '说    明：主要用于导入数据库
    '返 回 值：boolean;true是成功;false是失败
    '参    数：无
    '
    '******************************************************
    Public Function ImportDatabase() As Boolean

    End Function

    '******************************************************
    '函 数 名：WriteXmlToFile
    '日    期：2004年2月1日
    '功    能：写xml文件函数
    '说    明：应用于将dataset中的数据写入xml文件
    '返 回 值：无
    '参    数：thisDataSet是dataset的实例;strDestFile是目的地址
    '
    '******************************************************
    Private Sub WriteXmlToFile(ByVal thisDataSet As DataSet, ByVal strDestFile As String)
        ' A missing dataset writes no file and raises no error.
        If thisDataSet Is Nothing Then Exit Sub
        Dim fs As New FileStream(strDestFile, FileMode.Create)
        ' The file is written as UTF-16, and FileMode.Create replaces any existing file.
        Dim writer As New XmlTextWriter(fs, System.Text.Encoding.Unicode)
        thisDataSet.WriteXml(writer)
        writer.Close()
    End Sub

    '******************************************************
    '函 数 名：CopyFiles
    '日    期：2004年1月29日
    '功    能：复制一份数据库
    '说    明：应用于复制数据库
    '返 回 值：无
    '参    数：strSourcePath表示备份数据库的地址,strDestPath目的地址
    '
    '******************************************************
    Private Sub CopyFiles(ByVal strSourcePath As String, ByVal strDestPath As String)
        ' Dir returns an empty string for a missing file, so a missing source is skipped silently.
        ' FileCopy overwrites the destination. A failed copy throws to the caller.
        If Len(Dir(strSourcePath)) > 0 Then
            FileCopy(strSourcePath, strDestPath)
        End If
    End Sub

    '******************************************************
    '函 数 名：DeleteFiles
    '日    期：2004年1月31日
    '功    能：删除数据库
    '说    明：应用于删除数据库
    '返 回 值：无
    '参    数：strFilePath表示文件路径
    '
    '******************************************************
    Private Sub DeleteFiles(ByVal strFilePath As String)
        ' A missing file is skipped, and a failed delete is ignored.
        If Len(Dir(strFilePath)) > 0 Then
            Try
                Kill(strFilePath)
            Catch ex As Exception
            End Try
        End If
    End Sub

    '******************************************************
    '函 数 名：RenameFiles
    '日    期：2004年2月1日
    '功    能：重命名数据库
    '说    明：应用于重命名数据库
    '返 回 值：无
    '参    数：strOldName表示原来的数据库;strNewName表示新的数据库
    '
    '******************************************************
    Private Sub RenameFiles(ByVal strOldName As String, ByVal strNewName As String)
        If Len(Dir(strOldName)) > 0 Then
            Try
                Rename(strOldName, strNewName)
            Catch ex As Exception
            End Try
        End If
    End Sub

    '******************************************************
    '函 数 名：UNDO
    '日    期：2004年1月22日
    '功    能：撤消得到原来的数据库
    '说    明：应用于撤消得到原来的数据库
    '返 回 值：无
    '参    数：strDatabase表示备份数据库的地址
    '
    '******************************************************
    Private Sub UNDO(ByVal strDatabase As String)
        ' The backup name is a relative path, so it is resolved against the current directory. If
        ' no backup exists, nothing is restored.
        CopyFiles("backupMoney.ZensaZo", strDatabase)
    End Sub

End Class
