' Lays out and fills a payment-method grid and applies per-user rights to this form's buttons.
' DGV801 first gets seventeen columns, of which only one name column and the amount column stay
' visible. It is then filled from the PayPrep table, and each row's ID is kept in the last, hidden
' column. A rights row read from UserValdty sets the shared V10 flags and disables the matching
' buttons; the EnabledChanged handler reads the same flags, so a button that gets enabled again is
' switched back off. Most methods log their own exceptions through ERROR_CODE instead of passing
' them to the caller.
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the child panel of Pnl05 whose Name equals the sender's trimmed Name and hides every
    ''' other panel there, so the sender's name acts as the key of the panel to show. Controls in
    ''' Pnl05 that are not panels keep their visibility, and if no panel matches, all panels end up
    ''' hidden.
    ''' </summary>
    Private Sub ButtItmAdd_Click03(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim AddConn As New Button
        For Each Ctrl As Control In Pnl05.Controls
            If TypeOf (Ctrl) Is Panel Then
                ' sender.name is resolved late-bound, so any sender with a Name property works
                ' here; one without it throws, and this handler has no Try around it.
                If Ctrl.Name = Trim(sender.name) Then
                    Ctrl.Visible = True
                Else
                    Ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selects the whole content of the masked text box that raised the event; a sender of any
    ''' other type makes the cast throw, and that is logged instead.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim TxtBox As Object = CType(sender, MaskedTextBox)
            TxtBox.Selectall()
        Catch ex As Exception
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Prepares DGV801 with fixed headers and widths, leaving every column read-only except the
    ''' amount and ID columns.
    ''' </summary>
    Private Sub dgv608_Prep()
        Try
            ' ColumnCount 17 creates unbound columns 0 to 16, which this method and FillDgv608
            ' address by number; with fewer columns those index lookups would throw.
            DGV801.ColumnCount = 17
            ' LANG 0 keeps column 0 (filled from PayArName) and hides column 1 (PayEnName); any
            ' other value does the reverse.
            If LANG = 0 Then
                DGV801.Columns(1).Visible = False
            Else
                DGV801.Columns(0).Visible = False
            End If

            DGV801.Columns(0).HeaderText = "الاسم/ع"
            DGV801.Columns(0).Width = 125
            DGV801.Columns(0).ReadOnly = True
            '
            DGV801.Columns(1).HeaderText = "الاسم/En"
            DGV801.Columns(1).Width = 100
            DGV801.Columns(1).ReadOnly = True
            '
            DGV801.Columns(2).HeaderText = "رقم الحساب"
            DGV801.Columns(2).Width = 85
            DGV801.Columns(2).ReadOnly = True
            '
            DGV801.Columns(3).HeaderText = "اسم الحساب"
            DGV801.Columns(3).Width = 125
            DGV801.Columns(3).ReadOnly = True
            '
            DGV801.Columns(4).HeaderText = "نسبة العمولة"
            DGV801.Columns(4).Width = 50
            DGV801.Columns(4).ReadOnly = True
            '
            DGV801.Columns(5).HeaderText = "رقم ح العمولة"
            DGV801.Columns(5).Width = 85
            DGV801.Columns(5).ReadOnly = True
            '
            DGV801.Columns(6).HeaderText = "اسم ح العمولة"
            DGV801.Columns(6).Width = 125
            DGV801.Columns(6).ReadOnly = True
            '
            DGV801.Columns(7).HeaderText = "اقصي مبلغ"
            DGV801.Columns(7).Width = 50
            DGV801.Columns(7).ReadOnly = True
            '
            DGV801.Columns(8).HeaderText = "نوع العملية"
            DGV801.Columns(8).Width = 125
            DGV801.Columns(8).ReadOnly = True
            '
            DGV801.Columns(9).HeaderText = "الملاحظـات"
            DGV801.Columns(9).Width = 50
            DGV801.Columns(9).ReadOnly = True
            '
            DGV801.Columns(10).HeaderText = "الكود"
            DGV801.Columns(10).Width = 50
            DGV801.Columns(10).ReadOnly = True
            '
            DGV801.Columns(11).HeaderText = "الضريبة"
            DGV801.Columns(11).Width = 100
            DGV801.Columns(11).ReadOnly = True
            '
            DGV801.Columns(12).HeaderText = "ح الضريبة"
            DGV801.Columns(12).Width = 85
            DGV801.Columns(12).ReadOnly = True
            '
            DGV801.Columns(13).HeaderText = "اسم ح الضريبة"
            DGV801.Columns(13).Width = 100
            DGV801.Columns(13).ReadOnly = True
            '
            DGV801.Columns(14).HeaderText = "نسبة الضريبة"
            DGV801.Columns(14).Width = 100
            DGV801.Columns(14).ReadOnly = True
            '
            DGV801.Columns(15).HeaderText = "المبلغ"
            DGV801.Columns(15).Width = 85
            ' Column 15 is the amount the user types. DisplayIndex 2 places it right after the two
            ' name columns on screen.
            DGV801.Columns(15).DisplayIndex = 2
            DGV801.Columns(15).ReadOnly = False

            DGV801.Columns(16).HeaderText = "رقم المرجع"
            DGV801.Columns(16).Width = 30
            ' Column 16 holds the PayPrep ID; it is marked writable, but the loop below hides it.
            DGV801.Columns(16).ReadOnly = False

            '
            For I As Integer = 2 To 16
                If I = 15 Then
                Else
                    DGV801.Columns(I).Visible = False
                End If
            Next
        Catch ex As Exception
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loads every PayPrep row into DGV801 by row index, relying on the seventeen columns that
    ''' dgv608_Prep creates.
    ''' </summary>
    Private Sub FillDgv608()
        Try
            Dim Connection As New OleDb.OleDbConnection
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            Dim DataTable As New DataTable
            Connection = New OleDb.OleDbConnection(SqlProviderStr)
            DataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM PayPrep ", Connection)
            DataTable = New DataTable("CustTbl")
            DataAdapter.Fill(DataTable)
            ' With no rows, RowCount is not touched, so whatever rows the grid already had remain.
            If DataTable.Rows.Count > 0 Then
                DGV801.RowCount = DataTable.Rows.Count
                For Ind As Integer = 0 To DataTable.Rows.Count - 1
                    ' A row with a blank PayArName is skipped, so its grid row stays empty or
                    ' keeps any values it held before.
                    If Trim(DataTable.Rows(Ind).Item("PayArName").ToString) <> "" Then
                        DGV801.Rows(Ind).Cells(0).Value = DataTable.Rows(Ind).Item("PayArName").ToString
                        DGV801.Rows(Ind).Cells(1).Value = DataTable.Rows(Ind).Item("PayEnName").ToString
                        DGV801.Rows(Ind).Cells(2).Value = DataTable.Rows(Ind).Item("PayAccno").ToString
                        DGV801.Rows(Ind).Cells(3).Value = DataTable.Rows(Ind).Item("PayAccName").ToString
                        ' PayPer, PayMaxAmnt and VatPer are stored as raw field values, while the
                        ' other fields are stored as strings.
                        DGV801.Rows(Ind).Cells(4).Value = DataTable.Rows(Ind).Item("PayPer")
                        DGV801.Rows(Ind).Cells(5).Value = DataTable.Rows(Ind).Item("CommAccno").ToString
                        DGV801.Rows(Ind).Cells(6).Value = DataTable.Rows(Ind).Item("CommAccName").ToString
                        DGV801.Rows(Ind).Cells(7).Value = DataTable.Rows(Ind).Item("PayMaxAmnt")
                        DGV801.Rows(Ind).Cells(8).Value = DataTable.Rows(Ind).Item("PayTypeName").ToString
                        DGV801.Rows(Ind).Cells(9).Value = DataTable.Rows(Ind).Item("Paynotes").ToString
                        ' VAT columns 10 to 14 are filled only when VatRelate is True; otherwise
                        ' they stay empty for that row.
                        If DataTable.Rows(Ind).Item("VatRelate") = True Then
                            DGV801.Rows(Ind).Cells(10).Value = DataTable.Rows(Ind).Item("VatClass").ToString
                            DGV801.Rows(Ind).Cells(11).Value = DataTable.Rows(Ind).Item("VatClassName").ToString
                            DGV801.Rows(Ind).Cells(12).Value = DataTable.Rows(Ind).Item("VatAccno").ToString
                            DGV801.Rows(Ind).Cells(13).Value = DataTable.Rows(Ind).Item("VatAccName").ToString
                            DGV801.Rows(Ind).Cells(14).Value = DataTable.Rows(Ind).Item("VatPer")
                        End If
                        ' Column 15 is never written here, so the amount starts empty for the user
                        ' to enter; column 16 gets the record's ID.
                        DGV801.Rows(Ind).Cells(16).Value = DataTable.Rows(Ind).Item("ID")
                    End If
                Next
            End If

            DataTable.Clear()
            DataAdapter.Dispose()
            Connection.Close()
        Catch ex As Exception
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current user's rights for this form and branch from UserValdty and applies them to
    ''' the buttons and to TxtInvCost.
    ''' </summary>
    Private Sub F10Validty()
        Try
            Dim Connection As New OleDb.OleDbConnection
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            Dim DataTable As New DataTable
            Connection = New OleDb.OleDbConnection(SqlProviderStr)
            ' OleDb binds the ? placeholders by position, not by the names given below, so the
            ' four AddWithValue calls must stay in the same order as UserNo, ftype, code and bran
            ' in the WHERE clause.
            DataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", Connection)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            DataTable = New DataTable("CustTbl")
            DataAdapter.Fill(DataTable)
            ' Only the first matching row is used; with no row, the V10 flags and the buttons are
            ' left as they were.
            If DataTable.Rows.Count > 0 Then
                ' A blank or null right field leaves its V10 flag at its previous value instead of
                ' setting it to False.
                If Trim(DataTable.Rows(0).Item("Chk011").ToString) <> "" Then V10New = DataTable.Rows(0).Item("Chk011")
                If Trim(DataTable.Rows(0).Item("Chk012").ToString) <> "" Then V10Edit = DataTable.Rows(0).Item("Chk012")
                If Trim(DataTable.Rows(0).Item("Chk013").ToString) <> "" Then V10Del = DataTable.Rows(0).Item("Chk013")
                If Trim(DataTable.Rows(0).Item("Chk014").ToString) <> "" Then V10Rev = DataTable.Rows(0).Item("Chk014")
                ' V10Sav is stored here, but this method switches no button by it.
                If Trim(DataTable.Rows(0).Item("Chk015").ToString) <> "" Then V10Sav = DataTable.Rows(0).Item("Chk015")
                If Trim(DataTable.Rows(0).Item("Chk016").ToString) <> "" Then V10Prt = DataTable.Rows(0).Item("Chk016")
                ' A true Chk129 hides TxtInvCost and Label17; a false or blank value leaves their
                ' visibility unchanged.
                If Trim(DataTable.Rows(0).Item("Chk129").ToString) <> "" AndAlso DataTable.Rows(0).Item("Chk129") = True Then TxtInvCost.Visible = False : Label17.Visible = False
                ' Buttons are only ever disabled here, never enabled, so a True flag leaves a
                ' button in whatever state it already had.
                If V10New = False Then BtnNew.Enabled = False
                If V10Edit = False Then BtnEdit.Enabled = False
                If V10Del = False Then BtnDelete.Enabled = False
                If V10Rev = False Then BtnReview.Enabled = False
                If V10Prt = False Then Btnprint.Enabled = False
            End If

            DataTable.Clear()
            DataAdapter.Dispose()
            Connection.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V10New = False : V10Edit = False : V10Del = False
            V10Rev = False : V10Sav = False : V10Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : Btnprint.Enabled = False
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' EnabledChanged handler that picks the button by the sender's trimmed Name and turns it off
    ''' again whenever its V10 flag is False, so the rights read by F10Validty still hold after the
    ''' button is enabled. Setting Enabled to False raises the event once more, but that second pass
    ''' finds the button already off and changes nothing.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V10New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V10Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V10Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V10Rev = False Then BtnReview.Enabled = False
                ' A BtnSave sender matches this case and changes nothing.
                Case "BtnSave"
                Case "Btnprint" : If V10Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV_Coln_MaxLen()
        Try
        Catch ex As Exception
            Dim Trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Trace.ToString, Len(Trace.ToString) - Trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
