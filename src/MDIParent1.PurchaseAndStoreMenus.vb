' Opens document-entry child windows inside this MDI parent from the sales, purchase and warehouse
' menu items. Each document menu handler writes a fixed type code into the shared DocTypeNo field,
' calls the matching opener, and then clears the field, so the openers read the code from that
' field and not from a parameter. Every opener exits quietly when SYS_ENTER_OK is 0, hides FORMZ,
' makes the new form an MDI child of this window and shows it. The warehouse list and OpenDsnForm
' take nothing from DocTypeNo. Failures are caught in each method and passed to ERROR_CODE.
Imports System.Drawing.Printing

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form67 for the type code and case text given as arguments, so unlike the menu openers
    ''' it does not depend on DocTypeNo being set beforehand.
    ''' </summary>
    Private Sub OpenDsnForm(ByVal DocTypeNo As String, ByVal TDesCase As String)
        Try
            ' SYS_ENTER_OK acts as a gate for every opener here: at 0 nothing is created, FORMZ
            ' stays visible and no message is shown.
            If SYS_ENTER_OK = 0 Then Exit Sub

            Dim FRM As New Form67
            ' FORMZ is hidden before the child is shown, so it is hidden even if a later step
            ' throws and the child never appears.
            FORMZ.Hide()

            FRM.MdiParent = Me
            ' Fills CmbDsnLst with DesName values from DsnLst rows whose DesType equals the code,
            ' ordered by DesNum. Single quotes are doubled so that an apostrophe in the code stays
            ' inside the SQL string literal; for example a'b becomes 'a''b'.
            Call GFILL_cmbbox("", "Select * from DsnLst Where DesType = '" & Replace(DocTypeNo, "'", "''") & "' order by DesNum Asc", "DesName", FRM.CmbDsnLst)
            FRM.Panel1.Visible = False
            ' The type code and case text are copied into the form's text boxes rather than Tag,
            ' so Form67 reads them from its controls.
            FRM.TxtDocType.Text = DocTypeNo
            FRM.TxtDesCase.Text = TDesCase
            ' This form always opens maximized; it ignores the WindoSizeAtOpen setting that the
            ' document openers use.
            FRM.WindowState = FormWindowState.Maximized
            FRM.Show()
        Catch ex As Exception
            ' Built with file information so the trace text can carry a line number for the report
            ' below.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the document menus, this handler sets no DocTypeNo; it only forwards to WhareHouses.
    ''' </summary>
    Private Sub WhsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhsMenu.Click
        Try
            WhareHouses()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Public, so it can be opened from outside this class as well as from the menu; it checks only
    ''' SYS_ENTER_OK and has no type-code guard.
    ''' </summary>
    Public Sub WhareHouses()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            Dim FRM As New form68
            FORMZ.Hide()
            ' The title is looked up by the menu item name "WhsMenu" and not by a type code, so
            ' renaming that menu item in the designer changes the lookup key.
            FRM.Text = GetDocTitleByMrnuName("WhsMenu")
            FRM.MdiParent = Me

            ' Always opens in the normal state without Dock, so the warehouse window keeps its own
            ' size regardless of WindoSizeAtOpen.
            FRM.WindowState = FormWindowState.Normal
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#Region "Sales"

#Region "Qutation"

    ''' <summary>
    ''' Sets code 051, opens Form72 through Qutation, then clears the code. Qutation catches its own
    ''' exceptions, so the reset below still runs when opening fails.
    ''' </summary>
    Private Sub QutationTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QutationTSM.Click
        Try
            DocTypeNo = "051"
            Qutation()
            ' Clearing the code means a later direct call to an opener, without a handler setting
            ' DocTypeNo first, takes the unknown-type branch instead of reusing the previous code.
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form72 for the code held in DocTypeNo; callers must set that field first.
    ''' </summary>
    Sub Qutation()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            ' An empty code stops the open with a bilingual warning. The box offers OK and Cancel,
            ' but the answer is not read, so both buttons end the same way.
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form72
            FORMZ.Hide()
            ' The title comes from GetDocTitleByProcedure, which receives both the code and the
            ' new form instance.
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            ' Tag carries the trimmed code on the child form, so the form keeps its type after
            ' DocTypeNo is cleared by the handler.
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            ' WindoSizeAtOpen = 1 opens maximized; any other value, including 0, gives the normal
            ' state.
            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            ' Dock Fill is set after WindowState, so in the normal state the child still fills the
            ' parent's client area.
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region

#Region "DeliveryVou"

    ''' <summary>
    ''' Same pattern as the quotation menu, with code 032 and Form73.
    ''' </summary>
    Private Sub DeliveryVouTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryVouTSM.Click
        Try
            DocTypeNo = "032"
            DeliveryVou()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form73 using the code in DocTypeNo, with the same gate, empty-code warning, title, Tag
    ''' and sizing steps as Qutation.
    ''' </summary>
    Sub DeliveryVou()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form73
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region
#End Region

#Region "Purchases"
#Region "PurCash"
    ''' <summary>
    ''' Sets code 011 for PurCash, then clears it after the form opens or fails.
    ''' </summary>
    Private Sub PurCashTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurCashTSM.Click
        Try
            DocTypeNo = "011"
            PurCash()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form74 for DocTypeNo; an empty code shows the unknown-type warning and opens nothing.
    ''' </summary>
    Sub PurCash()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form74
            FORMZ.Hide()
            ' GetDocTitleByProcedure is given the form before it is shown, so any changes it makes
            ' to that form apply before display.
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "PurCredit"
    ''' <summary>
    ''' Sets code 012 for PurCredit, then clears it.
    ''' </summary>
    Private Sub PurCreditTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurCreditTSM.Click
        Try
            DocTypeNo = "012"
            PurCredit()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form75 for DocTypeNo, with the same gate and sizing rules as the other document
    ''' openers.
    ''' </summary>
    Sub PurCredit()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form75
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "PurReCash"
    ''' <summary>
    ''' Sets code 013 for PurReCash, then clears it.
    ''' </summary>
    Private Sub PurReCashTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurReCashTSM.Click
        Try
            DocTypeNo = "013"
            PurReCash()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form76 for DocTypeNo; the code is trimmed only when it is copied to Tag, so the empty
    ''' check and the title lookup see it untrimmed.
    ''' </summary>
    Sub PurReCash()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form76
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "PurReCredit"
    ''' <summary>
    ''' Sets code 014 for PurReCredit, then clears it.
    ''' </summary>
    Private Sub PurReCreditTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurReCreditTSM.Click
        Try
            DocTypeNo = "014"
            PurReCredit()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form77 for DocTypeNo with the same steps as the other purchase openers.
    ''' </summary>
    Sub PurReCredit()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If

            Dim FRM As New Form77
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "PurOrder"
    ''' <summary>
    ''' Sets code 052 for PurOrder, then clears it.
    ''' </summary>
    Private Sub PurOrderTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurOrderTSM.Click
        Try
            DocTypeNo = "052"
            PurOrder()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form78 for DocTypeNo; the form class, not the code, decides which screen appears, so
    ''' the handler must pair the code with the matching opener.
    ''' </summary>
    Sub PurOrder()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim FRM As New Form78
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region
#End Region

#Region "Warehouse"

#Region "ReceiveVou"
    ''' <summary>
    ''' Sets code 031 for ReceiveVou, then clears it.
    ''' </summary>
    Private Sub ReceiveVouTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveVouTSM.Click
        Try
            DocTypeNo = "031"
            ReceiveVou()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form79 for DocTypeNo, following the same gate, empty-code warning, title, Tag,
    ''' window-state and dock steps as the other openers.
    ''' </summary>
    Sub ReceiveVou()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub

            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & _
                        "Unknown bond type - contact system vendor", _
                       MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim FRM As New Form79
            FORMZ.Hide()
            FRM.Text = GetDocTitleByProcedure(DocTypeNo, FRM)
            FRM.Tag = Trim(DocTypeNo)
            FRM.MdiParent = Me

            If WindoSizeAtOpen = 1 Then
                FRM.WindowState = FormWindowState.Maximized
            Else
                FRM.WindowState = FormWindowState.Normal
            End If
            FRM.Dock = DockStyle.Fill
            ' Shown without a modal call, so ReceiveVou returns right away and the handler clears
            ' DocTypeNo while the form stays open.
            FRM.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region
#End Region

End Class
