Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handles both radio buttons, so one switch raises it twice. Each call reads the current
    ''' Checked state, so both calls give the same result. Choosing all periods clears and locks the
    ''' dates, and choosing a range fills both with today's date.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdAll.CheckedChanged, RdInd.CheckedChanged
        Try
            If RdAll.Checked = True Then
                MskFrom.Enabled = False
                MskTo.Enabled = False
                MskFrom.Text = ""
                MskTo.Text = ""
            ElseIf RdInd.Checked = True Then
                MskFrom.Enabled = True
                MskTo.Enabled = True
                MskFrom.Text = Now.Date
                MskTo.Text = Now.Date
                MskFrom.Focus()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod().Name.ToString.ToString) & "", "", Err.Number.ToString(), Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, (Microsoft.VisualBasic.Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Both date boxes share this handler, and the sender's Name picks which one gets all of its
    ''' text selected. Typing then replaces the whole date.
    ''' </summary>
    Private Sub MskFrom_GotFocus(sender As Object, e As System.EventArgs) Handles MskFrom.GotFocus, MskTo.GotFocus
        Try
            Select Case Trim(sender.name)
                Case "MskFrom"
                    MskFrom.Focus()
                    MskFrom.SelectionStart = 0
                    MskFrom.SelectionLength = Len(MskFrom.Text)
                Case "MskTo"
                    MskTo.Focus()
                    MskTo.SelectionStart = 0
                    MskTo.SelectionLength = Len(MskTo.Text)
            End Select
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod().Name.ToString.ToString) & "", "", Err.Number.ToString(), Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, (Microsoft.VisualBasic.Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    Private Sub MskFrom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MskFrom.KeyDown
        Try
            ' Enter moves from the start date to the end date.
            If e.KeyCode = Keys.Enter Then MskTo.Focus()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod().Name.ToString.ToString) & "", "", Err.Number.ToString(), Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, (Microsoft.VisualBasic.Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub

    Private Sub BtnAccSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnAccSearch.Click
        Try
            ' With StockSearchType 1, only form15list is set and no search window opens. Otherwise
            ' both list codes are 8106 before Form45 is shown.
            form15list = 8106
            If StockSearchType = 1 Then
            Else
                form6list = 8106
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod().Name.ToString.ToString) & "", "", Err.Number.ToString(), Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, (Microsoft.VisualBasic.Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    Private Sub BtnItmSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnItmSearch.Click
        Try
            ' Form45 opens with list code 8102, and the parent window is disabled until the search
            ' form gives control back.
            form6list = 8102
            Form45.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod().Name.ToString.ToString) & "", "", Err.Number.ToString(), Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, (Microsoft.VisualBasic.Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    Private Sub ChkAllLocs_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAllLocs.CheckedChanged
        If ChkAllLocs.Checked = True Then
            ' The loop types every control in GRB3 as CheckBox, so the group must hold only
            ' checkboxes. Clearing ChkAllLocs enables the group again but keeps every box ticked.
            For Each ctl As CheckBox In GRB3.Controls
                ctl.Checked = True
                GRB3.Enabled = False
            Next ctl
        ElseIf ChkAllLocs.Checked = False Then
            GRB3.Enabled = True
        End If
    End Sub
    Private Sub BtnIARep_Click(sender As System.Object, e As System.EventArgs) Handles BtnIARep.Click
        ' Dates are checked only when a range is chosen. Blank text is caught before IsDate sees
        ' it.
        If RdInd.Checked = True Then
            If Trim(MskFrom.Text) = "" Or Trim(MskTo.Text) = "" Then
                MsgBox(" التاكد من قيم التاريخ " & vbCrLf & "Check the date values", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
                Exit Sub
            Else
                If Not IsDate(MskFrom.Text) Then
                    MsgBox(" برجاء التاكد من تاريخ البدايه " & vbCrLf & "Please check the start date", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
                    Exit Sub
                End If
                If Not IsDate(MskTo.Text) Then
                    MsgBox(" برجاء التاكد من تاريخ ألنهاية " & vbCrLf & "Please check the end date", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
                    Exit Sub
                End If
            End If
        End If

        Dim Arr As New List(Of String)
        Arr.Clear()
        ImpInvRepName = ""
        Prg1.Visible = True
        Prg1.Minimum = 0
        Prg1.Maximum = 100
        Prg1.Value = 0
        Prg1.Refresh()
        REPORT_NO = 811
        Prg1.Value = 5
        ' The branch item table is copied into a temporary table so the report can renumber its
        ' rows without touching the source.
        Dim TmpFil As String = KillTempFileSql("Itms" & Brn_NO)
        ' The condition 0=1 matches no row, so this copies only the table's columns.
        GeneralOleDbCommand01("Select * Into " & TmpFil.Trim & " from Itms" & Brn_NO & " Where 0=1 ;", "")
        Dim MyInsertStr As String = ReadTblFielsInStr("Itms" & Brn_NO & " ")
        ' DNum is dropped from the column list so the copy does not write into the key column.
        MyInsertStr = MyInsertStr.Replace("DNum,", "")
        GeneralOleDbCommand01("Insert Into " & TmpFil.Trim & " ( " & MyInsertStr.Trim & " ) Select " & MyInsertStr.Trim & " from Itms" & Brn_NO & " ;", "")
        ' DNum is dropped and added back as an identity key, which numbers the copied rows 1, 2, 3
        ' and so on. The grid is later sorted by this number.
        GeneralOleDbCommand01("ALter Table " & TmpFil.Trim & " Drop Column DNum;", "")
        GeneralOleDbCommand01("Alter table " & TmpFil.Trim & " Add DNum int primary key identity(1, 1);", "")
        Prg1.Value = 20
        Prg1.Refresh()
        Prg1.Value = 40
        Prg1.Refresh()
        ' With all locations ticked, Arr is passed empty. Otherwise it holds the Name of each
        ' ticked location box.
        If ChkAllLocs.Checked = True Then
        Else
            For Each ctl As CheckBox In GRB3.Controls
                If ctl.Checked = True Then
                    Arr.Add(Trim(ctl.Name))
                End If
            Next ctl
        End If
        Prg1.Value = 50
        Prg1.Refresh()
        ' For the whole period, the current time fills both date arguments with mode 0. A range
        ' passes the two typed dates with mode 3.
        If RdAll.Checked = True Then
            FLGoods_PrepTempFile81sql(Now, Now, Arr, DATA_PATH, Brn_NO, "", "", TmpFil.Trim, 0, 0, Nothing)
        ElseIf RdInd.Checked = True Then
            FLGoods_PrepTempFile81sql(MskFrom.Text, MskTo.Text, Arr, DATA_PATH, Brn_NO, "", "", TmpFil.Trim, 3, 0, Nothing)
        End If
        Prg1.Value = 80

        Dim wherCond As String = ""
        ' The condition text is used as it stands after WHERE, so it must be valid for the
        ' temporary table's columns.
        If ChkCond.Checked = True Then
            If TxtSqlCond.Text <> "" Then wherCond = " Where " & Trim(TxtSqlCond.Text) & " "
        End If

        ' The grid is built from the IAdes design and the temporary table, and rows are sorted by
        ' the DNum numbering made above.
        RepGridBuiltSql("IAdes", "IAdes", "01", TmpFil.Trim, TmpFil.Trim, 2, "", wherCond.Trim, " order by DNUM")
        ' Writing the level raises Form8's TextChanged handler, which sets the level buttons
        ' again. They stay disabled unless TXTHLEVEL is above 0.
        Form8.TXTCURRLEVEL.Text = 1
        If RdAll.Checked = True Then
            ' LANG 0 gives the Arabic title, and any other value gives the English one. For a
            ' range, the typed dates are put into the title.
            If LANG = 0 Then Form8.Lbl1.Text = " تقرير : تحليل حركة الاصناف عن كامل الفتره " Else Form8.Lbl1.Text = "Report: Analysis of items movement for the entire period"
        ElseIf RdInd.Checked = True Then
            If LANG = 0 Then Form8.Lbl1.Text = " تقرير : تحليل حركة الاصناف عن الفتره من " & MskFrom.Text & " الي الفتره " & MskTo.Text Else Form8.Lbl1.Text = " Report: Analysis of movement of items for the period of " & MskFrom.Text & " To Date " & MskTo.Text
        End If
        ' The caption is copied after the period text is added, so the window caption shows the
        ' whole title.
        Form8.Text = Form8.Lbl1.Text
        Prg1.Value = 100
        Prg1.Visible = False

    End Sub

End Class
