Imports System.Data.OleDb

Partial Module Module1

    ''' <summary>
    ''' Removes a stored sales or purchase document (the invoice screens Form60, Form69 to Form79):
    ''' the account movements of its Vou rows are taken back (ADD_MOVMENT with the amounts negated)
    ''' and the rows deleted, then its lines in TInvTbl (SalInv/PurInv + branch) are deleted with
    ''' their stock taken back (DellEffect_Itm). Quotations (051), purchase orders (052) and stock
    ''' counts (033) never moved stock (SAVE_Itm01), so their lines are only deleted.
    ''' </summary>
    Public Sub DELETE_INV(ByVal TInvTbl As String, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal DOCNO As Integer, ByVal LOCINFO As String, ByVal InOutItmCase As Byte)
        Dim Tb As DataTable = GQueryTable("SELECT FCODE , TCODE , AMOUNT FROM Vou" & Brn_NO & " WHERE OriFTYPE = ? AND FTYPE = ? AND ONUMBER = ? AND CODE2 = ?", Trim(OriFTYPE), Trim(FTYPE), DOCNO, Trim(LOCINFO))
        For Each R As DataRow In Tb.Rows
            If Trim(R.Item("FCODE").ToString) <> "" Then ADD_ACC_MOVMENT(Trim(R.Item("FCODE").ToString), -Val(R.Item("AMOUNT").ToString), 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
            If Trim(R.Item("TCODE").ToString) <> "" Then ADD_ACC_MOVMENT(Trim(R.Item("TCODE").ToString), 0, -Val(R.Item("AMOUNT").ToString), "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
        Next
        If Tb.Rows.Count > 0 Then DELETE_VOU(" Vou" & Brn_NO & " ", OriFTYPE, FTYPE, DOCNO, LOCINFO)
        If OriFTYPE = "051" Or OriFTYPE = "052" Or OriFTYPE = "033" Then
            DELETE_VOU(" " & Trim(TInvTbl) & " ", OriFTYPE, FTYPE, DOCNO, LOCINFO)
        Else
            DellEffect_Itm(Nothing, OriFTYPE, FTYPE, DOCNO, LOCINFO, Val(LOC_TYPE), InOutItmCase, "", Trim(TInvTbl))
        End If
    End Sub

    ''' <summary>
    ''' The VAT of an invoice grid by VAT account: one row (AccNo, AccName, Amount) per account
    ''' of column 34 (name in 35), summing the VAT amounts of column 32.
    ''' </summary>
    Public Function INV_VAT_ACCS(ByVal Dgv As DataGridView) As DataTable
        Dim Tb As New DataTable("VatTbl")
        Tb.Columns.Add("AccNo", GetType(String)) : Tb.Columns.Add("AccName", GetType(String)) : Tb.Columns.Add("Amount", GetType(Double))
        For Each Row As DataGridViewRow In Dgv.Rows
            If Row.IsNewRow Then Continue For
            If Trim("" & Row.Cells(1).Value) = "" Or Trim("" & Row.Cells(34).Value) = "" Or Val(Replace("" & Row.Cells(32).Value, ",", "")) = 0 Then Continue For
            Dim Found() As DataRow = Tb.Select("AccNo = '" & Replace(Trim(Row.Cells(34).Value), "'", "''") & "'")
            If Found.Length = 0 Then
                Tb.Rows.Add(Trim(Row.Cells(34).Value), Trim("" & Row.Cells(35).Value), Val(Replace(Row.Cells(32).Value, ",", "")))
            Else
                Found(0).Item("Amount") = Found(0).Item("Amount") + Val(Replace(Row.Cells(32).Value, ",", ""))
            End If
        Next
        Return Tb
    End Function

    ''' <summary>
    ''' The number shown in an invoice total field ("1,234.50" gives 1234.5, blank gives 0).
    ''' </summary>
    Public Function INV_NUM(ByVal TText As String) As Double
        Return Val(Replace(Trim("" & TText), ",", ""))
    End Function

End Module
