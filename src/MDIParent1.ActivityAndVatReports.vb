' Menu-item handlers on the MDI parent window, each of which opens a report or maintenance form as
' a child window. Every Click handler hands off to a worker Sub of its own. Both layers wrap their
' work in Try/Catch and send failures to ERROR_CODE. Every worker returns without opening anything
' when SYS_ENTER_OK is 0. Otherwise it hides FORMZ, creates a fresh form, sets its parent, title
' and window state, toggles some controls and shows it. Some form types serve two menu items in
' different setups: Form80 for the two activity reports, Form81 for the movement and analysis
' reports, and Form83 for debt age and monthly balances.
Imports System.ComponentModel
Imports System.Resources
Imports System.Reflection


Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Errors raised inside CpmmActvRep are caught and logged by its own handler, so this outer Try
    ''' only reports what escapes that handler, such as a failure in the logging call itself. Every
    ''' Click handler below follows the same pattern.
    ''' </summary>
    Private Sub CommActivityTSM_Click(sender As System.Object, e As System.EventArgs) Handles CommActivityTSM.Click
        Try
            CpmmActvRep()
        Catch ex As Exception
            ' Passing True asks for file and line details, which appear in the trace text only
            ' when debugging symbols are available.
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form80 for commercial activity, hiding group GRB3 and the BtnPurExe button and leaving
    ''' the other controls as Form80 itself sets them. The title is looked up from the menu item's
    ''' name, so the window caption follows whatever GetDocTitleByMrnuName returns for
    ''' "CommActivityTSM".
    ''' </summary>
    Sub CpmmActvRep()
        Try


            ' The check comes before FORMZ.Hide, so when entry is not allowed FORMZ stays visible
            ' and no child form is created.
            If SYS_ENTER_OK = 0 Then Exit Sub
            ' A new instance is made on each click, so repeated clicks can leave several copies of
            ' the report open at once.
            Dim Frm80 As New Form80
            FORMZ.Hide()

            ' MdiParent is assigned before Show, so the form appears inside this parent window
            ' from its first display.
            Frm80.MdiParent = Me
            Frm80.Text = GetDocTitleByMrnuName("CommActivityTSM")
            Frm80.WindowState = FormWindowState.Normal
            Frm80.GRB3.Visible = False
            Frm80.BtnPurExe.Visible = False
            Frm80.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub PurActivityTSM_Click(sender As System.Object, e As System.EventArgs) Handles PurActivityTSM.Click
        Try
            PurActvRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Configures a fresh Form80 as the purchase counterpart of CpmmActvRep. It hides GRB2 and the
    ''' sale button, shows GRB3 and the purchase button, and places that button at a fixed spot.
    ''' </summary>
    Sub PurActvRep()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm80 As New Form80
            FORMZ.Hide()

            Frm80.MdiParent = Me
            Frm80.Text = GetDocTitleByMrnuName("PurActivityTSM")
            Frm80.WindowState = FormWindowState.Normal
            Frm80.GRB2.Visible = False
            Frm80.BtnSaleExe.Visible = False
            ' These controls are made visible explicitly rather than left to Form80's own setup,
            ' so this view stays correct whatever Form80's default visibility is.
            Frm80.GRB3.Visible = True

            Frm80.BtnPurExe.Visible = True
            ' The coordinates are in pixels relative to the button's container: Left 124 and Top
            ' 217.
            Frm80.BtnPurExe.Left = 124
            Frm80.BtnPurExe.Top = 217
            Frm80.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub


    Private Sub MovItmTSM_Click(sender As System.Object, e As System.EventArgs) Handles MovItmTSM.Click
        Try
            MovItmRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets Form81 up for item movement. BtnIARep is hidden, while B4, Label1, ChkSAll and GRB2 are
    ''' shown; ItmAnlsRep hides that same set for the other view.
    ''' </summary>
    Sub MovItmRep()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm81 As New Form81
            FORMZ.Hide()
            Frm81.BtnIARep.Visible = False
            Frm81.B4.Visible = True
            Frm81.Label1.Visible = True
            Frm81.ChkSAll.Visible = True
            Frm81.GRB2.Visible = True
            If LANG = 0 Then Frm81.Text = "تقرير حركة الاصناف" Else Frm81.Text = "Items Movement Report"
            Frm81.MdiParent = Me
            ' The caption shown is the one looked up for "MovItmTSM", because this assignment runs
            ' after the language-based one.
            Frm81.Text = GetDocTitleByMrnuName("MovItmTSM")
            Frm81.WindowState = FormWindowState.Normal
            Frm81.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub IARepTSM_Click(sender As System.Object, e As System.EventArgs) Handles IARepTSM.Click
        Try
            ItmAnlsRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets Form81 up for item analysis, the reverse of MovItmRep: the movement controls are hidden
    ''' and BtnIARep stays visible.
    ''' </summary>
    Sub ItmAnlsRep()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm81 As New Form81
            FORMZ.Hide()
            ' BtnIARep takes B4's horizontal position while its Top is left unchanged. Left can be
            ' read whether or not B4 is visible, so hiding B4 on the next line does not affect the
            ' value copied.
            Frm81.BtnIARep.Left = Frm81.B4.Left
            Frm81.B4.Visible = False
            Frm81.Label1.Visible = False
            Frm81.ChkSAll.Visible = False
            Frm81.GRB2.Visible = False
            Frm81.Text = GetDocTitleByMrnuName("IARepTSM")
            Frm81.MdiParent = Me
            Frm81.WindowState = FormWindowState.Normal
            Frm81.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub ComMovVarTSM_Click(sender As System.Object, e As System.EventArgs) Handles ComMovVarTSM.Click
        Try
            CommMovItmRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form82 without touching any of its controls, so the layout is entirely Form82's own.
    ''' Only the title, parent and window state are set here.
    ''' </summary>
    Sub CommMovItmRep()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm82 As New Form82
            FORMZ.Hide()
            Frm82.MdiParent = Me
            Frm82.Text = GetDocTitleByMrnuName("ComMovVarTSM")
            Frm82.WindowState = FormWindowState.Normal
            Frm82.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DebtReconstTSM_Click(sender As System.Object, e As System.EventArgs) Handles DebtReconstTSM.Click
        Try
            DebitReconstRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets Form83 up for the customer debt-age view by hiding GRB2 and showing GRB1. The title is
    ''' picked directly from LANG instead of the menu lookup; a LANG value other than 0 or 1 leaves
    ''' Form83's own caption.
    ''' </summary>
    Sub DebitReconstRep()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm83 As New Form83
            FORMZ.Hide()
            Frm83.MdiParent = Me
            ' The Arabic caption is used when LANG is 0, and the English one on the next line when
            ' LANG is 1.
            If LANG = 0 Then Frm83.Text = "تقرير اعمار الديون"
            If LANG = 1 Then Frm83.Text = "Customers Debit Age"
            Frm83.GRB2.Hide()
            Frm83.GRB1.Show()
            Frm83.WindowState = FormWindowState.Normal
            Frm83.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub


    Private Sub MonthCustBlncRepTSM_Click(sender As System.Object, e As System.EventArgs) Handles MonthCustBlncRepTSM.Click
        Try
            MonthCustBlncRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Uses Form83 again with the groups swapped: GRB1 hidden and GRB2 shown for monthly customer
    ''' balances. The title follows the same LANG rule as DebitReconstRep.
    ''' </summary>
    Sub MonthCustBlncRep()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm83 As New Form83
            FORMZ.Hide()
            Frm83.MdiParent = Me
            If LANG = 0 Then Frm83.Text = "تقرير الارصدة الشهرية للعملاء"
            If LANG = 1 Then Frm83.Text = "Monthly Cust. Balances Report"
            Frm83.WindowState = FormWindowState.Normal
            ' The groups are toggled after the window state is set but before Show, so the user
            ' never sees the other group on first display.
            Frm83.GRB1.Hide()
            Frm83.GRB2.Show()

            Frm83.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub


    Private Sub VatPrepTSM_Click(sender As System.Object, e As System.EventArgs) Handles VatPrepTSM.Click
        Try
            VatPrep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Opens Form84 without setting a title, so it keeps Form84's own caption.
    ''' </summary>
    Sub VatPrep()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm84 As New Form84
            FORMZ.Hide()
            Frm84.MdiParent = Me
            Frm84.WindowState = FormWindowState.Normal
            ' Form84Case is shared state outside the form instance. It is set to 0 before Show, so
            ' any code in Form84 that reads it while loading sees 0.
            Form84Case = 0
            Frm84.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub SalManTSM_Click(sender As System.Object, e As System.EventArgs) Handles SalManTSM.Click
        Try
            SalMan()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Opens the form86 type, written here in lower case, and titles it from the "SalManTSM" menu
    ''' entry.
    ''' </summary>
    Sub SalMan()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm86 As New form86
            FORMZ.Hide()
            Frm86.Text = GetDocTitleByMrnuName("SalManTSM")
            Frm86.MdiParent = Me
            Frm86.WindowState = FormWindowState.Normal
            Frm86.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub SManSalesTSM_Click(sender As System.Object, e As System.EventArgs) Handles SManSalesTSM.Click
        Try
            SaleManSales()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form87 with its title taken from the "SManSalesTSM" menu entry; none of its controls
    ''' are changed.
    ''' </summary>
    Sub SaleManSales()
        Try


            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm87 As New Form87
            FORMZ.Hide()
            Frm87.MdiParent = Me
            Frm87.Text = GetDocTitleByMrnuName("SManSalesTSM")
            Frm87.WindowState = FormWindowState.Normal
            Frm87.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DetailVatStatmentTSM_Click(sender As System.Object, e As System.EventArgs) Handles DetailVatStatmentTSM.Click
        Try
            DVStatment()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form88, titled from the "DetailVatStatmentTSM" menu entry, with its controls left as
    ''' Form88 sets them.
    ''' </summary>
    Sub DVStatment()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm88 As New Form88
            FORMZ.Hide()
            Frm88.MdiParent = Me
            Frm88.Text = GetDocTitleByMrnuName("DetailVatStatmentTSM")
            Frm88.WindowState = FormWindowState.Normal
            Frm88.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub MnuListsTSM_Click(sender As System.Object, e As System.EventArgs) Handles MnuListsTSM.Click
        Try
            TMenuLists()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Opens Form19 with no title assignment and no control changes, so Form19 alone decides its
    ''' caption and layout. It uses the same SYS_ENTER_OK guard and FORMZ hiding as the other
    ''' workers.
    ''' </summary>
    Sub TMenuLists()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm19 As New Form19
            FORMZ.Hide()
            Frm19.MdiParent = Me
            Frm19.WindowState = FormWindowState.Normal
            Frm19.Show()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
