''' <summary>
''' Login form that checks a user name and password against the Admin table, either hashing the
''' typed password with MD5 or reusing a hash saved in UserInfo.xml. On load, GetAutoLoginXML fills
''' the text boxes and the hidden txtTmpPwd from that file. Editing txtPassword afterwards sets
''' boolPwdChanged, which makes btnOK_Click hash the typed text instead of reusing the saved hash.
''' IsLogin runs the query, loads the user's settings, rewrites the XML through SetAutoLoginXML and
''' increments the login counter. Three failed attempts end the program, and the form can be dragged
''' with the left mouse button.
''' </summary>
Public Class frmLogin
    Dim intLoginAttempts As Integer   '登陆次数
    Dim mouse_offset As Point   '拖动窗体：鼠标移动位置
    ''' <summary>
    ''' Hash used in the query; IsLogin sets it and SetAutoLoginXML writes it to the XML file, so
    ''' SetAutoLoginXML must run only after IsLogin has filled it.
    ''' </summary>
    Dim strPwdMd5 As String
    Dim boolPwdChanged As Boolean   '后台更改过密码

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click


        Dim strName As String
        Dim strPassword As String

        strName = txtUserName.Text.Trim  '获得登陆文本框的文本
        strPassword = txtPassword.Text.Trim


        If Len(strName) = 0 Then
            MsgBox("您必须输入用户名！", MsgBoxStyle.OKOnly, "错误")
            txtUserName.Focus()
            Exit Sub
        End If

        If Len(strPassword) = 0 Then
            MsgBox("您必须输入密码！", MsgBoxStyle.OKOnly, "错误")
            txtPassword.Focus()
            Exit Sub
        End If


        ' The form is hidden during the check and shown again only on failure; on success it
        ' closes.
        Me.Hide()
        '*开始验证用户名,密码是否正确

        If (boolPwdChanged = True) Or (Len(txtTmpPwd.Text) = 0) Then

            ' Plain-password path, taken when no saved hash was loaded or the user retyped the
            ' password; IsLogin hashes the typed text with type 1.
            If IsLogin(strName, strPassword, 1) = True Then
                boolEnter = True
                Me.Close()
            Else
                '验证失败
                Me.Show()
                intLoginAttempts = intLoginAttempts + 1    '登陆次数加1
                ' The counter spans every click on OK, so the third failure shows the message and
                ' End terminates the whole program.
                If intLoginAttempts >= 3 Then
                    MsgBox("你已经尝试太多次了，程序将关闭！", MsgBoxStyle.Exclamation, Me.Text)
                    End   '结束程序
                Else
                    MsgBox("用户名、密码不正确，请重试！", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

        Else

            ' Saved-hash path: txtPassword only holds the asterisk placeholder, which also lets
            ' the empty-password check above pass, so the hash from txtTmpPwd is sent with type 2
            ' and compared unchanged.
            strPassword = txtTmpPwd.Text
            If IsLogin(strName, strPassword, 2) = True Then
                boolEnter = True
                Me.Close()
            Else
                '验证失败
                Me.Show()
                intLoginAttempts = intLoginAttempts + 1    '登陆次数加1
                If intLoginAttempts >= 3 Then
                    MsgBox("你已经尝试太多次了，程序将关闭！", MsgBoxStyle.Exclamation, Me.Text)
                    End   '结束程序
                Else
                    MsgBox("用户名、密码不正确，请重试！", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '用户点击取消退出程序
        End
    End Sub


    Private Sub frmLogin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        ' Stores the negated click point. On move, adding it to the screen cursor keeps the
        ' grabbed point under the cursor; for example, a click at (10,20) with the cursor at
        ' (300,400) gives Location (290,380).
        mouse_offset = New Point(-e.X, -e.Y)
    End Sub


    Private Sub frmLogin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouse_offset.X, mouse_offset.Y)
            Location = mousePos
        End If
    End Sub


    '验证用户的机密码是否正确,intType=1,验证明码,intType=2验证密文


    Public Function IsLogin(ByVal strName As String, ByVal strPassword As String, _
                            ByVal intType As Short) As Boolean
        ' The status window is closed after the try block, but the error path ends the program
        ' before reaching that close.
        Dim frmStatus As New frmStatus
        frmStatus.Show("验证用户信息……")
        Dim boolGet As Boolean  '是否找到匹配的用户名和密码
        Dim dr As OleDb.OleDbDataReader  '数据阅读器
        Dim strSql As String  '查询字符串

        ' An intType other than 1 or 2 leaves strPwdMd5 at whatever the previous call stored.
        Select Case intType
            Case 1
                Dim objMD5 As New MD5
                strPwdMd5 = objMD5.GetMD5(strPassword)
                objMD5 = Nothing
            Case 2
                strPwdMd5 = strPassword
        End Select

        Try
            ' Single quotes are doubled so that a name such as O'Neil stays inside the SQL literal
            ' as 'O''Neil'; a row matches only when both the name and the hash match.
            strSql = "Select * From Admin Where UserName = '" & Replace(strName, "'", "''") & "' and UserPassword = '" & Replace(strPwdMd5, "'", "''") & "'"
            dr = DoSQLReader(strSql)
            '*读取用户信息
            If dr.Read Then
                ' Only the first matching row is read.
                intAccountBook = dr.GetInt32(dr.GetOrdinal("AccountBookID"))     '读取帐本ID
                strUserName = dr.GetString(dr.GetOrdinal("UserName"))   '读取用户名
                ' The stored count plus one, which equals the value the UPDATE below writes.
                intLoginTimes = dr.GetInt32(dr.GetOrdinal("UserLoginTimes")) + 1    '读取登录次数
                strLookAndFeel = dr.GetString(dr.GetOrdinal("UserLookAndFeel"))   '读取皮肤信息
                ' Replaces the database value with the trimmed name that was typed, and the XML
                ' file and the UPDATE use this name.
                strUserName = strName

                ' Runs only after a match, so UserInfo.xml is rewritten only by a successful
                ' login.
                Call SetAutoLoginXML()

                boolGet = True
            Else
                boolGet = False
            End If
            dr.Close()

            '*执行更新登录信息
            If boolGet Then
                ' Now() is evaluated by the database, and the database does this increment
                ' separately from the +1 computed above.
                strSql = "Update Admin Set UserLoginTimes = UserLoginTimes + 1 " & _
                        ",UserLastLogin = Now() " & _
                        "Where UserName = '" & Replace(strUserName, "'", "''") & "'"
                DoSQLExecute(strSql)
            End If

        Catch ex As Exception
            ' Any failure in the query or the update ends the program instead of returning False.
            MsgBox("数据库加载失败！", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "无法验证用户")
            End  '强制退出
        End Try
        frmStatus.Close()

        Return boolGet
    End Function

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetAutoLoginXML()
        ' Reset after reading the XML so that text set by GetAutoLoginXML itself does not count as
        ' a user edit.
        boolPwdChanged = False
    End Sub

    '设置自动登录XML文件
    Private Sub SetAutoLoginXML()
        Try
            ' Each call overwrites the file. When chkPwd is checked, AutoLogin is True and the
            ' hash is saved; otherwise AutoLogin is False and the password is empty while the name
            ' is kept. Write errors are ignored, so the login still succeeds.
            If chkPwd.Checked = True Then
                Dim XmlWrite As New Xml.XmlTextWriter(Application.StartupPath & "\UserInfo.xml", Nothing)
                XmlWrite.WriteStartDocument()
                XmlWrite.Formatting = System.Xml.Formatting.Indented
                XmlWrite.WriteStartElement("User")
                XmlWrite.WriteElementString("AutoLogin", "True")
                XmlWrite.WriteElementString("Name", strUserName)
                XmlWrite.WriteElementString("PassWord", strPwdMd5)
                XmlWrite.WriteEndElement()
                XmlWrite.WriteEndDocument()
                XmlWrite.Close()
            Else
                Dim XmlWrite As New Xml.XmlTextWriter(Application.StartupPath & "\UserInfo.xml", Nothing)
                XmlWrite.WriteStartDocument()
                XmlWrite.Formatting = System.Xml.Formatting.Indented
                XmlWrite.WriteStartElement("User")
                XmlWrite.WriteElementString("AutoLogin", "False")
                XmlWrite.WriteElementString("Name", strUserName)
                XmlWrite.WriteElementString("PassWord", "")
                XmlWrite.WriteEndElement()
                XmlWrite.WriteEndDocument()
                XmlWrite.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GetAutoLoginXML()
        Dim objXMLRead As Xml.XmlTextReader = Nothing
        Try
            '读取自动登录XML文件
            Dim objFileInfo As IO.FileInfo
            objFileInfo = New IO.FileInfo(Application.StartupPath & "\UserInfo.xml")
            ' With no file, the fields stay blank and txtTmpPwd stays empty, so btnOK_Click takes
            ' the plain-password path.
            If objFileInfo.Exists = True Then
                objXMLRead = New Xml.XmlTextReader(Application.StartupPath & "\UserInfo.xml")
                objXMLRead.XmlResolver = Nothing
                ' Reads the first node, the XML declaration written by WriteStartDocument, before
                ' the loop starts.
                objXMLRead.Read()

                Dim boolAutoLogin As Boolean = False
                Dim boolName As Boolean = False
                Dim boolPassWord As Boolean = False

                Dim strName As String = ""
                Dim strPassWord As String = ""     '密文密码

                ' The three flags record the most recent element, and each text node is assigned
                ' according to them. AutoLogin False exits before Name is read, so the user name
                ' is not filled in either.
                Do While objXMLRead.Read()
                    Select Case objXMLRead.NodeType
                        Case Xml.XmlNodeType.Element
                            If objXMLRead.Name = "AutoLogin" Then
                                boolAutoLogin = True
                                boolName = False
                                boolPassWord = False
                            End If
                            If objXMLRead.Name = "Name" Then
                                boolAutoLogin = False
                                boolName = True
                                boolPassWord = False
                            End If
                            If objXMLRead.Name = "PassWord" Then
                                boolAutoLogin = False
                                boolName = False
                                boolPassWord = True
                            End If

                        Case Xml.XmlNodeType.Text
                            If boolAutoLogin = True Then
                                If objXMLRead.Value = "False" Then
                                    Exit Do
                                Else
                                    chkPwd.Checked = True
                                    txtUserName.Text = ""
                                    ' Asterisks are only a placeholder; the real hash goes into
                                    ' txtTmpPwd when the PassWord element is read.
                                    txtPassword.Text = "**********"
                                End If
                            End If
                            If boolName = True Then
                                txtUserName.Text = objXMLRead.Value
                            End If
                            If boolPassWord = True Then
                                txtPassword.Text = "**********"
                                txtTmpPwd.Text = objXMLRead.Value
                            End If
                    End Select
                Loop
            End If

        Catch ex As Exception
        Finally
            If objXMLRead IsNot Nothing Then objXMLRead.Close()
        End Try
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' The flag is set only once a saved hash is present, and it stays True for the life of the
        ' form, so every later OK click hashes the typed text.
        If Len(txtTmpPwd.Text) > 0 Then
            boolPwdChanged = True
        End If
    End Sub
End Class
