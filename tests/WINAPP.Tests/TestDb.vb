Imports System.IO
Imports System.Threading
Imports System.Runtime.ExceptionServices
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the start-up sets before the main window opens (CALL_PATH's globals, on a database made
''' from the schema), and one UI thread with a message loop that every test runs its forms on.
''' </summary>
Public Module TestDb
    Private UiForm As Form
    Public Folder As String

    Public ReadOnly Property BaseDir As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread and rethrows what it throws.</summary>
    Public Sub OnUi(action As Action)
        SyncLock GetType(TestDb)
            If UiForm Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                                        UiForm = New Form()
                                        Dim h = UiForm.Handle
                                        ready.Set()
                                        ' A loop that an Application.Exit or an escaped paint error ends starts again.
                                        Do
                                            Try
                                                Application.Run()
                                            Catch ex As Exception
                                                Console.Error.WriteLine(ex)
                                            End Try
                                        Loop
                                    End Sub)
                t.IsBackground = True
                t.SetApartmentState(ApartmentState.STA)
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
        Dim err As ExceptionDispatchInfo = Nothing
        UiForm.Invoke(New MethodInvoker(Sub()
                                            Try
                                                action()
                                                Application.DoEvents()
                                            Catch ex As Exception
                                                err = ExceptionDispatchInfo.Capture(ex)
                                            End Try
                                        End Sub))
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>
    ''' Makes a new database folder from the schema (the main catalog WINAPP.db and the Jet files
    ''' in DATA) and sets the connection and path globals as CALL_PATH does.
    ''' </summary>
    Public Sub NewDatabase()
        OnUi(AddressOf CloseLeftWindows)
        Folder = Path.Combine(Path.GetTempPath(), "winapp-" & Guid.NewGuid().ToString("N"))
        For Each d In {"", "DATA", "DES", "PHOTO", "Temp", "Bak", "Update"}
            Directory.CreateDirectory(Path.Combine(Folder, d))
        Next
        For Each f In Directory.GetFiles(Path.Combine(BaseDir, "Database"), "*.sql")
            Dim name = Path.GetFileNameWithoutExtension(f)
            Dim target = If(name = "WINAPP", Path.Combine(Folder, "WINAPP.db"), Path.Combine(Folder, "DATA", name))
            Using con As New SqliteConnection("Data Source=" & target)
                con.Open()
                ' Statement by statement in one transaction: the whole script in one command takes
                ' seconds in Mono.Data.Sqlite.
                Using tr = con.BeginTransaction()
                    For Each statement In Text.RegularExpressions.Regex.Split(File.ReadAllText(f), ";\s*\n").Where(Function(x) x.Trim() <> "")
                        Using cmd As New SqliteCommand(statement, con, tr)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    tr.Commit()
                End Using
            End Using
        Next
        ' The path window's first-run row (as start.sh writes it), the connection settings, and the
        ' start-up's own CALL_PATH, which reads them into the globals, and its general messages; nobody is logged in yet.
        Sql("INSERT INTO Path (DataPath, DesPath, PhotoPath, ShearPath, TempPath, BakPath, UpdatePath) VALUES (?, ?, ?, ?, ?, ?, ?)",
            Path.Combine(Folder, "DATA"), Path.Combine(Folder, "DES"), Path.Combine(Folder, "PHOTO"), Path.Combine(Folder, "PHOTO"), Path.Combine(Folder, "Temp"), Path.Combine(Folder, "Bak"), Path.Combine(Folder, "Update"))
        WINAPP.My.MySettings.Default.SqlServerName = Folder
        WINAPP.My.MySettings.Default.SqlDbName = "WINAPP"
        SYS_ENTER_OK = 0 : USERNO = 0 : USERNAME = ""
        OnUi(Sub()
                 Using splash As New WINAPP.SplashScreen1
                     Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                     GetType(WINAPP.SplashScreen1).GetMethod("CALL_PATH", flags).Invoke(splash, Nothing)
                     Assert.True(GetType(WINAPP.SplashScreen1).GetField("CallPathResult", flags).GetValue(splash), "CALL_PATH read the settings and the Path table")
                     splash.Mmsges()
                 End Using
             End Sub)
        ' The test host is not the program's exe: the program's folder is this test's output folder.
        Img_PATH = Img_PATH.Replace(ProgFolder_PATH, BaseDir)
        ProgFolder_PATH = BaseDir
        Sfiles_PATH = BaseDir
    End Sub

    ''' <summary>
    ''' Closes what an earlier test left open (screens, search and report windows, error windows)
    ''' and drops the main window and its workspace, so each test starts at a new main window whose
    ''' menus are as the designer made them.
    ''' </summary>
    Private Sub CloseLeftWindows()
        Using New MessageAnswerer(DialogResult.OK)
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot UiForm AndAlso Not TypeOf x Is WINAPP.MDIParent1 AndAlso Not TypeOf x Is WINAPP.Form30).OrderBy(Function(x) If(x.IsMdiChild, 0, 1)).ToList()
                f.Close()
            Next
        End Using
        WINAPP.My.MyProject.Forms.MDIParent1 = Nothing
        If FORMZ.IsDisposed Then FORMZ = New WINAPP.Form30
    End Sub

    ''' <summary>
    ''' Opens the main window as the start-up does and logs in at its log-in window (Form31) as a
    ''' user does: the user's name typed, then Enter. Returns the main window.
    ''' </summary>
    Public Function LogIn(Optional user As String = "admin") As WINAPP.MDIParent1
        Dim main As WINAPP.MDIParent1 = Nothing
        OnUi(Sub()
                 main = WINAPP.My.MyProject.Forms.MDIParent1
                 Using New MessageAnswerer(DialogResult.OK)
                     main.Show()
                     Application.DoEvents()
                 End Using
                 Dim window = Application.OpenForms.OfType(Of WINAPP.Form31)().Last()
                 window.CmbUser.Text = user
                 window.BtnEnter.PerformClick()
                 Application.DoEvents()
             End Sub)
        Return main
    End Function

    ''' <summary>Chooses the accounts of branch 1 at its branches menu item, then Select in the location window (Form23).</summary>
    Public Sub ChooseBranch(main As WINAPP.MDIParent1)
        Using New MessageAnswerer(DialogResult.OK)
            main.BrnchsTSM.DropDownItems(0).PerformClick()
            Application.OpenForms.OfType(Of WINAPP.Form23)().Single().Button2.PerformClick()
        End Using
        Assert.Equal("1", Brn_NO)
    End Sub

    ''' <summary>
    ''' In the control session (File, Control: where the setup menus are) of branch 1, makes its
    ''' warehouses (kind 4) or workshops (5) in the location setup (WhsMenu, form68), each number and
    ''' name typed, then gives the user every right in each on the rights screen (Form22: the user,
    ''' the location's node double-clicked, all boxes of all pages, Save), as nothing else gives them.
    ''' </summary>
    Public Sub MakeLocations(main As WINAPP.MDIParent1, kind As Integer, ParamArray locations As String()())
        Using New MessageAnswerer(DialogResult.OK)
            main.ControlTSM.PerformClick()
            main.WhsMenu.PerformClick()
            Dim setup = Application.OpenForms.OfType(Of WINAPP.form68)().Last()
            setup.CmbFType.SelectedIndex = kind - 4
            For Each l In locations
                setup.TxtCode.Text = l(0)
                setup.TxtName.Text = l(1)
                setup.BtnSave.PerformClick()
            Next
            setup.Close()
            main.MnuUser.PerformClick()
            Dim rights = Application.OpenForms.OfType(Of WINAPP.Form22)().Last()
            rights.CmbName.SelectedIndex = rights.CmbName.FindStringExact("admin")
            For Each l In locations
                ' The location under branch 1's warehouses or workshops node.
                Dim node = rights.TrV1.Nodes("01").Nodes(kind - 3).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = l(1))
                rights.TrV1.SelectedNode = node
                GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(rights.TrV1, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)})
                rights.ChkAll6.Checked = True : rights.ChkAll7.Checked = True
                If kind = 4 Then
                    Assert.True(rights.GRB6.Visible, "warehouse rights of " & l(1))
                    rights.BrnSelAll04.PerformClick()
                    rights.BtnSave04.PerformClick()
                Else
                    rights.BrnCarAll07.PerformClick()
                    rights.BtnSave05.PerformClick()
                End If
            Next
            rights.Close()
        End Using
        Assert.Empty(ErrorWindows())
    End Sub

    ''' <summary>Chooses a warehouse (kind 4) or workshop (5) of branch 1 at its menu item, then Select in the location window (Form23).</summary>
    Public Sub ChooseLocation(main As WINAPP.MDIParent1, kind As Integer, name As String)
        Using New MessageAnswerer(DialogResult.OK)
            CType(If(kind = 4, main.StocksTSM, main.MaintTSM).DropDownItems(0), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = name).PerformClick()
            Application.OpenForms.OfType(Of WINAPP.Form23)().Single().Button2.PerformClick()
        End Using
        Assert.Equal(CStr(kind), Trim(LOC_TYPE))
    End Sub

    ''' <summary>Runs SQL on the main database with ? parameters.</summary>
    Public Function Sql(text As String, ParamArray values() As Object) As DataTable
        Using con As New SqliteConnection("Data Source=" & Path.Combine(Folder, "WINAPP.db"))
            con.Open()
            Using cmd As New SqliteCommand(text, con)
                For Each v In values
                    cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
                Dim dt As New DataTable()
                Using r = cmd.ExecuteReader()
                    dt.Load(r)
                End Using
                Return dt
            End Using
        End Using
    End Function

    ''' <summary>The error windows (FRMERR) that ERROR_CODE opened.</summary>
    Public Function ErrorWindows() As List(Of String)
        Dim l As New List(Of String)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is WINAPP.FRMERR Then
                Dim e = CType(f, WINAPP.FRMERR)
                l.Add(e.DGV1.Rows(0).Cells(1).Value & " @ " & e.DGV1.Rows(1).Cells(1).Value)
            End If
        Next
        Return l
    End Function

    ''' <summary>
    ''' Answers each message box that opens on the UI thread while it is in use, as a user would,
    ''' and keeps the texts it answered.
    ''' </summary>
    Public Class MessageAnswerer
        Implements IDisposable
        Private WithEvents Ticker As New System.Windows.Forms.Timer With {.Interval = 50}
        Private ReadOnly Answer As DialogResult
        Public ReadOnly Texts As New List(Of String)

        Public Sub New(answer As DialogResult)
            Me.Answer = answer
            Ticker.Start()
        End Sub

        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                    Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Texts.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                    f.DialogResult = Answer
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Stop()
            Ticker.Dispose()
        End Sub
    End Class
End Module
