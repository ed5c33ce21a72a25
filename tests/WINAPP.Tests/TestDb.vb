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
                                        Application.Run()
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
                Using cmd As New SqliteCommand(File.ReadAllText(f), con)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
        SqlServer_Name = Folder
        SqlDb_Name = "WINAPP"
        SqlUserName = "sa"
        SqlPwd = ""
        SqlProviderStr = "Provider=sqloledb;Data Source=" & Folder & ";Initial Catalog=WINAPP;User Id=sa;Password=;"
        SqlConnStatus = True
        ProgFolder_PATH = BaseDir
        Sfiles_PATH = BaseDir
        DATA_PATH = Path.Combine(Folder, "DATA")
        OriDATA_PATH = DATA_PATH
        DES_PATH = Path.Combine(Folder, "DES")
        PHOTO_PATH = Path.Combine(Folder, "PHOTO")
        Img_PATH = Path.Combine(BaseDir, "Images")
        Temp_Path = Path.Combine(Folder, "Temp")
        BAk_PATH = Path.Combine(Folder, "Bak")
        Update_PATH = Path.Combine(Folder, "Update")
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
