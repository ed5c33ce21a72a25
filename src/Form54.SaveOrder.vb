Imports System.Data.OleDb

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The MntOrd columns of an order line, the grid's columns 1 to 9 in order (item, its two
    ''' descriptions, quantity, price, amount, technician, technician's notes, notes).
    ''' </summary>
    Private ReadOnly LineFields() As String = {"ItmNo", "ItmName1", "ItmName2", "Quan", "Price", "Amount", "LineTechName", "TechNotes", "Notes"}

    ''' <summary>
    ''' Saves the maintenance order shown into MntOrd (DocNo, CODE2 the location): one row per grid
    ''' line with an item (LineNo and LineFields), as Form48 stores its card in PerMaint, each
    ''' carrying the order's customer, car, fuel, kind, technician, engineer, kilometres, receiving
    ''' date, the total of the lines and the photos' paths (PHOTO); an order without lines is one row. An order made from a car reception (ChkImpRecCar, CmbRecImp) keeps its number in
    ''' RecDocNo, and that RecCar row is marked as taken (MntOrdRelat 1, MntOrdNo), so it leaves the
    ''' list of receptions to import. In edit mode the stored row is removed first, as BtnDelete
    ''' does; its event and sales-invoice links (LastEvnt*, SalDoc*) are carried over.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Then
                MsgBox(MSGS54(10), MsgBoxStyle.Critical, MSGS54(7))
                Exit Sub
            End If
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim da As New OleDbDataAdapter("SELECT * FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            da.SelectCommand.Parameters.AddWithValue("?", CStr(DocNo))
            Dim Old As New DataTable("MntOrdTbl")
            da.Fill(Old)
            da.Dispose()
            If BTN_STAT = 1 And Old.Rows.Count > 0 Then
                Conn.Close()
                MsgBox(MSGS54(10), MsgBoxStyle.Critical, MSGS54(7))
                TXTNO.Text = SERIAL_DOC()
                Exit Sub
            End If
            Dim Links() As String = {"LastEvntIndx", "LastEvntNameAr", "LastEvntNameEn", "LastEvntDate", "LastEvntTime", "SalDocNo", "SalDocRelate", "SalOriFtype"}
            Dim LinkVals As New List(Of Object)
            For Each L As String In Links
                LinkVals.Add(If(Old.Rows.Count > 0, Old.Rows(0).Item(L), DBNull.Value))
            Next
            If Old.Rows.Count = 0 Then LinkVals = New List(Of Object)({0, "", "", DBNull.Value, DBNull.Value, "", "0", ""})
            Dim Cmd As New OleDbCommand("DELETE FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Conn)
            Cmd.Parameters.AddWithValue("?", TLoc)
            Cmd.Parameters.AddWithValue("?", CStr(DocNo))
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Dim RecNo As String = If(ChkImpRecCar.Checked, Trim(CmbRecImp.Text), "")
            Dim EmpRec As Object = If(IsDate(MskEmpRecDate.Text), CObj(DateValue(MskEmpRecDate.Text).Add(DTPEmpRecTime.Value.TimeOfDay)), DBNull.Value)
            Dim Names As New List(Of String)({"DocNo", "CODE2", "DocDate", "Ftime", "CustId", "CustName", "CustMobile", "CarDocNo", "CarLwhano", "CarVehicleNo", "FuelName",
                                              "MaintName", "TechName", "EngName", "KmRead", "EmpRecDate", "RecDocNo", "RecDocRelate", "TotalAmount"})
            Dim Vals As New List(Of Object)({CStr(DocNo), TLoc, DateValue(MskFDATE.Text), DTPFTime.Value, Trim(TxtCustAccNo.Text), Trim(TxtCustAccName.Text), Trim(TxtCustMobile.Text),
                                             Trim(TxtserNo.Text), Trim(TxtLwhaNo.Text), "", Trim(CmbFuelType.Text), Trim(CmbMaintKind.Text), Trim(CmbTechName.Text), Trim(CmbEngName.Text),
                                             CInt(Val(TxtKmRead.Text)), EmpRec, RecNo, If(RecNo <> "", "1", "0"), Val(Replace(LblAmWithoutDisc.Text, ",", ""))})
            Names.AddRange(Links)
            Vals.AddRange(LinkVals)
            ' The photos' paths (DGV2), as the item card keeps its photo's path, one after another.
            Dim Photos As New List(Of String)
            For Each Row As DataGridViewRow In DGV2.Rows
                If Not Row.IsNewRow AndAlso Trim(Row.Cells(2).Value & "") <> "" Then Photos.Add(Trim(Row.Cells(2).Value & ""))
            Next
            Names.Add("PHOTO")
            Vals.Add(String.Join("|", Photos))
            Names.Add("LineNo")
            Names.AddRange(LineFields)
            Dim Lines As New List(Of DataGridViewRow)
            For Each Row As DataGridViewRow In DGV1.Rows
                If Not Row.IsNewRow AndAlso Row.Cells.Count > LineFields.Length AndAlso Trim(Row.Cells(1).Value & "") <> "" Then Lines.Add(Row)
            Next
            For I As Integer = 0 To Math.Max(Lines.Count, 1) - 1
                Dim LVals As New List(Of Object)(Vals)
                LVals.Add(I + 1)
                For C As Integer = 1 To LineFields.Length
                    Dim V As String = If(Lines.Count > 0, Trim(Lines(I).Cells(C).Value & ""), "")
                    LVals.Add(If(C >= 4 And C <= 6, CObj(Val(Replace(V, ",", ""))), V))
                Next
                Cmd = New OleDbCommand("INSERT INTO MntOrd" & Brn_NO & " (" & String.Join(" , ", Names) & ") VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Count)) & ")", Conn)
                For Each V As Object In LVals
                    Cmd.Parameters.AddWithValue("?", V)
                Next
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
            Next
            If RecNo <> "" Then
                Cmd = New OleDbCommand("UPDATE RecCar" & Brn_NO & " SET MntOrdRelat = '1' , MntOrdNo = ? WHERE CODE2 = ? AND DocNo = ?", Conn)
                Cmd.Parameters.AddWithValue("?", CStr(DocNo))
                Cmd.Parameters.AddWithValue("?", TLoc)
                Cmd.Parameters.AddWithValue("?", RecNo)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
            End If
            Conn.Close()
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
