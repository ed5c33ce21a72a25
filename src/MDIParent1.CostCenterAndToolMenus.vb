' Opens the windows behind the cost-center, SMS, document and tools menu items of the main MDI
' form. Most Click handlers pass straight to a public method, which checks the shared SYS_ENTER_OK
' flag, hides FORMZ, creates a new child form, sets its title with GetDocTitleByMrnuName or
' GetDocTitleByProcedure, makes this form its MDI parent and shows it. The complex document
' windows need the shared DocTypeNo to be set by their handler before the call and cleared after
' it. Errors go to ERROR_CODE along with the method name and the tail of the stack trace.
' DellTempFiles drops database tables whose names start with "Temp".
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.DataTableExtensions
Imports System.Reflection

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form23 only when no other window is open. Any open form other than this one, form30,
    ''' form33 or form34 stops it with an alert.
    ''' </summary>
    Sub ChngBrnchs()

        Dim I As Integer
        ' Names are lower-cased and trimmed before the compare, so "Form30" and "FORM30" are both
        ' let through. The first form that is not let through shows the message and exits, so the
        ' alert appears at most once.
        For I = 0 To My.Application.OpenForms.Count - 1
            If (Trim(My.Application.OpenForms(I).Name.ToLower) = "MDIParent1".ToLower) Or (Trim(My.Application.OpenForms(I).Name.ToLower) = "form30".ToLower) Or (Trim(My.Application.OpenForms(I).Name.ToLower) = "form33".ToLower) Or (Trim(My.Application.OpenForms(I).Name.ToLower) = "form34".ToLower) Then Continue For
            MsgBox("توجد نوافذ مازالت مفتوحة لابد من اغلاقها اولا" & vbCrLf & "There are windows still open that must be closed first.", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")

            Exit Sub
        Next


        ' The form check runs before the SYS_ENTER_OK gate. A blocked user with extra windows open
        ' still sees the alert.
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim F23W = New Form23
        FORMZ.Hide()
        F23W.MdiParent = Me



        F23W.WindowState = FormWindowState.Normal


        F23W.Show()


    End Sub

    Public Sub SendSmsMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendSmsMI.Click
        Try
            GSendSms()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Opens Form24 with ChkV already ticked. A missing network does not block it; it only asks
    ''' whether to go on.
    ''' </summary>
    Sub GSendSms()
        Try



            Dim Form24W As Form24

            If SYS_ENTER_OK = 0 Then Exit Sub

            If Not My.Computer.Network.IsAvailable Then
                ' vbYesNo returns 7 for No, so only a No answer stops here. Yes falls through and
                ' the form opens without a connection.
                Dim ans = MsgBox("لايمكن الاتصال بالانترنت ... هل تريد الاستمرار " & vbCrLf & "Can't connect to internet ... Do you want to continue?", vbYesNo, " رسالة تنبيه .. ALert Message ")
                If (ans = 7) Then Exit Sub
            End If

            Form24W = New Form24

            FORMZ.Hide()
            Form24W.Text = GetDocTitleByMrnuName("SendSmsMI")

            Form24W.MdiParent = Me



            Form24W.WindowState = FormWindowState.Normal
            ' ChkV is ticked before Show, so the box is already checked when the form's load code
            ' runs.
            Form24W.ChkV.Checked = True
            Form24W.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub MITCostCentertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MITCostCentertTSM.Click
        Try
            CostCenterTree()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Unlike most windows here, Form26 follows the WindoSizeAtOpen setting. A value of 1 opens it
    ''' maximized, and any other value opens it at normal size.
    ''' </summary>
    Public Sub CostCenterTree()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim FORM26W As New Form26
            FORMZ.Hide()

            FORM26W.Text = GetDocTitleByMrnuName("MITCostCentertTSM")

            FORM26W.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FORM26W.WindowState = FormWindowState.Maximized
            Else
                FORM26W.WindowState = FormWindowState.Normal
            End If

            FORM26W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    Private Sub MainCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainCost.Click
        MainCostCenterRep()
    End Sub
    ''' <summary>
    ''' Does not create an MDI child. It works through the Form8 default instance and has no Try
    ''' block, so its errors go up to whoever called it. The title is set first, then MainCostRpt(1)
    ''' runs, and only afterwards are REPORT_NO and the level box set. MainCostRpt therefore still
    ''' sees their old values.
    ''' </summary>
    Public Sub MainCostCenterRep()
        If SYS_ENTER_OK = 0 Then Exit Sub
        FORMZ.Hide()

        Form8.Text = GetDocTitleByMrnuName("MainCost")

        MainCostRpt(1)
        REPORT_NO = 10 '" main cost center rept"
        Form8.TXTCURRLEVEL.Text = 1
    End Sub
    Private Sub CostStatmentTSI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostStatmentTSI.Click
        Try
            CostStatRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Opens a new Form32 titled from the CostStatmentTSI menu entry, always at normal size.
    ''' </summary>
    Public Sub CostStatRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Form32W As New Form32


            FORMZ.Hide()
            Form32W.MdiParent = Me
            Form32W.Text = GetDocTitleByMrnuName("CostStatmentTSI")


            Form32W.WindowState = FormWindowState.Normal
            Form32W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other windows, Form97 gets no title here, so it keeps whatever Text it was
    ''' designed with.
    ''' </summary>
    Private Sub CostCenterTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostCenterTestToolStripMenuItem.Click
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Form97W As Form97

            FORMZ.Hide()
            Form97W = New Form97
            Form97W.MdiParent = Me


            Form97W.WindowState = FormWindowState.Normal
            Form97W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub ExcFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcFix.Click
        Try
            ExcludingAssets()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Opens Form36 titled from the ExcFix menu entry, always at normal size.
    ''' </summary>
    Public Sub ExcludingAssets()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Form36W As Form36

            FORMZ.Hide()
            Form36W = New Form36

            Form36W.Text = GetDocTitleByMrnuName("ExcFix")


            Form36W.MdiParent = Me


            Form36W.WindowState = FormWindowState.Normal
            Form36W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Shows AboutBox1 as an MDI child instead of a modal dialog, titled from the AboutMenu entry.
    ''' </summary>
    Public Sub AboutProg()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim AboutBox1W As AboutBox1

            FORMZ.Hide()
            AboutBox1W = New AboutBox1

            AboutBox1W.Text = GetDocTitleByMrnuName("AboutMenu")


            AboutBox1W.MdiParent = Me


            AboutBox1W.WindowState = FormWindowState.Normal
            AboutBox1W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    Private Sub AboutMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        Try
            AboutProg()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub AccNoChangeMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccNoChangeMenu.Click
        Try
            AccExchange()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Opens Form37 titled from the AccNoChangeMenu entry.
    ''' </summary>
    Public Sub AccExchange()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Form37W As Form37

            FORMZ.Hide()
            Form37W = New Form37

            Form37W.Text = GetDocTitleByMrnuName("AccNoChangeMenu")


            Form37W.MdiParent = Me


            Form37W.WindowState = FormWindowState.Normal
            Form37W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub CmplxRecMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmplxRecMenu.Click
        Try
            ' DocTypeNo is shared state that CmplxRecWind reads. It has to be set before the call.
            DocTypeNo = "056" 'زمم دائنة-معقدة شاشةخاصة"
            CmplxRecWind()
            ' CmplxRecWind catches its own errors, so this reset runs even when opening the window
            ' fails. The global never keeps "056" for a later caller.
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Works only when the caller has set DocTypeNo first. Called with it empty, it shows the
    ''' unknown-type message and opens nothing. Any button on that message just closes it.
    ''' </summary>
    Public Sub CmplxRecWind()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", vbOKCancel, "رسالة تنبيه .. Alert Message ")
                Exit Sub
            End If

            Dim Form38W As New Form38
            FORMZ.Hide()

            ' The document type and the new form are both passed in, so the title comes from the
            ' type and not from a menu name.
            Form38W.Text = GetDocTitleByProcedure(DocTypeNo, Form38W)
            ' The trimmed type is copied into Tag because the handler clears DocTypeNo as soon as
            ' this method returns. From then on, the form can only read its type from Tag.
            Form38W.Tag = Trim(DocTypeNo)

            Form38W.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                Form38W.WindowState = FormWindowState.Maximized
            Else
                Form38W.WindowState = FormWindowState.Normal
            End If
            Form38W.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as CmplxRecMenu_Click, with type "067" and Form39. The global is set before the
    ''' call and cleared after it.
    ''' </summary>
    Private Sub CmplxPeMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmplxPeMenu.Click
        Try
            DocTypeNo = "067" ' انذان دائنة-معقدة شاشةخاصة"
            CmplxPeWind()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors CmplxRecWind for Form39, including the empty-type guard, the type kept in Tag, and
    ''' the WindoSizeAtOpen choice.
    ''' </summary>
    Public Sub CmplxPeWind()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", vbOKCancel, "رسالة تنبيه .. Alert Message ")
                Exit Sub
            End If

            Dim Form39W As New Form39
            FORMZ.Hide()

            Form39W.Text = GetDocTitleByProcedure(DocTypeNo, Form39W)
            Form39W.Tag = Trim(DocTypeNo)

            Form39W.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                Form39W.WindowState = FormWindowState.Maximized
            Else
                Form39W.WindowState = FormWindowState.Normal
            End If
            Form39W.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Catches failures from starting the browser in GotoWbSte, which has no Try of its own.
    ''' </summary>
    Private Sub WebSiteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebSiteMenu.Click
        Try
            GotoWbSte()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Drops every table whose trimmed name starts with "Temp", after listing them all in one
    ''' message box. The StartsWith test is case-sensitive, so "temp1" is kept and "Temp1" is
    ''' dropped. With no matches, the box is empty and nothing is dropped. There is no Try block, so
    ''' a failing lookup or drop goes up to the caller.
    ''' </summary>
    Public Sub DellTempFiles()

        Dim txtx = ""
        Dim AllTemptables As New List(Of String)
        Dim AllTempTblsAT As New List(Of String)

        ' The server, database, user and password are trimmed before use, so stray spaces in the
        ' stored settings do not reach the lookup.
        AllTemptables = GetAllTablesInSqlDB(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(SqlUserName), Trim(SqlPwd))
        For i As Integer = 0 To AllTemptables.Count - 1

            If (Trim((AllTemptables(i))) <> "") And (Trim((AllTemptables(i))).StartsWith("Temp")) Then
                AllTempTblsAT.Add(Trim((AllTemptables(i))))
                ' Each name goes on its own line, which gives the message box a one-per-line list
                ' of the tables about to be dropped.
                txtx = txtx & vbCrLf & Trim((AllTemptables(i)))
            End If
        Next
        ' This message box blocks. The drops start only after the user closes it, and closing it
        ' cannot cancel them.
        MsgBox(txtx)

        For i As Integer = 0 To AllTempTblsAT.Count - 1

            If (Trim((AllTempTblsAT(i))) <> "") And (Trim((AllTempTblsAT(i))).StartsWith("Temp")) Then
                ' The name is wrapped in brackets and any "]" in it is doubled. A table named
                ' "Temp]x" becomes "[Temp]]x]", so the bracket inside the name cannot end the
                ' identifier early.
                GeneralOleDbCommand01("Drop Table [" & Trim((AllTempTblsAT(i))).Trim.Replace("]", "]]") & "]", "")
            End If
        Next
    End Sub
    ''' <summary>
    ''' Hands the site address to Process.Start, which opens it in the system's default handler for
    ''' the address.
    ''' </summary>
    Public Sub GotoWbSte()

        Dim ProgramWebSite As New Process
        Dim iWebSite As String
        iWebSite = "http://www.vendor-site.example"
        Process.Start(iWebSite)

    End Sub
    Private Sub ImportInvoicesTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportInvoicesTSM.Click
        Try
            ImpRmdInv()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form42 at normal size with no title set and no Try block. Its errors are caught by
    ''' ImportInvoicesTSM_Click.
    ''' </summary>
    Public Sub ImpRmdInv()

        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim Form42W As New Form42

        FORMZ.Hide()

        Form42W.MdiParent = Me

        Form42W.WindowState = FormWindowState.Normal
        Form42W.Show()
    End Sub

End Class
