Imports System.Data.OleDb

Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the local transfer document (029) shown: one SecSalInv row per grid line with an
    ''' item (OriFTYPE '029', FTYPE the form's Tag, ONUMBER, CODE2 the location, InOutCase 1 out),
    ''' the grid's columns 1 to 38 in the columns the invoice loaders read. The document notes and
    ''' reference (TxtNotes, TxtRef), cost centre, salesman and the receiving store ride on every
    ''' row (GDocNotes, GDocRef, GCostCenter, SELLER, BANK_NAME). In edit mode the stored rows are
    ''' removed first.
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
            If BTN_STAT = 1 Then
                If vou_DUPLICATE_NO(" SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                    TXTNO.Text = SERIAL_VOU("SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            ElseIf vou_DUPLICATE_NO(" SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), DocNo, TLoc) Then
                DELETE_VOU(" SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), DocNo, TLoc)
            End If
            SaveInvLines("SecSalInv" & Brn_NO, "029", DocNo, TLoc, 1, Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(CmbCostCenter.Text))
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row per grid line with an item number into TTbl, the grid's columns 1 to 38
    ''' going to the columns the document loader reads them from.
    ''' </summary>
    Private Sub SaveInvLines(ByVal TTbl As String, ByVal TOriFType As String, ByVal DocNo As Integer, ByVal TLoc As String, ByVal InOut As Integer, ByVal GNotes As String, ByVal GRef As String, ByVal GCost As String)
        Dim Cols() As String = {"", "ItmNo", "ItmName1", "ItmName2", "ItmName3", "UNITName", "QUAN", "Price", "ItmDISC", "AMOUNT", "CostCenter", "CurrName", "SarfPrice", "AMOUNT2", "DocNotes", "DocRef",
                                "Itmlength", "Itmwidth", "ItmHight", "Itmweight", "AddQuan", "ItmTxt1", "ItmTxt2", "ItmTxt3", "ItmTxt4", "OrderNo", "ItmShad", "EXPDATE", "ItmTxt5",
                                "totAmntBfDisc", "ItmDiscAmount", "VatPer", "VatAmnt", "TotAmntAfVat", "VatAccNo", "VatAccNAme", "VatClassNo", "VatClassName", "ItmCost"}
        Dim NumCols() As Integer = {6, 7, 8, 9, 12, 13, 16, 17, 18, 19, 20, 29, 30, 31, 32, 33, 38}
        Dim FDate As Date = DateValue(MskFDATE.Text)
        Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
        Dim Conn As New OleDbConnection(SqlProviderStr)
        Conn.Open()
        For I As Integer = 0 To DGV1.Rows.Count - 1
            Dim Row As DataGridViewRow = DGV1.Rows(I)
            If Row.IsNewRow Or Row.Cells.Count < Cols.Length Then Continue For
            If Trim(Row.Cells(1).Value & "") = "" Then Continue For
            Dim Names As New List(Of String)({"OriFTYPE", "FTYPE", "ONUMBER", "CODE2", "FDATE", "FTIME", "USER_NO", "USERNAME", "UDATEA", "UTIMEA", "UDATEE", "UTIMEE", "UUSERNO", "UUSERNAME", "DocTypeName", "GDocNotes", "GDocRef", "GCostCenter", "InOutCase", "SELLER", "BANK_NAME"})
            Dim Vals As New List(Of Object)({TOriFType, Trim(Me.Tag), DocNo, TLoc, FDate, Now, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), EstDate, Now, Now.Date, Now, USERNO, USERNAME, Trim(Me.Text), GNotes, GRef, GCost, InOut, Trim(CmbSalesMan.Text), Trim(CmbStorName.Text)})
            For C As Integer = 1 To Cols.Length - 1
                Dim V As String = Trim(Row.Cells(C).Value & "")
                Names.Add(Cols(C))
                If Array.IndexOf(NumCols, C) >= 0 Then
                    Vals.Add(Val(Replace(V, ",", "")))
                ElseIf C = 27 Then
                    Vals.Add(If(IsDate(V), CObj(CDate(V)), DBNull.Value))
                Else
                    Vals.Add(V)
                End If
            Next
            Dim Cmd As New OleDbCommand("INSERT INTO " & TTbl & " (" & String.Join(" , ", Names) & ") VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Count)) & ")", Conn)
            For Each V As Object In Vals
                Cmd.Parameters.AddWithValue("?", V)
            Next
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
        Next
        Conn.Close()
    End Sub

End Class
