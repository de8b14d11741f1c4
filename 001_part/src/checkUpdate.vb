' Reads the XML document at the address in the UpdateUrl app setting and keeps the text of four
' release elements in fields, which the getters then return. CanConnect walks the nodes in order:
' an element with one of the four names switches on a matching flag, and each text node after it
' is stored in the field for that flag. If reading fails partway, any fields already set keep
' their new values.
Option Strict Off
Option Explicit On
Imports System.Xml
''' <summary>
''' Reads release details from an online XML file. The fields stay empty until CanConnect reads them,
''' and the getters return them as they are.
''' </summary>
Public Class CheckUpdate
    Private strReleaseVersion As String = ""
    Private strReleaseUpdate As String = ""
    Private strReleaseTime As String = ""
    Private strReleaseUrl As String = ""
    Private boolConnect As Boolean = False

    '******************************************************
    '函 数 名：CanConnect
    '日    期：2004年2月13日
    '功    能：链接Web，取得数据
    '说    明：此函数应用于链接web网站，取得xml文件的数据
    '返 回 值：boolean;true是成功;false是失败
    '参    数：无
    '
    '******************************************************

    Public Function CanConnect() As Boolean
        Dim xtrXmlText As XmlTextReader = Nothing
        Try
            xtrXmlText = New XmlTextReader(Configuration.ConfigurationManager.AppSettings("UpdateUrl"))
            ' With no resolver, external resources such as a DTD named by the document are not
            ' fetched.
            xtrXmlText.XmlResolver = Nothing
            Dim blnVersion As Boolean = False
            Dim blnUpdate As Boolean = False
            Dim blnTime As Boolean = False
            Dim blnUrl As Boolean = False
            ' The node reached by this first Read is never checked by the Select below, so only
            ' nodes after it can set a flag or a field.
            xtrXmlText.Read()
            While xtrXmlText.Read()
                Select Case xtrXmlText.NodeType
                    Case XmlNodeType.Element

                        ' Elements with other names leave the flags as they are. With
                        ' <ReleaseVersion>2.0</ReleaseVersion><Note>x</Note>, strReleaseVersion
                        ' ends as "x".
                        If xtrXmlText.Name = "ReleaseVersion" Then
                            blnVersion = True
                            blnUpdate = False
                            blnTime = False
                            blnUrl = False
                        End If
                        If xtrXmlText.Name = "ReleaseUpdate" Then
                            blnVersion = False
                            blnUpdate = True
                            blnTime = False
                            blnUrl = False
                        End If
                        If xtrXmlText.Name = "ReleaseTime" Then
                            blnVersion = False
                            blnUpdate = False
                            blnTime = True
                            blnUrl = False
                        End If
                        If xtrXmlText.Name = "ReleaseUrl" Then
                            blnVersion = False
                            blnUpdate = False
                            blnTime = False
                            blnUrl = True
                        End If

                    ' Only text nodes are stored; CDATA is ignored. A later text node under the
                    ' same flag overwrites the earlier one, so the last one wins.
                    Case XmlNodeType.Text
                        If blnVersion Then strReleaseVersion = xtrXmlText.Value
                        If blnUpdate Then strReleaseUpdate = xtrXmlText.Value
                        If blnTime Then strReleaseTime = xtrXmlText.Value
                        If blnUrl Then strReleaseUrl = xtrXmlText.Value
                End Select
            End While
            ' This is reached only after the whole document has been read. Any exception shows its
            ' message and returns False instead.
            boolConnect = True
        Catch ex As Exception
            MsgBox(ex.Message)
            boolConnect = False
        Finally
            ' The reader is closed whether the read worked or failed.
            If xtrXmlText IsNot Nothing Then xtrXmlText.Close()
        End Try
        Return boolConnect
    End Function

    Public Function GetReleaseVersion() As String
        Return strReleaseVersion
    End Function

    Public Function GetReleaseUpdate() As String
        Return strReleaseUpdate
    End Function

    Public Function GetReleaseTime() As String
        Return strReleaseTime
    End Function

    Public Function GetReleaseUrl() As String
        Return strReleaseUrl
    End Function

End Class
