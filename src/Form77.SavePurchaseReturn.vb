Imports System.Data.OleDb

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the credit purchase return (014) shown. Its lines go into PurInv (SAVE_Itm01, one row
    ''' per grid line with an item, the quantities going out of the warehouse's stock). Its journal
    ''' goes into Vou (SAVE_VOU): row 1 the vendor (debit) against the purchases account (credit)
    ''' for the net amount after the invoice discount, carrying the document's totals; then one row
    ''' per VAT account of the lines (INV_VAT_ACCS) against the vendor for the VAT. Each row's
    ''' accounts get their movements (ADD_MOVMENT). The lines' FCODE/TCODE name the same accounts as
    ''' Vou row 1. In edit mode the stored document is removed first as BtnDelete does (DELETE_INV).
    ''' The form then goes back to review mode.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            TOT_DBCR()
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Or Trim(TxtVendorNo.Text) = "" Or Trim(LblPurAccNo.Text) = "" Then
                MsgBox(MSGS77(10), MsgBoxStyle.Critical, MSGS77(0))
                Exit Sub
            End If
            If BTN_STAT = 1 Then
                If vou_DUPLICATE_NO(" PurInv" & Brn_NO & " ", "014", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSGS77(10), MsgBoxStyle.Critical, MSGS77(0))
                    TXTNO.Text = SERIAL_VOU("PurInv" & Brn_NO & " ", "014", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            Else
                DELETE_INV("PurInv" & Brn_NO, "014", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            If Val(TxtGregNo.Text) = 0 Then TxtGregNo.Text = SERIAL_GRegNo()
            Dim FDate As Date = DateValue(MskFDATE.Text)
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "014", Trim(Me.Tag), "", "PurInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       Trim(LblCostCenterNo.Text), Trim(CmbCostCenter.Text), 0, "", "", Trim(CmbSalesMan.Text), Trim(LblSalesManNo.Text), 0,
                       EstDate, EstTime, Now.Date, Now, Val(TxtGregNo.Text), USERNO, USERNAME, Val(LOC_TYPE), 1, Trim(Me.Text),
                       Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(TxtVendorNo.Text), Trim(CmbVendorName.Text), Trim(LblPurAccNo.Text), Trim(CmbPurAcc.Text), "", "", DTPFTime.Value)
            InvVou(DocNo, TLoc, FDate, EstDate, EstTime, "1", Trim(TxtVendorNo.Text), Trim(CmbVendorName.Text), Trim(LblPurAccNo.Text), Trim(CmbPurAcc.Text), INV_NUM(TxtAmntTot.Text))
            Dim Vat As DataTable = INV_VAT_ACCS(DGV1)
            For I As Integer = 0 To Vat.Rows.Count - 1
                InvVou(DocNo, TLoc, FDate, EstDate, EstTime, CStr(I + 2), Trim(TxtVendorNo.Text), Trim(CmbVendorName.Text), Vat.Rows(I).Item("AccNo"), Vat.Rows(I).Item("AccName"), Vat.Rows(I).Item("Amount"))
            Next
            SmethngChnged77 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One Vou row of the document (SAVE_VOU) with the screen's header and totals, and the
    ''' movements of its debit and credit accounts (ADD_MOVMENT).
    ''' </summary>
    Private Sub InvVou(ByVal DocNo As Integer, ByVal TLoc As String, ByVal FDate As Date, ByVal EstDate As Date, ByVal EstTime As Date, ByVal ArrNo As String,
                       ByVal DbAcc As String, ByVal DbName As String, ByVal CrAcc As String, ByVal CrName As String, ByVal Amnt As Double)
        SAVE_VOU("Vou" & Brn_NO, "014", Trim(Me.Tag), DocNo, TLoc, FDate, DbAcc, CrAcc, DbName, CrName,
                 Amnt, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), Trim(TxtNotes.Text), Trim(TxtRef.Text), "", Trim(CmbCostCenter.Text), "", 0, 0, "", FDate, "",
                 Trim(CmbSalesMan.Text), Trim(LblSalesManNo.Text), 0, EstDate, EstTime, Trim(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), Now.Date, Now,
                 Val(TxtGregNo.Text), "", 0, "", "", "", Trim(Me.Text), Trim(CmbCostCenter.Text), Trim(LblCostCenterNo.Text), ArrNo,
                 If(CmbDiscType.SelectedIndex < 0, 0, CmbDiscType.SelectedIndex), INV_NUM(TxtDiscVar.Text), INV_NUM(TxtDiscNet.Text), INV_NUM(TxtDiscTot.Text), INV_NUM(TxtItmTotDisc.Text), INV_NUM(TxtItmQnt.Text), INV_NUM(TxtInvCost.Text),
                 INV_NUM(LblAmontBDisc.Text), INV_NUM(TxtAmntTot.Text), INV_NUM(LblVatAmnt.Text), INV_NUM(LblTotAmntAfVat.Text), INV_NUM(LblAmWithoutDisc.Text), "", "",
                 "", "", "", "", "", Trim(TxtvatNo.Text), "", "", "", "", DTPFTime.Value)
        If Trim(DbAcc) <> "" Then ADD_ACC_MOVMENT(Trim(DbAcc), Amnt, 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
        If Trim(CrAcc) <> "" Then ADD_ACC_MOVMENT(Trim(CrAcc), 0, Amnt, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
    End Sub

End Class
