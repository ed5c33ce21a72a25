Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the local transfer document (029) shown: its lines go out of the location into
    ''' SecSalInv through SAVE_Itm01 (OriFTYPE '029', FTYPE the form's Tag, ONUMBER, CODE2 the
    ''' location, InOutCase 1) with their stock effect, each carrying the notes and reference
    ''' (GDocNotes, GDocRef), cost centre (GCostCenter), salesman (SELLER), the receiving store
    ''' (BANK_NAME), the receiving side's number (INVOICE_NO) and the customer (FCODE, FNAME).
    ''' The same lines then come into the receiving store, another warehouse of the branch, as on
    ''' an incoming document: into SecPurInv (CODE2 that store, ONUMBER its own serial, INVOICE_NO
    ''' this number, InOutCase 0) through SAVE_Itm01 with WrHouse_NO set to that store meanwhile.
    ''' In edit mode the stored document is removed first, as BtnDelete does (DelTransferIn,
    ''' DELETE_INV).
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            Dim TStore As String = StoreNo(CmbStorName.Text)
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Or TStore = "" Or TStore = Trim(WrHouse_NO) Then
                MsgBox(MSGS29(10), MsgBoxStyle.Critical, MSGS29(7))
                Exit Sub
            End If
            If BTN_STAT = 1 Then
                If vou_DUPLICATE_NO(" SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSGS29(10), MsgBoxStyle.Critical, MSGS29(7))
                    TXTNO.Text = SERIAL_VOU("SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            Else
                DelTransferIn(DocNo)
                DELETE_INV("SecSalInv" & Brn_NO, "029", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            Dim InNo As Integer = Val(SERIAL_VOU("SecPurInv" & Brn_NO & " ", "029", Trim(Me.Tag), "4" & TStore))
            Dim FDate As Date = DateValue(MskFDATE.Text)
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "029", Trim(Me.Tag), "", "SecSalInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       "", Trim(CmbCostCenter.Text), 0, "", Trim(CmbStorName.Text), Trim(CmbSalesMan.Text), "", InNo,
                       EstDate, EstTime, Now.Date, Now, 0, USERNO, USERNAME, Val(LOC_TYPE), 1, Trim(Me.Text),
                       Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), "", "", "", "", DTPFTime.Value)
            Dim TSource As String = WrHouse_NO
            Try
                WrHouse_NO = TStore
                SAVE_Itm01(DGV1, "029", Trim(Me.Tag), "", "SecPurInv" & Brn_NO, InNo, "4" & TStore, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                           "", Trim(CmbCostCenter.Text), 0, "", Trim(CmbStorName.Text), Trim(CmbSalesMan.Text), "", DocNo,
                           EstDate, EstTime, Now.Date, Now, 0, USERNO, USERNAME, Val(LOC_TYPE), 0, Trim(Me.Text),
                           Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), "", "", "", "", DTPFTime.Value)
            Finally
                WrHouse_NO = TSource
            End Try
            SmethngChnged73 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The number (Wshow CODE) of the branch's warehouse of this name, "" when there is none.
    ''' </summary>
    Private Function StoreNo(ByVal TName As String) As String
        If Trim(TName) = "" Then Return ""
        Dim Tb As DataTable = Qry("SELECT CODE FROM Wshow WHERE FTYPE = '4' And BRAN = ? And NAME = ?", Trim(Brn_NO), Trim(TName))
        If Tb.Rows.Count = 0 Then Return ""
        Return Trim(Tb.Rows(0).Item("CODE").ToString)
    End Function

    ''' <summary>
    ''' Takes back the receiving side of stored transfer DocNo: its lines in SecPurInv at the
    ''' receiving store (BANK_NAME of the transfer's rows, under the number they keep in
    ''' INVOICE_NO) are deleted and their quantities taken out of that store again, as an incoming
    ''' document is deleted (DELETE_INV).
    ''' </summary>
    Private Sub DelTransferIn(ByVal DocNo As Integer)
        Dim Tb As DataTable = Qry("SELECT BANK_NAME , INVOICE_NO FROM SecSalInv" & Brn_NO & " WHERE OriFTYPE = '029' And FTYPE = ? And ONUMBER = ? And CODE2 = ?", Trim(Me.Tag), DocNo, Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
        If Tb.Rows.Count = 0 Then Exit Sub
        Dim TStore As String = StoreNo(Tb.Rows(0).Item("BANK_NAME").ToString)
        Dim InNo As Integer = Val(Tb.Rows(0).Item("INVOICE_NO").ToString)
        If TStore = "" Or InNo <= 0 Then Exit Sub
        Dim TSource As String = WrHouse_NO
        Try
            WrHouse_NO = TStore
            DELETE_INV("SecPurInv" & Brn_NO, "029", Trim(Me.Tag), InNo, "4" & TStore, 0)
        Finally
            WrHouse_NO = TSource
        End Try
    End Sub

End Class
