Imports System.Data.OleDb

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the periodic maintenance card shown into PerMaint of the branch (DocNo, CODE2 the
    ''' location): one row per grid line with an item (number, name, unit, quantity, price, amount
    ''' from columns 1, 2, 5, 6, 7 and 9 as on the item grids), each carrying the car (card number,
    ''' plate, chassis, ownership, year, kilometres), the maintenance item and its period in days
    ''' and kilometres from the start date, and the notes and reference; a card without lines is
    ''' one row. In edit mode the stored rows are removed first.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            ' Only new (1) and edit (2) save; review (3) and an unset mode do nothing.
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            ' Val reads the leading number, so '12a' becomes 12 and an empty box becomes 0, which
            ' the check below rejects.
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            ' A number of zero or less, or a date that doesn't parse, stops the save before
            ' anything is read.
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                Exit Sub
            End If
            Dim Conn As New OleDbConnection(SqlProviderStr)
            ' One connection serves the check, the delete and every insert.
            Conn.Open()
            Dim da As New OleDbDataAdapter("SELECT DocNo FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            da.SelectCommand.Parameters.AddWithValue("?", CStr(DocNo))
            Dim Old As New DataTable("PerMaintTbl")
            da.Fill(Old)
            da.Dispose()
            ' A new card may not reuse a stored number; in edit mode the rows found are the ones
            ' being replaced.
            If BTN_STAT = 1 And Old.Rows.Count > 0 Then
                Conn.Close()
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                Exit Sub
            End If
            ' The card is rewritten whole: its stored rows go first, then one row per line is
            ' inserted, and in new mode nothing matches the delete.
            Dim Cmd As New OleDbCommand("DELETE FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            Cmd.Parameters.AddWithValue("?", TLoc)
            Cmd.Parameters.AddWithValue("?", CStr(DocNo))
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            ' Columns and values are matched by position only, because OleDb parameters are
            ' positional, so Names and Vals must keep the same order and count (28 each).
            Dim Names() As String = {"DocNo", "CODE2", "DocDate", "Ftime", "CarDocNo", "CarLwhano", "CarVehicleNo", "OwnerType", "CarYear", "KmRead", "ServItmNo", "ServItmName", "ServItmPrice",
                                     "MaintDays", "MaintKm", "StartDate", "MaintNotes", "DocNotes", "DocRef", "USER_NO", "UserName", "LineNo", "ItmNo", "ItmName1", "UnitName", "Quan", "Price", "Amount"}
            Dim Lines As New List(Of DataGridViewRow)
            For Each Row As DataGridViewRow In DGV1.Rows
                ' Lines skip the grid's new row, rows of fewer than 10 cells and rows without an
                ' item number.
                If Not Row.IsNewRow AndAlso Row.Cells.Count > 9 AndAlso Trim(Row.Cells(1).Value & "") <> "" Then Lines.Add(Row)
            Next
            ' Math.Max gives at least one pass: with no lines, one row is written with L Nothing,
            ' a blank item, zero amounts and LineNo 1, and IMPORTDATA skips it on reading.
            For I As Integer = 0 To Math.Max(Lines.Count, 1) - 1
                Dim L As DataGridViewRow = If(Lines.Count > 0, Lines(I), Nothing)
                ' The card fields repeat on every row; formatted numbers lose their commas before
                ' Val, so '1,250.50' is stored as 1250.5, and a StartDate that isn't a date is
                ' stored as null.
                Dim Vals() As Object = {CStr(DocNo), TLoc, DateValue(MskFDATE.Text), DTPFTime.Value, Trim(TxtserNo.Text), Trim(TxtLwhaNo.Text), Trim(TxtShasiNo.Text), Trim(CmbOwnerType.Text),
                                        Trim(TxtCarYear.Text), CInt(Val(TxtKmRead.Text)), Trim(TxtItmNo.Text), Trim(TxtItmName.Text), Val(Replace(TxtItmPrice.Text, ",", "")),
                                        CInt(Val(TxtMaintDayes.Text)), CInt(Val(TxtMaintKM.Text)), If(IsDate(MskStartDate.Text), CObj(DateValue(MskStartDate.Text)), DBNull.Value),
                                        Trim(TxtMaintNotes.Text), Trim(TxtNotes.Text), Trim(TxtRef.Text), Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), I + 1,
                                        If(L Is Nothing, "", Trim(L.Cells(1).Value & "")), If(L Is Nothing, "", Trim(L.Cells(2).Value & "")), If(L Is Nothing, "", Trim(L.Cells(5).Value & "")),
                                        If(L Is Nothing, 0, Val(Replace(L.Cells(6).Value & "", ",", ""))), If(L Is Nothing, 0, Val(Replace(L.Cells(7).Value & "", ",", ""))),
                                        If(L Is Nothing, 0, Val(Replace(L.Cells(9).Value & "", ",", "")))}
                ' One placeholder is joined for each column name.
                Cmd = New OleDbCommand("INSERT INTO PerMaint" & Brn_NO & " (" & String.Join(" , ", Names) & ") VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Length)) & ")", Conn)
                For Each V As Object In Vals
                    Cmd.Parameters.AddWithValue("?", V)
                Next
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
            Next
            Conn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
