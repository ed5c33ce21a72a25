Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a stored maintenance order: the one chosen in CombNo, or in new mode the one chosen in
    ''' CombNoCopy01 to copy (customer, car, kind and lines, not its date or photos). Its MntOrd rows
    ''' are read back the way SAVEE writes them, the lines into the grid with their total.
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            ' In new mode the order to copy comes from CombNoCopy01; in any other mode the stored
            ' order named in CombNo is shown.
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            ' One stored order spans several rows sharing CODE2 and DocNo, one per line; LineNo
            ' keeps the saved line order, and header fields come from the first row.
            Dim da As New OleDbDataAdapter("SELECT * FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ? ORDER BY LineNo", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            ' Val then CStr turn the typed number into its stored form, e.g. "007" becomes "7";
            ' text that is not a number becomes "0".
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(DocNo)))
            Dim dt As New DataTable("MntOrdTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            TxtCustAccNo.Text = Trim(R0.Item("CustId").ToString)
            TxtCustAccName.Text = Trim(R0.Item("CustName").ToString)
            TxtCustMobile.Text = Trim(R0.Item("CustMobile").ToString)
            TxtserNo.Text = Trim(R0.Item("CarDocNo").ToString)
            TxtLwhaNo.Text = Trim(R0.Item("CarLwhano").ToString)
            CmbFuelType.Text = Trim(R0.Item("FuelName").ToString)
            CmbMaintKind.Text = Trim(R0.Item("MaintName").ToString)
            CmbTechName.Text = Trim(R0.Item("TechName").ToString)
            CmbEngName.Text = Trim(R0.Item("EngName").ToString)
            TxtKmRead.Text = R0.Item("KmRead").ToString
            ' The receipt link in RecDocNo and the employee receipt date are also read only
            ' outside new mode, so a copied order starts without them.
            If BTN_STAT <> 1 Then
                ' IsDate passes over null or malformed values, so those fields keep what they held
                ' before.
                If IsDate(R0.Item("DocDate")) Then MskFDATE.Text = Format(CDate(R0.Item("DocDate")), "dd/MM/yyyy")
                If IsDate(R0.Item("Ftime")) Then DTPFTime.Value = CDate(R0.Item("Ftime"))
                If IsDate(R0.Item("EmpRecDate")) Then
                    MskEmpRecDate.Text = Format(CDate(R0.Item("EmpRecDate")), "dd/MM/yyyy")
                    DTPEmpRecTime.Value = CDate(R0.Item("EmpRecDate"))
                End If
                If Trim(R0.Item("RecDocNo").ToString) <> "" Then
                    ChkImpRecCar.Checked = True
                    CmbRecImp.Text = Trim(R0.Item("RecDocNo").ToString)
                End If
                For Each P As String In Split(R0.Item("PHOTO").ToString, "|")
                    ' The first cell is a running number: with the new-row placeholder, Count
                    ' already includes it, so with two photos listed the next one is numbered 3
                    ' either way.
                    If Trim(P) <> "" Then DGV2.Rows.Add(DGV2.Rows.Count + If(DGV2.AllowUserToAddRows, 0, 1), IO.Path.GetFileName(Trim(P)), Trim(P))
                Next
            End If
            Dim N As Integer = 0
            For Each R As DataRow In dt.Rows
                ' Rows without an item number hold no line and are skipped, and N counts only
                ' lines written, so the numbers in cell 0 stay consecutive.
                If Trim(R.Item("ItmNo").ToString) = "" Then Continue For
                ' A row is added only once N has passed the last real row, so rows already in the
                ' grid are reused first; the placeholder row is not counted.
                If N >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
                ' Writing needs cells 0 to LineFields.Length; a row with fewer cells ends the
                ' loop.
                If DGV1.Rows(N).Cells.Count <= LineFields.Length Then Exit For
                DGV1.Rows(N).Cells(0).Value = N + 1
                For C As Integer = 1 To LineFields.Length
                    ' Cell C takes field LineFields(C - 1); cells 4 to 6 go through Val and
                    ' FormatNumber, e.g. "2.5" with DECIMAL_NO 2 shows "2.50", and all other cells
                    ' get trimmed text.
                    DGV1.Rows(N).Cells(C).Value = If(C >= 4 And C <= 6, FormatNumber(Val(R.Item(LineFields(C - 1)).ToString), DECIMAL_NO), Trim(R.Item(LineFields(C - 1)).ToString))
                Next
                N += 1
            Next
            TOT_DBCR()
        Catch ex As Exception
            ' Failures are logged through ERROR_CODE and not rethrown, so fields filled before the
            ' error stay on the form.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' Outside new mode the form is cleared first so nothing from the previously shown
            ' order remains.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            ' CLEAR_ALL is not called here, so the number in TXTNO and any field the copy does not
            ' write keep their values.
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then IMPORTDATA()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter loads a typed number the same way as picking it from the list.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' In new mode a typed number that another order already uses is replaced by the next free one.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' Only a number typed in new mode is checked; in edit and review TXTNO is hidden.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim da As New OleDbDataAdapter("SELECT DocNo FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(TXTNO.Text)))
            Dim dt As New DataTable("MntOrdTbl")
            da.Fill(dt)
            da.Dispose()
            ' A row with this CODE2 and normalized number means the number is taken; the next free
            ' number from SERIAL_DOC replaces it and focus returns for another try.
            If dt.Rows.Count > 0 Then
                MsgBox(MSGS54(10), MsgBoxStyle.Critical, MSGS54(7))
                TXTNO.Text = SERIAL_DOC()
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
