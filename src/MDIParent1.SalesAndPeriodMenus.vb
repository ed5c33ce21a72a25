' Menu handlers of the main MDI window, each of which opens one child form inside it. Every click
' handler calls a worker Sub inside its own Try block. Apart from SalCashPrnt, each worker returns
' at once when the global SYS_ENTER_OK is 0. Otherwise it creates a new form instance, hides the
' shared FORMZ window, sets the caption from a menu-name or document-type lookup, makes Me the MDI
' parent and shows the form. The four sales handlers pass their document type through the shared
' DocTypeNo: they set it before calling the worker and clear it afterwards, so the worker must run
' between those two steps. Failures are reported through ERROR_CODE with the message, the form and
' method names, the error number and a tail of the stack trace.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a new Form56 on every call, so repeated clicks give separate windows; the caption
    ''' comes from the menu entry Tarseed01TSM.
    ''' </summary>
    Sub Tarseed()
        Try
            ' A zero SYS_ENTER_OK stops here, before any form is built or FORMZ is hidden, so
            ' nothing changes on screen.
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form56
            ' FORMZ is hidden before the child is shown; if a later step throws, the Catch only
            ' logs, so FORMZ stays hidden and no child appears.
            FORMZ.Hide()
            '-------------------
            frmx.Text = GetDocTitleByMrnuName("Tarseed01TSM")

            ' MdiParent is set before Show so the form opens inside this window rather than as a
            ' separate top-level window.
            frmx.MdiParent = Me
            frmx.WindowState = FormWindowState.Normal

            frmx.Show()
        Catch ex As Exception
            ' Passing True asks for file and line information, so the trace text carries line
            ' numbers when debug symbols are present.
            Dim st As New StackTrace(ex, True)
            ' Right keeps the characters after the last letter e in the trace text. With line
            ' information that is the e of the final frame's "line N" marker, so the slice holds
            ' that number and anything after it. If the text has no e, LastIndexOf gives -1 and
            ' Len - (-1) - 1 keeps the whole trace.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub


    Private Sub Tarseed01TSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tarseed01TSM.Click
        Try
            Tarseed()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub

    End Sub

    Private Sub SepPerTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SepPerTSM.Click
        Try
            ' SepPeriosTree has no Try of its own, so this Catch logs its failures, and the method
            ' name recorded is SepPerTSM_Click rather than SepPeriosTree.
            SepPeriosTree()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub


    ''' <summary>
    ''' Opens Form57 without a caption lookup, leaving the title to Form57 itself; the guard is the
    ''' same as in the other workers.
    ''' </summary>
    Sub SepPeriosTree()
        If SYS_ENTER_OK = 0 Then : Exit Sub : End If
        Dim FRMY As New Form57
        FORMZ.Hide()
        FRMY.MdiParent = Me
        FRMY.WindowState = FormWindowState.Normal
        FRMY.Show()
    End Sub

    Sub FinSettingTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinSettingTSM.Click
        Try
            ' LstPrepare catches its own errors, so this Catch sees only what escapes it.
            LstPrepare()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub

    End Sub


    ''' <summary>
    ''' Opens Form84 on a chosen tab and records the shared Form84Case value before showing it.
    ''' </summary>
    Sub LstPrepare()
        Try

            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form84
            FORMZ.Hide()
            frmx.MdiParent = Me
            ' The caption is read straight from DesDeskTop.MDB under DATA_PATH rather than through
            ' GetDocTitleByMrnuName. The query selects the DesDeskTop row whose MnuName is
            ' FinSettingTSM, and its TIconTitle column becomes the title.
            frmx.Text = GetGeneralString(DATA_PATH & "\DesDeskTop.MDB", " DesDeskTop ", "SELECT TIconTitle , TOpenForm , DocType  FROM DesDeskTop where MnuName = 'FinSettingTSM' ", "TIconTitle")
            frmx.WindowState = FormWindowState.Normal
            ' Index 5 is the sixth tab. If TabControl01 has fewer than six pages this throws, the
            ' Catch logs it, Form84 is never shown and FORMZ stays hidden.
            frmx.TabControl01.TabPages(5).Select()
            ' The shared Form84Case is set to 6, matching the sixth tab selected above, before
            ' Show is called.
            Form84Case = 6
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same Form56 class as Tarseed; only the caption, looked up for MovedataTSM, differs
    ''' between the two.
    ''' </summary>
    Sub PersMovData()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form56
            FORMZ.Hide()
            '-------------------MovedataTSM
            frmx.Text = GetDocTitleByMrnuName("MovedataTSM")

            frmx.MdiParent = Me
            frmx.WindowState = FormWindowState.Normal

            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub


    Private Sub MovedataTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovedataTSM.Click
        Try
            PersMovData()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub
    '----------------------------الحسابات---------------------------------------------
    Private Sub SalesCashTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesCashTSM.Click
        Try
            ' DocTypeNo carries the document type into SalesCash and is cleared straight after, so
            ' the value lives only for that call. SalesCash catches its own errors and uses Exit
            ' Sub for early leaves, so the reset still runs when it fails or stops early.
            DocTypeNo = "003"
            SalesCash()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens Form60 for the type held in DocTypeNo, which the caller must set; SalesCashTSM_Click
    ''' supplies 003.
    ''' </summary>
    Sub SalesCash()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            ' An empty DocTypeNo means no caller set a type, so the user gets an Arabic and
            ' English notice and no form opens. The OkCancel answer is not read, so either button
            ' just closes the box.
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim frmx As New Form60
            FORMZ.Hide()
            '-------------
            frmx.Text = GetDocTitleByProcedure(DocTypeNo, frmx)
            ' Tag keeps a trimmed copy of the type on the form itself, because the shared
            ' DocTypeNo is cleared as soon as this Sub returns to its click handler.
            frmx.Tag = Trim(DocTypeNo)
            frmx.MdiParent = Me
            ' Only a WindoSizeAtOpen of exactly 1 opens the form maximized; any other value,
            ' including 0, gives the normal state.
            If WindoSizeAtOpen = 1 Then
                frmx.WindowState = FormWindowState.Maximized
            Else
                frmx.WindowState = FormWindowState.Normal
            End If
            frmx.Dock = DockStyle.Fill
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    Private Sub SalesReCashTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReCashTSM.Click
        Try
            ' 005 is the type passed to SalesReCash, with the same set, call and clear sequence as
            ' the cash sale.
            DocTypeNo = "005"
            SalesReCash()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as SalesCash, including the empty-type notice and the Tag copy, but with Form70.
    ''' </summary>
    Sub SalesReCash()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim FRMX As New Form70
            FORMZ.Hide()
            '-------------
            FRMX.Text = GetDocTitleByProcedure(DocTypeNo, FRMX)
            FRMX.Tag = Trim(DocTypeNo)
            FRMX.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                FRMX.WindowState = FormWindowState.Maximized
            Else
                FRMX.WindowState = FormWindowState.Normal
            End If
            FRMX.Dock = DockStyle.Fill
            FRMX.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    Private Sub SalesReCreditTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReCreditTSM.Click
        Try
            ' 006 is the type passed to SalesReCredit, cleared again once the call returns.
            DocTypeNo = "006"
            SalesReCredit()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as SalesCash, but the window is a Form71.
    ''' </summary>
    Sub SalesReCredit()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim frmx As New Form71
            FORMZ.Hide()
            '-------------
            frmx.Text = GetDocTitleByProcedure(DocTypeNo, frmx)
            frmx.Tag = Trim(DocTypeNo)
            frmx.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                frmx.WindowState = FormWindowState.Maximized
            Else
                frmx.WindowState = FormWindowState.Normal
            End If
            frmx.Dock = DockStyle.Fill
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' The Sub name differs from its menu item, but the Handles clause binds it to SalesCreditTSM;
    ''' it passes 004 to SalesCredit.
    ''' </summary>
    Private Sub SalesreditTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesCreditTSM.Click
        Try
            DocTypeNo = "004"
            SalesCredit()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as SalesCash, but the window is a Form69.
    ''' </summary>
    Sub SalesCredit()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim frmx As New Form69
            FORMZ.Hide()
            '------------------------
            frmx.Text = GetDocTitleByProcedure(DocTypeNo, frmx)
            frmx.Tag = Trim(DocTypeNo)
            frmx.MdiParent = Me
            If WindoSizeAtOpen = 1 Then
                frmx.WindowState = FormWindowState.Maximized
            Else
                frmx.WindowState = FormWindowState.Normal
            End If
            frmx.Dock = DockStyle.Fill
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub
    '------------------------------------------------
    Private Sub RegUsersTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegUsersTSM.Click
        Try
            RegUsers()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens Form61 with the caption stored for RegUsersTSM; there is no document type, so none of
    ''' the DocTypeNo handling applies.
    ''' </summary>
    Sub RegUsers()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form61
            FORMZ.Hide()

            frmx.Text = GetDocTitleByMrnuName("RegUsersTSM")
            frmx.MdiParent = Me
            frmx.WindowState = FormWindowState.Normal
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub



    ''' <summary>
    ''' Bound to InvRepTSM through Handles despite the different Sub name; InvRep handles its own
    ''' errors.
    ''' </summary>
    Private Sub InvRepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvRepTSM.Click
        Try
            InvRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form63 with the caption for InvRepTSM. Here MdiParent is set before the caption, and
    ''' the order of these two steps has no effect on the result.
    ''' </summary>
    Sub InvRep()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form63
            FORMZ.Hide()
            frmx.MdiParent = Me

            frmx.Text = GetDocTitleByMrnuName("InvRepTSM")
            frmx.WindowState = FormWindowState.Normal
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    Private Sub ItmMovTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmMovTSM.Click
        Try
            ItmMovRep()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form65 with the caption for ItmMovTSM, following the same guard, hide, parent and show
    ''' order as InvRep.
    ''' </summary>
    Sub ItmMovRep()
        Try
            If SYS_ENTER_OK = 0 Then : Exit Sub : End If
            Dim frmx As New Form65
            FORMZ.Hide()
            frmx.MdiParent = Me

            frmx.Text = GetDocTitleByMrnuName("ItmMovTSM")
            frmx.WindowState = FormWindowState.Normal
            frmx.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' SalCashPrnt has no Try, so this Catch is the one that logs anything thrown inside
    ''' OpenDsnForm.
    ''' </summary>
    Private Sub SalesCashPrntDTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesCashPrntDTSM.Click

        Try
            SalCashPrnt()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds no form here; it passes OpenDsnForm the cash-sale type 003, the same code
    ''' SalesCashTSM_Click uses, together with "1". Unlike the other workers in this class, it makes
    ''' no SYS_ENTER_OK check and does not hide FORMZ.
    ''' </summary>
    Sub SalCashPrnt()
        '---------------------
        OpenDsnForm("003", "1")

        '----------------------
    End Sub
End Class
