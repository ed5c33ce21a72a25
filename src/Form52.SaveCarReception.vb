Imports System.Data.OleDb

Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the car reception shown as its RecCar row (DocNo, CODE2 the location): date and time,
    ''' car card number, plate, chassis, ownership, fuel, maintenance kind, the car's notes and
    ''' problem, the customer and the user. A new reception is not yet taken by a maintenance order
    ''' (MntOrdRelat 0), so the order screen (Form54) lists it for import; in edit mode the stored
    ''' row is removed first and its order link (MntOrdRelat, MntOrdNo) is carried over.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                Exit Sub
            End If
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim da As New OleDbDataAdapter("SELECT * FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            da.SelectCommand.Parameters.AddWithValue("?", CStr(DocNo))
            Dim Old As New DataTable("RecCarTbl")
            da.Fill(Old)
            da.Dispose()
            If BTN_STAT = 1 And Old.Rows.Count > 0 Then
                Conn.Close()
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                Exit Sub
            End If
            Dim OrdRelat As String = "0", OrdNo As String = ""
            If Old.Rows.Count > 0 Then
                If Trim(Old.Rows(0).Item("MntOrdRelat").ToString) <> "" Then OrdRelat = Trim(Old.Rows(0).Item("MntOrdRelat").ToString)
                OrdNo = Trim(Old.Rows(0).Item("MntOrdNo").ToString)
            End If
            Dim Cmd As New OleDbCommand("DELETE FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            Cmd.Parameters.AddWithValue("?", TLoc)
            Cmd.Parameters.AddWithValue("?", CStr(DocNo))
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Dim Names() As String = {"DocNo", "CODE2", "DocDate", "Ftime", "CarDocNo", "CarLwhano", "CarVehicleNo", "OwnerType", "CarNotes", "CarProblem", "CustId", "CustName", "CustMobile",
                                     "FuelName", "MaintName", "USER_NO", "UserName", "MntOrdRelat", "MntOrdNo"}
            Dim Vals() As Object = {CStr(DocNo), TLoc, DateValue(MskFDATE.Text), DTPFTime.Value, Trim(TxtserNo.Text), Trim(TxtLwhaNo.Text), Trim(TxtShasiNo.Text), CmbOwnerType.SelectedIndex,
                                    Trim(TxtCarNotes.Text), Trim(TxtCarProblem.Text), Trim(TxtCustAccNo.Text), Trim(TxtCustAccName.Text), Trim(TxtCustMobile.Text),
                                    Trim(CmbFuelType.Text), Trim(CmbMaintKind.Text), Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), OrdRelat, OrdNo}
            Cmd = New OleDbCommand("INSERT INTO RecCar" & Brn_NO & " (" & String.Join(" , ", Names) & ") VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Length)) & ")", Conn)
            For Each V As Object In Vals
                Cmd.Parameters.AddWithValue("?", V)
            Next
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Conn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
