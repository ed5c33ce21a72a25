Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cars definition screen: Enter moves on through the boxes (KeyPreview), the book value
    ''' box is computed, not typed.
    ''' </summary>
    Private Sub Form89_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            windno(89) = 1
            Me.KeyPreview = True
            ' Only TxtPurAmount_LostFocus writes this box; it recomputes it whenever the amount,
            ' rate or date box loses focus.
            TxtCarCurrAmount.ReadOnly = True
            worker = New MoveResizeControl.controlHandler()
            worker.bindControls()
        Catch ex As Exception
            ' Every handler here reports failures the same way: the message, the form caption with
            ' the method name, the error number and the trimmed tail of the stack trace after its
            ' last letter "e". The exception is then swallowed, so the form stays open.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form89_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus the way Tab does; the form sees the keys first because Load sets
        ' KeyPreview.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The KeyEventArgs is not marked handled, so the focused control still receives the Enter
        ' as well as the Tab.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub Form89_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' MousePosition is in screen coordinates, which is what Show(Point) expects, so
                ' the menu opens under the cursor wherever the form sits.
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            ' Keeps exactly one of BtnSearch and BtnImpData visible.
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' The check stops at the last entry and does nothing on an empty list. With 5 items,
            ' index 4 stays put, index 2 moves to 3, and no selection (-1) falls through to the
            ' next line.
            If CmbDocNo.Items.Count = 0 Or CmbDocNo.SelectedIndex >= CmbDocNo.Items.Count - 1 Then Exit Sub
            If CmbDocNo.SelectedIndex = -1 Then CmbDocNo.SelectedIndex = 0 : Exit Sub
            ' Setting SelectedIndex raises the combo's SelectedIndexChanged, the same as picking
            ' the entry by hand.
            CmbDocNo.SelectedIndex = CmbDocNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' This mirrors BDN_Click in reverse. It stops at the first entry, and with no
            ' selection it jumps to the last one (index 4 of 5).
            If CmbDocNo.Items.Count = 0 Or CmbDocNo.SelectedIndex = 0 Then Exit Sub
            If CmbDocNo.SelectedIndex = -1 Then CmbDocNo.SelectedIndex = CmbDocNo.Items.Count - 1 : Exit Sub
            CmbDocNo.SelectedIndex = CmbDocNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The owner is picked in the search window (Form45, case 8903 returns name, number and
    ''' mobile).
    ''' </summary>
    Private Sub BtnOwnerSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOwnerSearch.Click
        Try
            ' The code is set before Show so that it is in place when the search window opens.
            ' Clearing searchTxt keeps an earlier search from being reused.
            form6list = 8903
            Form45.searchTxt.Text = ""
            ' The main MDI window stays disabled while the search is open; nothing in this file
            ' enables it again.
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Document numbers take digits only.
    ''' </summary>
    Private Sub TxtDocNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtDocNo.KeyPress, CmbDocNo.KeyPress
        Dim S As String = eventArgs.KeyChar
        ' The single character is compared as a string, so only "0" to "9" and backspace (Chr(8))
        ' get through. A key such as "a" or "-" is swallowed. The same rule also filters typing
        ' into CmbDocNo.
        If (S < "0" Or S > "9") And S <> Chr(8) Then eventArgs.Handled = True
    End Sub

    Private Sub TxtDocNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocNo.GotFocus
        ' Selecting all of the text on entry lets a new number replace the old one. A blank box is
        ' left alone.
        If Trim(TxtDocNo.Text) <> "" Then
            TxtDocNo.SelectionStart = 0
            TxtDocNo.SelectionLength = TxtDocNo.TextLength
        End If
    End Sub

    ''' <summary>
    ''' The book value: the purchase amount less the yearly depreciation rate from the purchase
    ''' date to today (straight line, never below nothing), as the fixed assets are written off.
    ''' </summary>
    Private Sub TxtPurAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPurAmount.LostFocus, TxtcarDep.LostFocus, MskPurDate.LostFocus
        Try
            ' Val gives 0 for text that is not numeric, and commas are stripped first, so "12,000"
            ' reads as 12000.
            Dim Amnt As Double = Val(Replace(TxtPurAmount.Text, ",", ""))
            Dim Rate As Double = Val(TxtcarDep.Text)
            Dim Dep As Double = 0
            ' No depreciation is taken for a missing or invalid date, or for a date of today or
            ' later, so the box shows the full amount.
            If IsDate(MskPurDate.Text) AndAlso CDate(MskPurDate.Text) < Now.Date Then
                ' This is prorated by days over a 365-day year. Example: 12000 at a rate of 20
                ' bought 365 days ago gives 12000*20/100*1 = 2400, so the box shows 9600. After 6
                ' years it would be 14400, which is capped to 12000 and shows 0.
                Dep = Amnt * Rate / 100 * (Now.Date - CDate(MskPurDate.Text).Date).TotalDays / 365
                If Dep > Amnt Then Dep = Amnt
            End If
            ' The result is formatted with DECIMAL_NO digits and group separators, which the comma
            ' stripping above undoes when the box is read again.
            TxtCarCurrAmount.Text = FormatNumber(Amnt - Dep, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
