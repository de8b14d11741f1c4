Imports System.Data.OleDb
Imports System.Xml

Public Class frmEditUser
    Inherits frmStantard

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closes the form without writing to the database or the auto-login file.
    ''' </summary>
    Private Sub btnCancle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the input and verifies the current password. It then updates the Admin table,
    ''' rewrites the auto-login file and closes the form. If any check fails, it shows a message,
    ''' focuses that field and returns without saving.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSQL As String
        Dim objMD5 As New MD5
        Dim strPwd As String

        If Len(txtPassword1.Text) = 0 Then
            MessageBox.Show("请输入原密码！")
            txtPassword1.Focus()
            Exit Sub
        End If

        If Len(txtUser.Text) = 0 Then
            MessageBox.Show("请输入新用户名！")
            txtUser.Focus()
            Exit Sub
        End If

        ' Rejecting single quotes here is what lets txtUser.Text go into the SQL below unescaped.
        ' The style text is escaped instead, by doubling its quotes.
        If InStr(txtUser.Text, "'") <> 0 Then
            MessageBox.Show("用户名中不能含有单引号！")
            txtUser.Focus()
            Exit Sub
        End If

        If txtPassword2.Text <> txtPassword3.Text Then
            MessageBox.Show("请确认两次输入的新密码是否一致！")
            txtPassword2.Focus()
            Exit Sub
        End If

        ' This checks against the name in strUserName, which is the name before this edit, not the
        ' one typed in txtUser.
        If CheckUser(txtPassword1.Text) = False Then
            MessageBox.Show("您输入的原密码不正确，请重新确认！")
            txtPassword1.Focus()
            Exit Sub
        End If

        ' An empty new password keeps the stored password, so only the name and style are updated.
        ' By the check above, the confirmation is then empty too.
        If Len(txtPassword2.Text) = 0 Then
            ' There is no Where clause, so the statement sets these columns on every row of Admin.
            strSQL = "Update Admin Set UserName = '" & txtUser.Text & _
                "',UserLookAndFeel = '" & Replace(Me.cmbStyle.Text, "'", "''") & "'"
            DoSQLExecute(strSQL)
            ' Refreshes the shared values that CheckUser and this form's Load read.
            strUserName = txtUser.Text
            strLookAndFeel = Me.cmbStyle.Text
            ' The old password has already been verified, so its hash is the one still stored and
            ' is what goes into the auto-login file.
            strPwd = objMD5.GetMD5(txtPassword1.Text)
            MessageBox.Show("帐号信息已经更改成功！")
        Else
            strPwd = objMD5.GetMD5(txtPassword2.Text)
            strSQL = "Update Admin Set UserName = '" & txtUser.Text & _
                "',UserPassword = '" & strPwd & _
                "',UserLookAndFeel = '" & Replace(Me.cmbStyle.Text, "'", "''") & "'"
            DoSQLExecute(strSQL)
            strUserName = txtUser.Text
            strLookAndFeel = Me.cmbStyle.Text
            MessageBox.Show("帐号信息已经更改成功！")
        End If
        SetAutoLoginXML(strUserName, strPwd)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when a row in Admin matches the current user name and the MD5 hash of PWD. The
    ''' reader is closed before the result is returned.
    ''' </summary>
    Private Function CheckUser(ByVal PWD As String) As Boolean
        Dim strSQL As String
        Dim rsUserInfo As OleDbDataReader
        Dim objMD5 As New MD5

        strSQL = "Select * From Admin Where UserName = '" & _
            Replace(strUserName, "'", "''") & "' and UserPassword = '" & objMD5.GetMD5(PWD) & "'"

        rsUserInfo = DoSQLReader(strSQL)
        If rsUserInfo.Read Then
            CheckUser = True
        Else
            CheckUser = False
        End If
        rsUserInfo.Close()
    End Function


    ''' <summary>
    ''' Pre-fills the fields from the shared values, so an unchanged name or style is saved back as
    ''' it was.
    ''' </summary>
    Private Sub frmEditUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtUser.Text = strUserName
        Me.cmbStyle.Text = strLookAndFeel
    End Sub

    ''' <summary>
    ''' Overwrites UserInfo.xml in the startup folder with a User root holding AutoLogin, Name and
    ''' PassWord. When chkPwd is checked it writes True and the password hash; otherwise it writes
    ''' False and an empty password, but keeps the name.
    ''' </summary>
    Private Sub SetAutoLoginXML(ByVal strUserName As String, ByVal strPwdMd5 As String)
        Dim xmlWriter As XmlTextWriter
        Try
            If Me.chkPwd.Checked = True Then
                xmlWriter = New XmlTextWriter(Application.StartupPath & "\UserInfo.xml", Nothing)
                ' 用标准来编排XML文件
                xmlWriter.WriteStartDocument()
                xmlWriter.Formatting = Formatting.Indented

                ' 开始书写根配置节点
                xmlWriter.WriteStartElement("User")

                ' 嵌套节
                xmlWriter.WriteElementString("AutoLogin", "True")
                xmlWriter.WriteElementString("Name", strUserName)
                xmlWriter.WriteElementString("PassWord", strPwdMd5)
                xmlWriter.WriteEndElement()

                xmlWriter.WriteEndDocument()
                xmlWriter.Close()
            Else
                xmlWriter = New XmlTextWriter(Application.StartupPath & "\UserInfo.xml", Nothing)
                ' 用标准来编排XML文件
                xmlWriter.WriteStartDocument()
                xmlWriter.Formatting = Formatting.Indented

                ' 开始书写根配置节点
                xmlWriter.WriteStartElement("User")

                ' 嵌套节
                xmlWriter.WriteElementString("AutoLogin", "False")
                xmlWriter.WriteElementString("Name", strUserName)
                xmlWriter.WriteElementString("PassWord", "")
                xmlWriter.WriteEndElement()

                xmlWriter.WriteEndDocument()
                xmlWriter.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
