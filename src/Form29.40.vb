Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the local transfer document (029) shown: its lines go out of the location into
    ''' SecSalInv through SAVE_Itm01 (OriFTYPE '029', FTYPE the form's Tag, ONUMBER, CODE2 the
    ''' location, InOutCase 1) with their stock effect, each carrying the notes and reference
    ''' (GDocNotes, GDocRef), cost centre (GCostCenter), salesman (SELLER), the receiving store
    ''' (BANK_NAME) and the customer (FCODE, FNAME). In edit mode the stored document is removed
    ''' first, as BtnDelete does (DELETE_INV).
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Then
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
                DELETE_INV("SecSalInv" & Brn_NO, "029", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            Dim FDate As Date = DateValue(MskFDATE.Text)
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "029", Trim(Me.Tag), "", "SecSalInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       "", Trim(CmbCostCenter.Text), 0, "", Trim(CmbStorName.Text), Trim(CmbSalesMan.Text), "", 0,
                       EstDate, EstTime, Now.Date, Now, 0, USERNO, USERNAME, Val(LOC_TYPE), 1, Trim(Me.Text),
                       Trim(TxtNotes.Text), Trim(TxtRef.Text), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), "", "", "", "", DTPFTime.Value)
            SmethngChnged73 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
