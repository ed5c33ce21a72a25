Imports System.Data.OleDb

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the stocktake document (033) shown: its lines go to SecPurInv through SAVE_Itm01
    ''' (OriFTYPE '033', FTYPE the form's Tag, ONUMBER, CODE2 the location), in the columns
    ''' Fill_Grid reads back, moving no stock (location 0: a count changes the stock only when it is
    ''' applied, Form84); the document notes and reference
    ''' ride on every row (GDocNotes from TxtEntryData, GDocRef from TxtIvtName) and TxtNotes and
    ''' TxtRef fill the lines' own notes and reference where those are blank. In edit mode the
    ''' stored document is removed first, as BtnDelete does (DELETE_INV).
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
                If vou_DUPLICATE_NO(" SecPurInv" & Brn_NO & " ", "033", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                    TXTNO.Text = SERIAL_VOU("SecPurInv" & Brn_NO & " ", "033", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            Else
                DELETE_INV("SecPurInv" & Brn_NO, "033", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            Dim FDate As Date = DateValue(MskFDATE.Text)
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "033", Trim(Me.Tag), "", "SecPurInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       "", "", 0, "", "", "", "", 0, EstDate, EstTime, Now.Date, Now, 0, USERNO, USERNAME, 0, 1, Trim(Me.Text),
                       Trim(TxtEntryData.Text), Trim(TxtIvtName.Text), "", "", "", "", "", "", DTPFTime.Value)
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            For Each Fld As String() In {New String() {"DocNotes", Trim(TxtNotes.Text)}, New String() {"DocRef", Trim(TxtRef.Text)}}
                Dim Cmd As New OleDbCommand("UPDATE SecPurInv" & Brn_NO & " SET " & Fld(0) & " = ? WHERE OriFTYPE = '033' And FTYPE = ? And ONUMBER = ? And CODE2 = ? And (" & Fld(0) & " = '' Or " & Fld(0) & " Is Null)", Conn)
                Cmd.Parameters.AddWithValue("?", Fld(1))
                Cmd.Parameters.AddWithValue("?", Trim(Me.Tag))
                Cmd.Parameters.AddWithValue("?", DocNo)
                Cmd.Parameters.AddWithValue("?", TLoc)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
            Next
            Conn.Close()
            SmethngChnged18 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
