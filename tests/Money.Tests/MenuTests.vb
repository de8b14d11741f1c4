Imports System.IO
Imports System.Net
Imports System.Reflection
Imports 个人理财

''' <summary>
''' The Data, Tools and Help menu jobs, clicked in the main menu. The programs the menus
''' start by name (explorer.exe, msinfo32.exe, Help.exe) are replaced first on PATH by recorders
''' that write their name and arguments to started.txt.
''' </summary>
Public Class MenuTests
    Private Shared ReadOnly Folder As String = Program.Folder
    ''' <summary>
    ''' Each recorder launch appends one line, the program name followed by its arguments.
    ''' </summary>
    Private Shared ReadOnly Started As String = Path.Combine(Folder, "started.txt")
    Private Shared ReadOnly Rec As String = Path.Combine(Folder, "rec")
    ''' <summary>
    ''' The recorder folder goes first on PATH, so a program started by name finds its recorder
    ''' before any real program; ':' is the Unix path separator.
    ''' </summary>
    Private Shared ReadOnly FullPath As String = Rec & ":" & Environment.GetEnvironmentVariable("PATH")
    ''' <summary>
    ''' Two entries in book 1, an income of type 1 and an expense of type 4, taking AccountIDs 1 and
    ''' 2 in insert order.
    ''' </summary>
    Private Const Entries As String = "INSERT INTO Account(AccountDate, AccountSum, AccountMemo, TypeID, AccountBookID) VALUES ('2025-01-05', 50, '薪', 1, 1), ('2025-03-09', 30, '饭', 4, 1)"

    ''' <summary>
    ''' Runs once before the class's first test. It writes one shell script per program name, marks
    ''' each executable, and puts the recorder folder on this process's PATH, which child processes
    ''' inherit.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Rec)
        For Each name As String In {"explorer.exe", "msinfo32.exe", "Help.exe"}
            ' basename of $0 is the name the script was started as and $* holds its arguments, so
            ' a launch without arguments still leaves "name " with a trailing space; >> appends,
            ' so several launches in one run give several lines.
            File.WriteAllText(Path.Combine(Rec, name), "#!/bin/sh" & vbLf & "echo ""$(basename ""$0"") $*"" >> '" & Started & "'" & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(Rec, name)).WaitForExit()
        Next
        Environment.SetEnvironmentVariable("PATH", FullPath)
    End Sub

    ''' <summary>Opens the main window on the database after the setup SQL, runs the body, and returns what was started.</summary>
    Private Shared Function Run(ByVal setup() As String, ByVal body As Action(Of frmMain), ByVal ParamArray answers() As Object) As String
        ' Deleting the file first means the returned text holds only this run's launches.
        File.Delete(Started)
        Ui.Run(Sub()
                   Dim m As frmMain = Program.OpenMain(setup)
                   body(m)
                   ' Hiding the window instead of closing it avoids the exit confirmation that
                   ' closing the main window asks for.
                   m.Hide()
               End Sub, {CObj(Program.Login())}.Concat(answers).ToArray())
        ' The recorders run as separate processes, and this pause gives them time to write before
        ' the file is read.
        Threading.Thread.Sleep(300)
        ' An empty string means nothing was started.
        Return If(File.Exists(Started), File.ReadAllText(Started), "")
    End Function

    ''' <summary>Clicks the main-menu items named, in turn.</summary>
    Private Shared Sub Menu(ByVal m As frmMain, ByVal ParamArray names() As String)
        For Each name As String In names
            FindItem(m.MainMenuStrip.Items, name).PerformClick()
        Next
    End Sub

    ''' <summary>What the dialogs after the login said.</summary>
    Private Shared Function Said() As String()
        ' Skips the first recorded message, the one from the login.
        Return Ui.Messages.Skip(1).ToArray()
    End Function

    Private Shared Function Sql(ByVal q As String) As Long
        Return Convert.ToInt64(Program.Scalar(q))
    End Function

    <Fact> Public Sub BackupCopiesTheDatabaseIntoBackupNamedByTime()
        Dim backup As String = Path.Combine(Folder, "Backup")
        ' A leftover folder from an earlier run is removed, so exactly one file is expected.
        If Directory.Exists(backup) Then Directory.Delete(backup, True)
        Dim before As Date = Now
        Dim ran As String = Run({Entries}, Sub(m) Menu(m, "ibtnBackup"), "OK")
        Assert.Equal({"数据备份成功！您是否要查看？"}, Said())
        Dim copy As String = Assert.Single(Directory.GetFiles(backup))
        ' the name gives the 24-hour time of the backup
        Dim stamp As Date = Date.ParseExact(Path.GetFileNameWithoutExtension(copy), "yyyy-MM-dd_HH-mm-ss", Nothing)
        ' One second of slack is allowed below the start time, because the name drops fractions of
        ' a second.
        Assert.InRange(stamp, before.AddSeconds(-1), Now)
        Assert.Equal(".ZensaZo", Path.GetExtension(copy))
        ' The copy must be byte-for-byte identical to the live database file.
        Assert.Equal(File.ReadAllBytes(Program.Database), File.ReadAllBytes(copy))
        ' Answering OK to the "view it?" question starts explorer on the Backup folder.
        Assert.Equal("explorer.exe " & Folder & "/Backup" & vbLf, ran)
    End Sub

    <Fact> Public Sub CompactReplacesTheDatabaseKeepingRowsAndTheProgramWorksOnIt()
        ' Creates 100 rows of 4000 random bytes. Dropping the table right afterwards leaves their
        ' pages free, which the check in the body needs (more than 90 free pages).
        Dim pad As String = "CREATE TABLE pad AS WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 100) SELECT randomblob(4000) AS b FROM n"
        Dim shown As Integer = -1
        Run({Entries, pad, "DROP TABLE pad"}, Sub(m)
                                                  Assert.True(Sql("PRAGMA freelist_count") > 90)
                                                  Menu(m, "ibtnCompact")
                                                  ' Clearing and then reselecting the book makes the
                                                  ' list reload from the compacted database.
                                                  m.imglistAccountBook.SelectedIndex = -1
                                                  m.imglistAccountBook.SelectedIndex = 0
                                                  shown = m.lvAccount.Items.Count
                                              End Sub, "OK")
        Assert.Equal({"数据库压缩成功！"}, Said())
        ' No free pages remain after compacting, while the two entries and the nine types survive.
        Assert.Equal(0L, Sql("PRAGMA freelist_count"))
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM Account"))
        Assert.Equal(9L, Sql("SELECT COUNT(*) FROM Type"))
        Assert.Equal(2, shown)
        ' The temporary file used during compacting is gone afterwards.
        Assert.False(File.Exists(Path.Combine(Folder, "tmpMoney.ZensaZo")))
    End Sub

    <Fact> Public Sub ExportWritesEachTableAsUtf16XmlAndALog()
        Dim xml As String = Path.Combine(Folder, "XML")
        If Directory.Exists(xml) Then Directory.Delete(xml, True)
        Dim ran As String = Run({Entries}, Sub(m) Menu(m, "ibtnExport"), "OK")
        Assert.Equal({"数据导出成功！您是否要查看？"}, Said())
        For Each t As String In {"Admin", "Account", "AccountBook", "Type", "viewAccountDetail"}
            Dim f As String = Path.Combine(xml, t & ".xml")
            ' Every file starts with FF FE, the UTF-16 little-endian byte order mark.
            Assert.Equal({&HFF, &HFE}, File.ReadAllBytes(f).Take(2).Select(Function(b) CInt(b)))
            Dim ds As New DataSet
            ds.ReadXml(f)
            ' Each file's table has as many rows as its source table or view.
            Assert.Equal(Sql("SELECT COUNT(*) FROM " & t), CLng(ds.Tables(t).Rows.Count))
        Next
        Dim back As New DataSet
        back.ReadXml(Path.Combine(xml, "viewAccountDetail.xml"))
        ' The view's export keeps the memo text, here the memo of AccountID 2.
        Assert.Equal("饭", back.Tables(0).Select("AccountID = 2")(0)("AccountMemo"))
        Assert.Equal("示例个人理财 1.6", File.ReadAllLines(Path.Combine(xml, "log.txt"))(0))
        Assert.Equal("explorer.exe " & Folder & "/XML" & vbLf, ran)
    End Sub

    ''' <summary>The processes this test process started whose command line names the program.</summary>
    Private Shared Function Children(ByVal program As String) As List(Of Integer)
        ' Walks every /proc entry; entries without a stat file, or that vanish mid-read, throw and
        ' are skipped by the catch.
        Dim found As New List(Of Integer)
        For Each d As String In Directory.GetDirectories("/proc")
            Try
                Dim stat As String = File.ReadAllText(d & "/stat")
                ' The command name in stat sits in parentheses and may contain spaces, so fields
                ' are taken after the last ')'. Skipping ") " leaves the state at index 0 and the
                ' parent id at index 1.
                Dim ppid As Integer = CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1))
                ' Only direct children of this test process count, matched by any occurrence of
                ' the name in their command line.
                If ppid = Process.GetCurrentProcess().Id AndAlso File.ReadAllText(d & "/cmdline").Contains(program) Then found.Add(CInt(Path.GetFileName(d)))
            Catch ex As Exception
            End Try
        Next
        Return found
    End Function

    <Fact> Public Sub ToolsStartHouseIncomeTaxAndCalculatorOrSayTheyAreMissing()
        Run({}, Sub(m) Menu(m, "ibtnHouse", "ibtnTax", "ibtnCalculator"))
        ' Allows three seconds for the started programs to appear under /proc before they are
        ' counted.
        Threading.Thread.Sleep(3000)
        Assert.Empty(Said())
        For Each p As String In {"House.exe", "IncomeTax.exe", "xcalc"}
            Dim pids As List(Of Integer) = Children(p)
            ' Each program must have exactly one instance, which is then killed so nothing
            ' outlives the test.
            Assert.True(pids.Count = 1, p & " is not running")
            Process.GetProcessById(pids(0)).Kill()
        Next
        Dim house As String = Path.Combine(Folder, "House.exe")
        ' Renaming House.exe away and narrowing PATH to the system folders makes both launches
        ' fail; the Finally restores both even if the run throws, so later tests still find them.
        File.Move(house, house & ".away")
        Try
            Environment.SetEnvironmentVariable("PATH", "/usr/bin:/bin")
            Run({}, Sub(m) Menu(m, "ibtnHouse", "ibtnCalculator"), "OK", "OK")
        Finally
            Environment.SetEnvironmentVariable("PATH", FullPath)
            File.Move(house & ".away", house)
        End Try
        Assert.Equal({"购房按揭计算程序没有找到！", "计算器程序没有找到！"}, Said())
    End Sub

    ''' <summary>Sets the program's update address in the runner's config file, which the program reads.</summary>
    Private Shared Sub UpdateUrl(ByVal url As String)
        ' The runner's own configuration file is the one the program reads its settings from in
        ' this process.
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim doc As New Xml.XmlDocument
        doc.Load(config)
        ' Reuses appSettings or appends an empty one; InnerXml then replaces all of its entries
        ' with the single UpdateUrl key.
        Dim app As Xml.XmlNode = If(doc.SelectSingleNode("/configuration/appSettings"), doc.DocumentElement.AppendChild(doc.CreateElement("appSettings")))
        app.InnerXml = "<add key=""UpdateUrl"" value=""" & url & """ />"
        doc.Save(config)
        ' Loaded by reflection with its full assembly name; RefreshSection asks it to re-read
        ' appSettings.
        Dim manager As Type = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
        manager.GetMethod("RefreshSection").Invoke(Nothing, {"appSettings"})
        ' Mono's RefreshSection keeps the configuration it read: drop it, so the file is read again.
        Dim system As Object = manager.GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
        ' The ?. operators make this a no-op wherever the field or its holder does not exist.
        system?.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance)?.SetValue(system, Nothing)
    End Sub

    Private Shared Function Release(ByVal version As String, ByVal url As String) As String
        ' Only the version and address vary; the notes and release date are fixed, and they show
        ' up in the message text and the dialog title.
        Return "<?xml version=""1.0"" encoding=""utf-8""?><Release><ReleaseVersion>" & version & "</ReleaseVersion>" &
            "<ReleaseUpdate>新增导入功能</ReleaseUpdate><ReleaseTime>2005-06-01</ReleaseTime><ReleaseUrl>" & url & "</ReleaseUrl></Release>"
    End Function

    <Fact> Public Sub UpdateCheckAgainstALocalServer()
        ' Binding port 0 lets the system pick a free port, which is read and then released for the
        ' HTTP server.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        UpdateUrl("http://127.0.0.1:" & port & "/grlcUpdate.xml")
        ' Served in order, one per request: 1.6, which the program reports as current, then 2.0
        ' with a web address, then 2.0 with a file address.
        Dim releases As New Queue(Of String)({Release("1.6", ""), Release("2.0", "http://work.sample.example/grlc"), Release("2.0", "file:///etc/passwd")})
        Dim server As New HttpListener
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        Dim serve As New Threading.Thread(Sub()
                                              ' Answers each request with the next queued release
                                              ' until the queue is empty. Stopping the listener
                                              ' while GetContext waits throws
                                              ' HttpListenerException, which ends the thread
                                              ' quietly.
                                              Try
                                                  Do While releases.Count > 0
                                                      Dim c As HttpListenerContext = server.GetContext()
                                                      Dim body() As Byte = Text.Encoding.UTF8.GetBytes(releases.Dequeue())
                                                      c.Response.OutputStream.Write(body, 0, body.Length)
                                                      c.Response.Close()
                                                  Loop
                                              Catch ex As HttpListenerException
                                              End Try
                                          End Sub)
        serve.Start()
        Dim title As String = ""
        ' Records each update dialog's title and presses its OK button.
        Dim ok As Action(Of Form) = Sub(f)
                                        title &= f.Text & ";"
                                        Ui.Click(f, "OK")
                                    End Sub
        Dim ran As String
        Try
            ran = Run({}, Sub(m) Menu(m, "ibtnUpdate", "ibtnUpdate", "ibtnUpdate"), "OK", ok, ok)
        Finally
            ' The server is stopped even when the run fails, so the port is freed.
            server.Stop()
        End Try
        Assert.Equal({"您使用的软件是最新版本！", "新增导入功能", "新增导入功能"}, Said())
        Assert.Equal("检测到最新版本2.0 (2005-06-01);检测到最新版本2.0 (2005-06-01);", title)
        ' Only the web address was handed to explorer; the second 2.0 release's file address
        ' started nothing.
        Assert.Equal("explorer.exe http://work.sample.example/grlc" & vbLf, ran)
        ' no server
        Run({}, Sub(m) Menu(m, "ibtnUpdate"), "OK", "OK")
        ' The listener was stopped before this check, so it cannot connect, and its message comes
        ' second among those after the login.
        Assert.Equal(2, Said().Length)
        Assert.Equal("不能连接到远程服务器，请稍后再试！", Said()(1))
    End Sub

    <Fact> Public Sub AboutShowsTheProductSortsAssembliesRunsSystemInfoAndFades()
        Dim seen As New Dictionary(Of String, String)
        Dim about As Form = Nothing
        ' The About handler records each control's text by name, sorts the assembly list twice,
        ' and then presses the system info and OK buttons.
        Dim ran As String = Run({}, Sub(m) Menu(m, "ibtnAbout"), CType(Sub(f)
                                                              about = f
                                                              For Each c As Control In f.Controls
                                                                  seen(c.Name) = c.Text
                                                              Next
                                                              Dim list As ListView = CType(f.Controls("AssemblyListView"), ListView)
                                                              Dim names As Func(Of String) = Function() String.Join(",", list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
                                                              ' OnColumnClick is protected, so it is invoked by
                                                              ' reflection to raise the column-click event on
                                                              ' column 0.
                                                              Dim click As MethodInfo = GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                              seen("unsorted") = names()
                                                              ' The first click sorts ascending and the second
                                                              ' descending, both in current-culture order, as the
                                                              ' assertions compare.
                                                              click.Invoke(list, {New ColumnClickEventArgs(0)})
                                                              seen("up") = names()
                                                              click.Invoke(list, {New ColumnClickEventArgs(0)})
                                                              seen("down") = names()
                                                              Ui.Click(f, "SystemInfoButton")
                                                              Ui.Click(f, "OKButton")
                                                          End Sub, Action(Of Form)))
        Assert.Equal({"关于 示例个人理财"}, Said())
        Assert.Equal("示例个人理财  版本  1.6.0.0" & vbCrLf & "版权所有 示例工作室 2005 。  保留所有权利", seen("ProductLabel"))
        Assert.Equal(Environment.UserName & vbCrLf & Environment.MachineName, seen("UserTextBox"))
        Assert.Equal("个人理财：记帐本、费用类型、帐务记录的管理与统计", seen("DescriptionTextBox"))
        Dim refs = GetType(frmMain).Assembly.GetReferencedAssemblies().Select(Function(a) a.Name & " " & a.Version.ToString())
        ' Unsorted, the list follows the program's referenced-assembly order exactly, with a name
        ' and version per row.
        Assert.Equal(refs, seen("unsorted").Split(","c))
        Assert.Equal(refs.OrderBy(Function(s) s, StringComparer.CurrentCulture), seen("up").Split(","c))
        Assert.Equal(refs.OrderByDescending(Function(s) s, StringComparer.CurrentCulture), seen("down").Split(","c))
        Assert.Contains("Controls 1.0.0.0", refs)
        Assert.Equal("晨星制造  Release date:2005-03-08(纪念我进入示例公司一周年)", seen("AlarmLabel"))
        Assert.Equal("http://work.sample.example", seen("lblUrl"))
        Assert.Equal("author@sample.example", seen("lblEmail"))
        Assert.Equal("QQ:10000000    MSN:author.msn@sample.example", seen("lblOtherInfo"))
        ' The system info button launched msinfo32 with no arguments, hence the trailing space.
        Assert.Equal("msinfo32.exe " & vbLf, ran)
        ' By the time the run ends after OK, the window's opacity has been lowered into the range
        ' 0.1 to 0.3.
        Assert.InRange(about.Opacity, 0.1, 0.3)
    End Sub

    <Fact> Public Sub HelpRunsHelpExeFromMenuAndF1OrSaysItIsMissing()
        ' Simulates pressing F1 by passing a WM_KEYDOWN message (0x100) with Keys.F1 to the form's
        ' ProcessCmdKey.
        Dim f1 As Action(Of frmMain) = Sub(m) GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {Message.Create(m.Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero), Keys.F1})
        Dim ran As String = Run({}, Sub(m)
                                        Menu(m, "ibtnHelp")
                                        f1(m)
                                        ' The second F1 runs with a PATH that lacks the recorder,
                                        ' so Help.exe is not found and the missing-help message
                                        ' appears; the Finally restores PATH.
                                        Environment.SetEnvironmentVariable("PATH", "/usr/bin:/bin")
                                        Try
                                            f1(m)
                                        Finally
                                            Environment.SetEnvironmentVariable("PATH", FullPath)
                                        End Try
                                    End Sub, "OK")
        Assert.Equal({"帮助文件没有找到！"}, Said())
        ' Two launches, from the menu and the first F1, both without arguments.
        Assert.Equal("Help.exe " & vbLf & "Help.exe " & vbLf, ran)
    End Sub
End Class
