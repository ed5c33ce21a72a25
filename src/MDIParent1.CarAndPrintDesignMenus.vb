' Menu Click handlers for the MDI parent window: some open a child form inside this window,
' several open print-design screens through OpenDsnForm with a fixed code, and one runs
' FLGoods_PrepTempFile over the current branch's warehouses. Most handlers forward to a Public Sub
' that does the work, so the same action can also be started from code without the menu. The
' form-opening Subs share one sequence: return early when SYS_ENTER_OK is 0, hide FORMZ, create a
' new form, attach it through MdiParent, set window state and title, then Show. Caught errors go
' to ERROR_CODE with the window caption, the method name and a piece of the stack trace.
Imports System.Data.OleDb
Imports System.IO.Packaging
Imports System.IO.File
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.DateAndTime
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Text
Imports System.Globalization.CultureInfo
Imports Zen.Barcode
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Try here only sees what escapes the called Sub; the form-opening Subs trap their own
    ''' errors, but the OpenDsnForm wrappers have no Try, so for those this handler is the only
    ''' place errors are reported.
    ''' </summary>
    Private Sub CarsTSM_Click( _
                            ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles CarsTSM.Click
        Try
            DefCars()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ' GetCurrentMethod runs inside this handler, so the second argument reads like
            ' "<caption>:CarsTSM_Click", not the name of the Sub that threw.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub DefCars()
        Try

            ' A zero SYS_ENTER_OK makes the call a no-op: no form is created and FORMZ is not
            ' hidden. Every form-opening Sub here has this gate; the OpenDsnForm wrappers and
            ' ReCalcItmsCost do not check it.
            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If
            ' A new instance is made on each call, so repeated clicks open separate windows rather
            ' than bringing one back.
            Dim FrmObj As New Form89
            FORMZ.Hide()
            ' MdiParent must be set before Show so the form opens inside this window's client area
            ' instead of as a top-level window.
            FrmObj.MdiParent = Me
            ' Always Normal here, whatever WindoSizeAtOpen holds, unlike the Form94, Form28 and
            ' Form95 openers below.
            FrmObj.WindowState = FormWindowState.Normal
            ' A fixed Arabic title, not switched on LANG the way CarsDataDef and CarsCustDef pick
            ' their titles.
            FrmObj.Text = "المركبـــات"
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CarlineTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles CarlineTSM.Click
        Try
            CarLines()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same gate-hide-attach-show sequence as DefCars, with Form90, Normal state and its own fixed
    ''' Arabic title.
    ''' </summary>
    Public Sub CarLines()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If
            Dim FrmObj As New Form90
            FORMZ.Hide()
            FrmObj.MdiParent = Me
            FrmObj.WindowState = FormWindowState.Normal
            FrmObj.Text = "اعداد قيود الاستحقاق"
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub PursCashPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles PursCashPrntDTSM.Click
        Try
            PurCashPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Each print-design wrapper passes OpenDsnForm its own three-digit code with the same second
    ''' argument "1"; the code alone selects what opens, so two menus sharing a code would open the
    ''' same screen.
    ''' </summary>
    Public Sub PurCashPrnt()
        OpenDsnForm("011", "1")
    End Sub
    ''' <summary>
    ''' The Handles clause, not the Sub name, decides the trigger: this Sub runs for
    ''' SalesCreditPrntDTSM, despite its name.
    ''' </summary>
    Private Sub CreditCashPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles SalesCreditPrntDTSM.Click
        Try
            SalCrditPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "004"; errors are logged under CreditCashPrntDTSM_Click, the handler that made the
    ''' call.
    ''' </summary>
    Public Sub SalCrditPrnt()
        OpenDsnForm("004", "1")
    End Sub
    Private Sub SalesReCashPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles SalesReCashPrntDTSM.Click
        Try
            SalReCAshPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "005".
    ''' </summary>
    Public Sub SalReCAshPrnt()
        OpenDsnForm("005", "1")
    End Sub
    Private Sub SalesReCreditPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles SalesReCreditPrntDTSM.Click
        Try
            SalReCrditPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "006".
    ''' </summary>
    Public Sub SalReCrditPrnt()
        OpenDsnForm("006", "1")
    End Sub
    Private Sub PursCreditPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles PursCreditPrntDTSM.Click
        Try
            PurCrditPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "012".
    ''' </summary>
    Public Sub PurCrditPrnt()
        OpenDsnForm("012", "1")
    End Sub
    Private Sub PursReCashPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles PursReCashPrntDTSM.Click
        Try
            PurReCAshPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "013".
    ''' </summary>
    Public Sub PurReCAshPrnt()
        OpenDsnForm("013", "1")
    End Sub
    ''' <summary>
    ''' Bound by Handles to PursReCreditPrntDTSM.Click; the longer Sub name has no effect on wiring.
    ''' </summary>
    Private Sub PursReCreditPrntDTSMToolStripMenuItem_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles PursReCreditPrntDTSM.Click
        Try
            PurReCrditPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "014".
    ''' </summary>
    Public Sub PurReCrditPrnt()
        OpenDsnForm("014", "1")
    End Sub
    Private Sub POPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles POPrntDTSM.Click
        Try
            POPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "052".
    ''' </summary>
    Public Sub POPrnt()
        OpenDsnForm("052", "1")
    End Sub
    Private Sub QutionPrntDTSM_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles QutionPrntDTSM.Click
        Try
            QutionPrnt()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Code "051".
    ''' </summary>
    Public Sub QutionPrnt()
        OpenDsnForm("051", "1")
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, this one opens its form inline with no Public Sub to call from
    ''' code, and it never sets Text, so Form94 keeps its own title.
    ''' </summary>
    Private Sub ProtectToolStripMenuItem_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles ProtectToolStripMenuItem.Click
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If

            Dim FrmObj As New Form94
            FORMZ.Hide()
            FrmObj.MdiParent = Me
            ' Only the value 1 maximizes; 0 or any other value opens in Normal state.
            If WindoSizeAtOpen = 1 Then
                FrmObj.WindowState = FormWindowState.Maximized
            Else
                FrmObj.WindowState = FormWindowState.Normal

            End If
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub AddIndAccTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddIndAccTSM.Click
        Try
            AddIndAcc()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as DefCars, but the title comes from a lookup and the window state follows
    ''' WindoSizeAtOpen.
    ''' </summary>
    Public Sub AddIndAcc()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If

            Dim FrmObj As New Form28
            FORMZ.Hide()
            ' The lookup key is a string literal, so renaming the AddIndAccTSM menu item in the
            ' designer will not update it; the literal must keep matching what
            ' GetDocTitleByMrnuName searches for.
            FrmObj.Text = GetDocTitleByMrnuName("AddIndAccTSM")
            FrmObj.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                FrmObj.WindowState = FormWindowState.Maximized
            Else
                FrmObj.WindowState = FormWindowState.Normal
            End If
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ImportItemFromExcelTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportItemFromExcelTSM.Click
        Try
            impFromXls()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form95 with the same title lookup and WindoSizeAtOpen rule as AddIndAcc.
    ''' </summary>
    Public Sub impFromXls()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If

            Dim FrmObj As New Form95
            FORMZ.Hide()
            ' Key "ImportItemFromExcelTSM" is a literal too and must match the title lookup.
            FrmObj.Text = GetDocTitleByMrnuName("ImportItemFromExcelTSM")
            FrmObj.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                FrmObj.WindowState = FormWindowState.Maximized
            Else
                FrmObj.WindowState = FormWindowState.Normal
            End If
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Neither this handler nor ReCalcItmsCost has a Try, so an exception here leaves through the
    ''' Click event instead of reaching ERROR_CODE.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ReCalcItmsCost()
    End Sub
    ''' <summary>
    ''' Runs immediately with no SYS_ENTER_OK gate and opens no form.
    ''' </summary>
    Public Sub ReCalcItmsCost()
        Dim Whs As List(Of String)
        ' The branch's warehouse list is built first because FLGoods_PrepTempFile takes it as its
        ' Whs argument.
        Whs = GetAllWhsInBranch(Brn_NO, True)
        ' Now is passed as both dates. The database paths are built from DATA_PATH and Brn_NO:
        ' with DATA_PATH "C:\Db" and Brn_NO 2 they become "C:\Db\Whs2.Mdb" and "C:\Db\Itms2.Mdb".
        FLGoods_PrepTempFile(Now, Now, Whs, DATA_PATH, Brn_NO, DATA_PATH & "\Whs" & Brn_NO & ".Mdb", DATA_PATH & "\Itms" & Brn_NO & ".Mdb", "Itms", 0, 1, Nothing)


    End Sub

    Private Sub CarsDefDaraTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarsDefDaraTSM.Click
        Try
            CarsDataDef()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub CarsDataDef()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If

            ' Form92 is shared with CarsCustDef; the two differ only in which tab survives and in
            ' the title.
            Dim FrmObj As New Form92
            FORMZ.Hide()
            FrmObj.MdiParent = Me
            ' VB evaluates the upper bound once, so the loop runs Count-1 times while the
            ' collection shrinks, leaving exactly one tab. Index here is never below 0, so each
            ' pass removes position 1: with tabs A, B, C, pass 0 removes B and pass 1 removes C,
            ' leaving A. With one tab or none the loop body never runs.
            For index As Integer = 0 To FrmObj.TC1.TabPages.Count - 2
                If index < 0 Then
                    FrmObj.TC1.TabPages.Remove(FrmObj.TC1.TabPages(0))

                ElseIf index >= 0 Then
                    FrmObj.TC1.TabPages.Remove(FrmObj.TC1.TabPages(1))

                End If
            Next
            ' LANG = 0 selects the Arabic title; any other value selects English.
            If LANG = 0 Then
                FrmObj.Text = "تقرير بيانات السيارات "
            Else
                FrmObj.Text = "Cars data Report"
            End If
            ' WindowState is not set, so Form92 opens in whatever state its own settings give.
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CustInfoRepTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustInfoRepTSM.Click
        Try
            CarsCustDef()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same as CarsDataDef except the loop keeps the second tab instead of the first.
    ''' </summary>
    Public Sub CarsCustDef()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If

            Dim FrmObj As New Form92
            FORMZ.Hide()
            FrmObj.MdiParent = Me
            ' Pass 0 removes position 0 and later passes remove position 1: with A, B, C, pass 0
            ' leaves B, C and pass 1 removes C, leaving B; with A, B only pass 0 runs, again
            ' leaving B. With a single tab nothing is removed and that tab stays.
            For index As Integer = 0 To FrmObj.TC1.TabPages.Count - 2
                If index < 1 Then
                    FrmObj.TC1.TabPages.Remove(FrmObj.TC1.TabPages(0))

                ElseIf index >= 1 Then
                    FrmObj.TC1.TabPages.Remove(FrmObj.TC1.TabPages(1))

                End If
            Next
            If LANG = 0 Then
                FrmObj.Text = "تقرير بيانات العملاء "
            Else
                FrmObj.Text = "Customer data Report"
            End If
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CarDelegTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarDelegTSM.Click
        Try
            CarDelegation()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same fixed-title, Normal-state pattern as DefCars, opening Form20.
    ''' </summary>
    Public Sub CarDelegation()
        Try

            If SYS_ENTER_OK = 0 Then
                Exit Sub
            End If
            Dim FrmObj As New Form20
            FORMZ.Hide()
            FrmObj.MdiParent = Me
            FrmObj.WindowState = FormWindowState.Normal
            FrmObj.Text = "تفويض السيارة"
            FrmObj.Show()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
