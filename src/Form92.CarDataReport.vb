Imports VB = Microsoft.VisualBasic

Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cars data report (first page): the cars of the branch (DefCars), filtered by the ticked
    ''' fields, the registration date range and the condition of BtnCond1, shown in Form8 with the
    ''' CRDes design, as the other pages report theirs.
    ''' </summary>
    Private Sub Btn01Exe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn01Exe.Click
        ' Validation gathers every problem into one message before any report work starts. Dates
        ' are checked only in the chosen-range mode (RdInd); the full-period mode skips the check.
        Try
            Dim CheckString1 As String = ""
            If RdInd.Checked Then
                If Not IsDate(MskFrom.Text) Then CheckString1 = CheckString1 & " التاكد من تاريخ البداية .. Check the start date" & vbNewLine
                If Not IsDate(MskTo.Text) Then CheckString1 = CheckString1 & " التاكد من تاريخ النهاية .. Check the End date" & vbNewLine
            End If
            ' Any non-blank list shows the error box and leaves before the progress bar or the
            ' grid is touched.
            If Trim(CheckString1) <> "" Then
                CheckString1 = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbNewLine & "Please correct the following selection(s)" & vbNewLine & CheckString1
                MessageBox.Show(CheckString1, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            ' The progress values 20, 50 and 80 mark three stages: validation passed, criteria
            ' built and grid built. Refresh paints the link label at once, before the long steps
            ' below hold the UI thread.
            Prg1.Visible = True
            Prg1.Minimum = 0
            Prg1.Maximum = 100
            Prg1.Value = 20
            Lnk1.Visible = True
            Lnk1.Text = " Operation Start ....."
            Lnk1.Refresh()

            ' Each ticked field adds " And Field = 'value' ", with single quotes doubled so the
            ' value stays inside its literal. For example, ticking CarType with Sedan adds " And
            ' CarType = 'Sedan' ".
            Dim SqlSelCriteria As String = ""
            If ChkCarType.Checked Then SqlSelCriteria = SqlSelCriteria & " And CarType = '" & Replace(Trim(CmbCarType.Text), "'", "''") & "' "
            If ChkCarModel.Checked Then SqlSelCriteria = SqlSelCriteria & " And CarModel = '" & Replace(Trim(CmbCarModel.Text), "'", "''") & "' "
            If ChkCarFactory.Checked Then SqlSelCriteria = SqlSelCriteria & " And CarFactory = '" & Replace(Trim(CmbCarFactory.Text), "'", "''") & "' "
            If ChkCarYear.Checked Then SqlSelCriteria = SqlSelCriteria & " And CarYear = '" & Replace(Trim(TxtCarYear.Text), "'", "''") & "' "
            If ChkcarColor.Checked Then SqlSelCriteria = SqlSelCriteria & " And CarColor = '" & Replace(Trim(CmbcarColor.Text), "'", "''") & "' "
            If ChkOwnerType.Checked Then SqlSelCriteria = SqlSelCriteria & " And OwnerType = '" & Replace(Trim(CmbOwnerType.Text), "'", "''") & "' "
            If RdInd.Checked Then
                ' DateValue keeps only the date part, so both ends are written at 00:00:00. FDate
                ' values later in the day of MskTo therefore fall outside the range.
                SqlSelCriteria = SqlSelCriteria & " And FDate >=  '" & Format(VB.DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "' and  FDate <=  '" & Format(VB.DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
            ' The free condition is wrapped in parentheses so an OR inside it stays grouped
            ' against the And chain. It is added only when ChkCond1 is ticked and the text is not
            ' blank.
            If ChkCond1.Checked And Trim(TxtSqlCond1.Text) <> "" Then SqlSelCriteria = SqlSelCriteria & " And ( " & Trim(TxtSqlCond1.Text) & " ) "
            ' Mid starting at Len(" And ")+1 = 6 drops the first " And ". For example, " And
            ' CarType = 'X' " becomes " Where CarType = 'X' ". With nothing ticked the criteria
            ' stay empty, and every car of the branch table is listed.
            If SqlSelCriteria <> "" Then SqlSelCriteria = " Where " & Mid(SqlSelCriteria, Len(" And ") + 1)
            Prg1.Value = 50

            ' The table is DefCars joined to the trimmed branch number, the same table FILL_LIST
            ' reads for the pick lists, so the choices match stored values.
            RepGridBuiltSql("CRDes", "CRDes", "01", "DefCars" & Trim(Brn_NO), "DefCars" & Trim(Brn_NO), 2, "", SqlSelCriteria, " ORDER BY DNum ASC ")
            Prg1.Value = 80

            ' Form8 is set to level 1 and Txtsmn 0 on every run, after the grid has been built.
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            ' LANG 0 picks Arabic captions and any other value picks English. The period label
            ' shows the mask texts as typed, not the parsed dates.
            If LANG = 0 Then Form8.Text = "تقرير بيانات السيارات " Else Form8.Text = "Cars data report"
            If RdAll.Checked Then
                If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " عن الفتره : كامله " Else Form8.Lbl1.Text = Form8.Text & " for the period: full "
            Else
                If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " الفترة : من " & Trim(MskFrom.Text) & " الي " & Trim(MskTo.Text) Else Form8.Lbl1.Text = Form8.Text & " Period: from " & Trim(MskFrom.Text) & " TO : " & Trim(MskTo.Text)
            End If
            ' These controls are hidden only when the run succeeds; the Catch below reports the
            ' error and changes nothing on screen.
            Prg1.Visible = False
            Lnk1.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' ERROR_CODE receives the message in quotes, the caption and method name, the error
            ' number, and the part of the stack trace text after its last lowercase "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form raises Form92_FormClosed, which calls HomePageShow.
    ''' </summary>
    Private Sub Btn01exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn01exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The condition of the customers page (9202, CstDes01 fields), as BtnCond1/3/4 do theirs.
    ''' </summary>
    Private Sub BtnCond2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond2.Click
        ' TCondNo is shared. BtnCond3 sets 9203 in the same way, so it holds the number of
        ' whichever condition button was pressed last.
        TCondNo = 9202
        Dim DesFile As String = "CstDes01"
        Form62.TxtDesFile.Text = DesFile.Trim
        If LANG = 0 Then
            ' The field list comes from the CstDes01 rows with Task '102'. LANG 0 shows HeadA and
            ' LANG 1 shows HeadE; any other LANG leaves CmbFields unfilled.
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        ' Hiding GRB1, narrowing Form62 to 358 and moving GRB2 to the top left leaves only that
        ' group in view.
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        ' Show is modeless, so this method returns at once while the MDI parent stays disabled.
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub

    ''' <summary>
    ''' Each ticked field opens its box for the value to filter on (Load closes them all).
    ''' </summary>
    Private Sub ChkCarType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCarType.CheckedChanged, ChkCarModel.CheckedChanged, ChkCarFactory.CheckedChanged, ChkCarYear.CheckedChanged, ChkcarColor.CheckedChanged, ChkOwnerType.CheckedChanged
        Try
            ' One handler serves all six boxes, choosing by the sender's upper-cased name. The
            ' year is a text box, so it toggles ReadOnly rather than Enabled.
            Select Case Trim(sender.Name).ToUpper
                Case ("ChkCarType").ToUpper
                    CmbCarType.Enabled = ChkCarType.Checked
                Case ("ChkCarModel").ToUpper
                    CmbCarModel.Enabled = ChkCarModel.Checked
                Case ("ChkCarFactory").ToUpper
                    CmbCarFactory.Enabled = ChkCarFactory.Checked
                Case ("ChkCarYear").ToUpper
                    TxtCarYear.ReadOnly = Not ChkCarYear.Checked
                Case ("ChkcarColor").ToUpper
                    CmbcarColor.Enabled = ChkcarColor.Checked
                Case ("ChkOwnerType").ToUpper
                    CmbOwnerType.Enabled = ChkOwnerType.Checked
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a new date be typed over the old one in one go.
    ''' </summary>
    Private Sub MskFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFrom.GotFocus, MskTo.GotFocus
        Try
            Select Case Trim(sender.name)
                Case "MskFrom"
                    MskFrom.SelectionStart = 0
                    MskFrom.SelectionLength = Len(MskFrom.Text)
                Case "MskTo"
                    MskTo.SelectionStart = 0
                    MskTo.SelectionLength = Len(MskTo.Text)
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves from the start date to the end date. Only MskFrom is wired to this handler.
    ''' </summary>
    Private Sub MskFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MskFrom.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then MskTo.Focus()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
