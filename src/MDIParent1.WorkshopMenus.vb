' Workshop and maintenance menu items of the MDI parent open their child windows through one
' pattern. Each Click handler calls a public opener, and each opener returns at once when
' SYS_ENTER_OK is 0. Otherwise the opener creates a new form, hides FORMZ, attaches the form to
' this parent, sets its title and window state, and shows it. Shared state carries choices into
' the forms: DocTypeNo must be set before LocalTrabs runs, and MaintRepcase is set to 0 or 55 so
' Form49 opens under two titles. Every failure is caught and passed to ERROR_CODE with the form
' text, the method name and a location taken from the stack trace.
Imports ClsMaint.SysCodes
Imports ClsMaint.NWDates
Imports ClsMaint.SysNetAdmin
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Reflection

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub LTPTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTPTSM.Click
        Try
            ' The shared document type is set only for the duration of the call, so LocalTrabs
            ' sees 029 and later callers that do not set it get the unknown-type message.
            DocTypeNo = "029"
            LocalTrabs()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form29 for the document type held in DocTypeNo. The method is public, but any caller
    ''' must set DocTypeNo first.
    ''' </summary>
    Public Sub LocalTrabs()
        Try
            ' A zero SYS_ENTER_OK stops every opener in this class without showing any message.
            If SYS_ENTER_OK = 0 Then Exit Sub
            ' With no document type the user is warned in Arabic and English and nothing opens.
            ' The OK/Cancel answer is not read.
            If DocTypeNo = "" Then MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message") : Exit Sub
            Dim ObjFrm As New Form29
            FORMZ.Hide()
            ' The title is looked up from the document type, with the new form passed along. The
            ' trimmed type is also kept in Tag, so the form still carries its type after the click
            ' handler clears DocTypeNo.
            ObjFrm.Text = GetDocTitleByProcedure(DocTypeNo, ObjFrm)
            ObjFrm.Tag = Trim(DocTypeNo)
            ObjFrm.MdiParent = Me
            ' A WindoSizeAtOpen of 1 opens the window maximized; any other value opens it normal.
            If WindoSizeAtOpen = 1 Then
                ObjFrm.WindowState = FormWindowState.Maximized
            Else
                ObjFrm.WindowState = FormWindowState.Normal
            End If
            ObjFrm.Dock = DockStyle.Fill
            ObjFrm.Show()

        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
 
    ''' <summary>
    ''' The opener catches its own errors, so this outer handler only reports exceptions raised
    ''' outside it.
    ''' </summary>
    Private Sub PerListMainTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerListMainTSM.Click
        Try
            PerLstMain()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form48 with a fixed Arabic title and normal window state, with no LANG check.
    ''' </summary>
    Public Sub PerLstMain()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form48
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = "الصيانةالدورية"
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub MainRepTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainRepTSM.Click
        Try
            MainRep()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form49 under the first report title. MaintRepcase 0 is what separates this path from
    ''' NorMainRep, which opens the same form with 55.
    ''' </summary>
    Public Sub MainRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form49
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = " تقرير الصيانةالدورية"
            ' Set before Show, so the value is already in place when the form is displayed.
            MaintRepcase = 0
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CarReceptTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarReceptTSM.Click
        Try
            CarRec()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form52 with a fixed Arabic title and normal window state.
    ''' </summary>
    Public Sub CarRec()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form52
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = "استقبال السيارة"
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub MaintOrderTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintOrderTSM.Click
        Try
            MaintOrder()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form54 the same way, also with a fixed Arabic title.
    ''' </summary>
    Public Sub MaintOrder()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form54
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = "طلب صيانة مركبة"
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other handlers this one has no Try block; MangWindow reports its own errors.
    ''' </summary>
    Private Sub MangWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MangWindowTSM.Click
        MangWindow()
    End Sub
    Public Sub MangWindow()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form55
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = "نافذة ادارة الورشة"
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub NorMainRepTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorMainRepTSM.Click
        Try
            NorMainRep()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same as MainRep except for the title and MaintRepcase 55, so any change to how Form49 is
    ''' opened must be made in both.
    ''' </summary>
    Public Sub NorMainRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form49
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ObjFrm.WindowState = FormWindowState.Normal
            ObjFrm.Text = " تقرير الصيانةالعاديه"
            MaintRepcase = 55
            ObjFrm.Show()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub EvtRepTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvtRepTSM.Click
        Try
            EvtRep()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form92 showing just one of its tabs, with an Arabic or English title chosen by LANG.
    ''' </summary>
    Public Sub EvtRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ObjFrm As New Form92
            FORMZ.Hide()

            ObjFrm.MdiParent = Me
            ' The upper bound is taken once from the starting count N, so the loop makes N-1
            ' removals and leaves one tab. The first five passes remove whatever sits at index 0,
            ' which shifts the original sixth tab to the front; later passes remove index 1, the
            ' tab after it. With 8 tabs, five removals leave originals 5, 6 and 7, then two
            ' removals at index 1 leave only original 5. With 2 to 5 tabs the last original
            ' remains; with 0 or 1 the loop does not run.
            For x As Integer = 0 To ObjFrm.TC1.TabPages.Count - 2
                If x < 5 Then
                    ObjFrm.TC1.TabPages.Remove(ObjFrm.TC1.TabPages(0))
                ElseIf x >= 5 Then
                    ObjFrm.TC1.TabPages.Remove(ObjFrm.TC1.TabPages(1))
                End If
            Next

            ' LANG 0 selects the Arabic title; any other value gives the English one.
            If LANG = 0 Then
                ObjFrm.Text = "تقرير بيانات الاجراءات "
            Else
                ObjFrm.Text = "Maintenance Order Report"
            End If
            ObjFrm.Show()

        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
   
   
End Class
