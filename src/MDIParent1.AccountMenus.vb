Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ' Menu commands that open their screens, in the pattern of the other menu handlers: the click
    ' handler logs errors, the public routine (also reached from the desktop icons of Form30)
    ' hides the desktop and shows the screen as a child of this window.

    Private Sub AccQueryTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccQueryTSM.Click, DgvAccSrearchToolStripMenuItem.Click
        ' Both menu items lead to the same query.
        Try
            AccQuery()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The accounts search window (Form45) as a plain query: case 999 returns the pick to no
    ''' screen.
    ''' </summary>
    Public Sub AccQuery()
        ' A zero SYS_ENTER_OK returns with no message and opens nothing; every public routine
        ' below starts with the same check.
        If SYS_ENTER_OK = 0 Then Exit Sub
        form6list = 999
        ' Form45 is used through its default instance, so the search text left from an earlier
        ' opening is cleared here.
        Form45.searchTxt.Text = ""
        ' This window stays disabled while Form45 is open; AccQuery itself does not enable it
        ' again.
        Me.Enabled = False
        ' Unlike the routines below, no new instance is made and FORMZ is not hidden.
        Form45.Show()
    End Sub

    Private Sub AccountsTreeMnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsTreeMnu.Click
        Try
            AccountsTree()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub AccountsTree()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' A new Form3 is made on each call, so several account trees can be open side by side.
        Dim Form3W As New Form3
        FORMZ.Hide()
        ' The title comes from the lookup under the menu item's name, not from the form's designer
        ' text.
        Form3W.Text = GetDocTitleByMrnuName("AccountsTreeMnu")
        Form3W.MdiParent = Me
        ' WindoSizeAtOpen 1 opens it maximized; any other value opens it at normal size.
        If WindoSizeAtOpen = 1 Then
            Form3W.WindowState = FormWindowState.Maximized
        Else
            Form3W.WindowState = FormWindowState.Normal
        End If
        Form3W.Show()
    End Sub

    Private Sub BakupTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BakupTSM.Click
        Try
            BakUp()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub BakUp()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' Form96 always opens at normal size and keeps its own captions, since no title lookup is
        ' made.
        Dim Form96W As New Form96
        FORMZ.Hide()
        Form96W.MdiParent = Me
        Form96W.WindowState = FormWindowState.Normal
        Form96W.Show()
    End Sub

    Private Sub ChangeBranchTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeBranchTSM.Click
        Try
            ' ChngBrnchs runs inside this handler's error trap, so a failure there is logged
            ' rather than raised to the menu.
            ChngBrnchs()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DelTempFilesTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelTempFilesTSM.Click
        Try
            ' DellTempFiles is called directly, with no SYS_ENTER_OK check in this handler.
            DellTempFiles()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The balances of the analytical (secondary) accounts, shown in Form8.
    ''' </summary>
    Public Sub SecondaryTrailbalanceMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IAIMenu.Click
        Try
            ' IAIRep leads to the SQL Server build of the report, IAIREPORTSql, not to the Access
            ' one.
            IAIRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub IAIRep()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' FORMZ is hidden before the report is built, even when IAIREPORTSql then stops early on a
        ' blank table name.
        FORMZ.Hide()
        IAIREPORTSql()
    End Sub

    Private Sub ItmCardTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmCardTSM.Click
        Try
            ItmCard()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub ItmCard()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' As with the account tree, a fresh Form93 is made on each call and titled from the
        ' ItmCardTSM lookup.
        Dim Form93W As New Form93
        FORMZ.Hide()
        Form93W.Text = GetDocTitleByMrnuName("ItmCardTSM")
        Form93W.MdiParent = Me
        If WindoSizeAtOpen = 1 Then
            Form93W.WindowState = FormWindowState.Maximized
        Else
            Form93W.WindowState = FormWindowState.Normal
        End If
        Form93W.Show()
    End Sub

    Private Sub MOveAccountTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MOveAccountTestToolStripMenuItem.Click
        Try
            ' The work is written inline in this private handler, so other forms have no public
            ' routine in this window through which to reach it.
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Form17W As New Form17
            FORMZ.Hide()
            Form17W.MdiParent = Me
            Form17W.WindowState = FormWindowState.Normal
            Form17W.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MnuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUser.Click
        Try
            UsersPriv()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The users' permissions window (Form22).
    ''' </summary>
    Public Sub UsersPriv()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' Form22 opens at normal size whatever WindoSizeAtOpen holds.
        Dim Form22W As New Form22
        FORMZ.Hide()
        Form22W.MdiParent = Me
        Form22W.WindowState = FormWindowState.Normal
        Form22W.Show()
    End Sub

    ''' <summary>
    ''' The trial balance window (Form43 with REPORT_NO 4302: the detailed and the comprehensive
    ''' trial balance).
    ''' </summary>
    Public Sub PrimaryTrailBalanceMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PTBRMenu.Click, ميزانمراجعةشاملToolStripMenuItem.Click
        ' PTBRMenu and the second trial balance item both open the same Form43 with 4302.
        Try
            TrailBalance()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub TrailBalance()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' The trial balance and the income list share Form43; only REPORT_NO tells them apart.
        Dim Form43W As New Form43
        FORMZ.Hide()
        Form43W.MdiParent = Me
        Form43W.WindowState = FormWindowState.Normal
        ' Read by Form43's Load, which shows the trial balance buttons for 4302.
        REPORT_NO = 4302
        Form43W.Show()
    End Sub

    ''' <summary>
    ''' IncomeListTSM and brnemptyMI both open the income list.
    ''' </summary>
    Private Sub IncomeListTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeListTSM.Click, brnemptyMI.Click
        Try
            IncomeList()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub IncomeList()
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim Form43W As New Form43
        FORMZ.Hide()
        Form43W.MdiParent = Me
        Form43W.WindowState = FormWindowState.Normal
        ' Read by Form43's Load, which shows the income list button for 4303.
        REPORT_NO = 4303
        Form43W.Show()
    End Sub

    Private Sub PathWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathWindowTSM.Click
        Try
            ' Apppath opens under the same check and at normal size, like the routines above, but
            ' inline in the handler.
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim ApppathW As New Apppath
            FORMZ.Hide()
            ApppathW.MdiParent = Me
            ApppathW.WindowState = FormWindowState.Normal
            ApppathW.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub RepJeTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepJeTSM.Click
        Try
            JeBookRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The journal entries book report (Form16).
    ''' </summary>
    Public Sub JeBookRep()
        If SYS_ENTER_OK = 0 Then Exit Sub
        ' Form16 opens at normal size, with no title lookup.
        Dim Form16W As New Form16
        FORMZ.Hide()
        Form16W.MdiParent = Me
        Form16W.WindowState = FormWindowState.Normal
        Form16W.Show()
    End Sub

    ''' <summary>
    ''' The detailed statement of account (Form7).
    ''' </summary>
    Public Sub StatmentOfAccountMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFAMenu.Click
        Try
            StatmentOfAccount()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub StatmentOfAccount()
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim Form7W As New Form7
        FORMZ.Hide()
        ' Titled from the SFAMenu lookup; unlike the vouchers, it always opens at normal size.
        Form7W.Text = GetDocTitleByMrnuName("SFAMenu")
        Form7W.MdiParent = Me
        Form7W.WindowState = FormWindowState.Normal
        Form7W.Show()
    End Sub

    Private Sub SRDocMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SRDocMenu.Click
        Try
            SimpleRec()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The simple receipt voucher (Form12).
    ''' </summary>
    Public Sub SimpleRec()
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim Form12W As New Form12
        FORMZ.Hide()
        Form12W.Text = GetDocTitleByMrnuName("SRDocMenu")
        ' The Tag is set before Show, so it is already in place when the form's Load runs.
        Form12W.Tag = "055"
        Form12W.MdiParent = Me
        If WindoSizeAtOpen = 1 Then
            Form12W.WindowState = FormWindowState.Maximized
        Else
            Form12W.WindowState = FormWindowState.Normal
        End If
        Form12W.Show()
    End Sub

    Private Sub SPDMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPDMenu.Click
        Try
            SimplePay()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The simple payment voucher (Form13).
    ''' </summary>
    Public Sub SimplePay()
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim Form13W As New Form13
        FORMZ.Hide()
        Form13W.Text = GetDocTitleByMrnuName("SPDMenu")
        ' This follows the same pattern as SimpleRec, with its own title lookup and the Tag value
        ' "066".
        Form13W.Tag = "066"
        Form13W.MdiParent = Me
        If WindoSizeAtOpen = 1 Then
            Form13W.WindowState = FormWindowState.Maximized
        Else
            Form13W.WindowState = FormWindowState.Normal
        End If
        Form13W.Show()
    End Sub

    ''' <summary>
    ''' Keeps the status bar current (user, company, branch after a branch change, date).
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick rebuilds the status bar, so values changed elsewhere appear at the next tick
        ' without this window being told.
        status_bar()
    End Sub

End Class
