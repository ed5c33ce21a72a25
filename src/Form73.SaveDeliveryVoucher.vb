Imports System.Data.OleDb

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the delivery voucher (032) shown. Its lines go into SalInv (SAVE_Itm01, one row per
    ''' grid line with an item, the quantities going out of the warehouse's stock). One Vou row
    ''' (VouArrangeNo 1) keeps the document's totals and notes; it names no account and posts
    ''' nothing. The lines' FCODE/FNAME name the party. In edit mode the stored document is removed
    ''' first as BtnDelete does (DELETE_INV). The form then goes back to review mode.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            CalcCostsBeforeSave(DGV1, TxtInvCost)
            TOT_DBCR()
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Or Trim(TxtCustNo.Text) = "" Then
                MsgBox(MSGS73(10), MsgBoxStyle.Critical, MSGS73(0))
                Exit Sub
            End If
            If BTN_STAT = 1 Then
                If vou_DUPLICATE_NO(" SalInv" & Brn_NO & " ", "032", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSGS73(10), MsgBoxStyle.Critical, MSGS73(0))
                    TXTNO.Text = SERIAL_VOU("SalInv" & Brn_NO & " ", "032", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            Else
                DELETE_INV("SalInv" & Brn_NO, "032", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            If Val(TxtGregNo.Text) = 0 Then TxtGregNo.Text = SERIAL_GRegNo()
            Dim FDate As Date = DateValue(MskFDATE.Text)
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "032", Trim(Me.Tag), "", "SalInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       Trim(LblCostCenterNo.Text), Trim(CmbCostCenter.Text), 0, "", "", Trim(CmbSalesMan.Text), Trim(LblSalesManNo.Text), 0,
                       EstDate, EstTime, Now.Date, Now, Val(TxtGregNo.Text), USERNO, USERNAME, Val(LOC_TYPE), 1, Trim(Me.Text),
                       Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), "", "", "", "", DTPFTime.Value)
            InvVou(DocNo, TLoc, FDate, EstDate, EstTime, "1", "", "", "", "", INV_NUM(TxtAmntTot.Text))
            SmethngChnged73 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The document's Vou row (SAVE_VOU) with the screen's header and totals.
    ''' </summary>
    Private Sub InvVou(ByVal DocNo As Integer, ByVal TLoc As String, ByVal FDate As Date, ByVal EstDate As Date, ByVal EstTime As Date, ByVal ArrNo As String,
                       ByVal DbAcc As String, ByVal DbName As String, ByVal CrAcc As String, ByVal CrName As String, ByVal Amnt As Double)
        SAVE_VOU("Vou" & Brn_NO, "032", Trim(Me.Tag), DocNo, TLoc, FDate, DbAcc, CrAcc, DbName, CrName,
                 Amnt, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), Trim(TxtNotes.Text), Trim(TxtRef.Text), "", "", "", 0, 0, "", FDate, "",
                 Trim(CmbSalesMan.Text), Trim(LblSalesManNo.Text), 0, EstDate, EstTime, Trim(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), Now.Date, Now,
                 Val(TxtGregNo.Text), "", 0, "", "", "", Trim(Me.Text), Trim(CmbCostCenter.Text), Trim(LblCostCenterNo.Text), ArrNo,
                 0, 0, 0, 0, 0, INV_NUM(TxtItmQnt.Text), INV_NUM(TxtInvCost.Text),
                 INV_NUM(LblAmontBDisc.Text), INV_NUM(TxtAmntTot.Text), 0, INV_NUM(TxtAmntTot.Text), INV_NUM(LblAmWithoutDisc.Text), "", "",
                 "", "", "", "", "", "", "", "", "", "", DTPFTime.Value)
    End Sub

End Class
