' Loads the item lines of one stored document from the branch's SecPurInv table into the grid DGV1
' and its four header text boxes, loads the form's message list, and switches the editing controls
' between read-only and editable. Fill_Grid reads BTN_STAT to decide which combo box supplies the
' document number, so that flag must be set before it runs. LOCK_OBJECTS and UNLOCK_OBJECTS act on
' the same controls in opposite directions. Each routine catches its own exceptions and passes
' them to ERROR_CODE, so callers never see a failure.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Partial Public Class Form18
    Inherits System.Windows.Forms.Form

#Region "Sub Programs"
    ''' <summary>
    ''' Reads every line of the chosen document, sorted by Dnum, and writes line X of the result
    ''' into grid row X, columns 0 to 38. The header boxes are filled from the first line only.
    ''' </summary>
    Private Sub Fill_Grid()
        Try
            Dim CnNW As New OleDbConnection
            Dim RsNw As New OleDbDataAdapter
            Dim RS4 As New DataTable
            ' The adapter is built on this closed connection, so Fill opens it for the read and
            ' closes it again afterwards.
            CnNW = New OleDbConnection(SqlProviderStr)

            ' The two blocks are complementary, so exactly one of them builds the adapter. Both
            ' run the same query and differ only in where Onumber comes from: CombNoCopy01 when
            ' BTN_STAT is 1, otherwise CombNo. The table name is SecPurInv with Brn_NO appended,
            ' and OriFTYPE is fixed at '033'.
            If Not (BTN_STAT = 1) Then
                RsNw = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM SecPurInv" & Brn_NO & " WHERE OriFTYPE = '033' And FTYPE = ? AND  Onumber= ? ORDER BY Dnum ASC", CnNW)
                ' OLE DB binds "?" markers by position, not by name, so these two AddWithValue
                ' calls must stay in query order: FTYPE from the form's trimmed Tag first, then
                ' Onumber.
                RsNw.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
                RsNw.SelectCommand.Parameters.AddWithValue("?", CombNo.Text)
            End If
            If BTN_STAT = 1 Then
                RsNw = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM SecPurInv" & Brn_NO & " WHERE  OriFTYPE = '033' And FTYPE = ? AND  Onumber= ? ORDER BY Dnum ASC", CnNW)
                RsNw.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
                RsNw.SelectCommand.Parameters.AddWithValue("?", CombNoCopy01.Text)
            End If
            ' A fresh table is used on every call, so rows from an earlier fill cannot mix with
            ' the new ones.
            RS4 = New DataTable("CustTbl")
            RsNw.Fill(RS4)
            ' Clearing and then setting one row drops the lines of a previously shown document. If
            ' the query returns nothing, the grid keeps one empty row and the notes and reference
            ' boxes are emptied.
            DGV1.Rows.Clear()
            DGV1.RowCount = 1
            If RS4.Rows.Count > 0 Then
                ' The grid's new-row placeholder is counted in RowCount, and under Mono values set
                ' on it are not kept, so it comes on top of one row per line.
                DGV1.RowCount = RS4.Rows.Count + If(DGV1.AllowUserToAddRows, 1, 0)
                For X = 0 To RS4.Rows.Count - 1
                    ' The four header fields are taken once, from the first line, because the
                    ' query returns the same document's lines and only row 0 is read for them.
                    If X = 0 Then
                        ' Each field uses the same pattern. A DBNull value's ToString gives an
                        ' empty string, so null and blank database values both take the Else
                        ' branch.
                        If Not Trim(RS4.Rows(X).Item("DocNotes").ToString) = "" Then
                            TxtNotes.Text = Trim(RS4.Rows(X).Item("DocNotes").ToString)
                        Else
                            TxtNotes.Text = ""
                        End If
                        If Not Trim(RS4.Rows(X).Item("DocRef").ToString) = "" Then
                            TxtRef.Text = Trim(RS4.Rows(X).Item("DocRef").ToString)
                        Else
                            TxtRef.Text = ""
                        End If
                        If Not Trim(RS4.Rows(X).Item("GDocNotes").ToString) = "" Then
                            TxtEntryData.Text = Trim(RS4.Rows(X).Item("GDocNotes").ToString)
                        Else
                            TxtEntryData.Text = ""
                        End If
                        If Not Trim(RS4.Rows(X).Item("GDocRef").ToString) = "" Then
                            TxtIvtName.Text = Trim(RS4.Rows(X).Item("GDocRef").ToString)
                        Else
                            TxtIvtName.Text = ""
                        End If
                    End If
                    ' Column 0 holds a 1-based line counter rather than the stored Dnum. For
                    ' example, X = 0 shows 1 and X = 4 shows 5.
                    DGV1.Rows(X).Cells(0).Value = (X + 1)
                    If Not Trim(RS4.Rows(X).Item("ItmNo").ToString) = "" Then
                        DGV1.Rows(X).Cells(1).Value = Trim(RS4.Rows(X).Item("ItmNo").ToString)
                    Else
                        DGV1.Rows(X).Cells(1).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmName1").ToString) = "" Then
                        DGV1.Rows(X).Cells(2).Value = Trim(RS4.Rows(X).Item("ItmName1").ToString)
                    Else
                        DGV1.Rows(X).Cells(2).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmName2").ToString) = "" Then
                        DGV1.Rows(X).Cells(3).Value = Trim(RS4.Rows(X).Item("ItmName2").ToString)
                    Else
                        DGV1.Rows(X).Cells(3).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmName3").ToString) = "" Then
                        DGV1.Rows(X).Cells(4).Value = Trim(RS4.Rows(X).Item("ItmName3").ToString)
                    Else
                        DGV1.Rows(X).Cells(4).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("UNITName").ToString) = "" Then
                        DGV1.Rows(X).Cells(5).Value = Trim(RS4.Rows(X).Item("UNITName").ToString)
                    Else
                        DGV1.Rows(X).Cells(5).Value = ""
                    End If
                    ' Numeric columns go through FormatNumber with DECIMAL_NO decimal places, so
                    ' the cell holds text. With DECIMAL_NO = 2, a QUAN of 1234.5 shows as
                    ' "1,234.50" under a culture that groups thousands with commas. An empty value
                    ' instead stores the Double 0.0, so code that reads these cells can meet
                    ' either a string or a number.
                    If Not Trim(RS4.Rows(X).Item("QUAN").ToString) = "" Then
                        DGV1.Rows(X).Cells(6).Value = FormatNumber(RS4.Rows(X).Item("QUAN"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(6).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("Price").ToString) = "" Then
                        DGV1.Rows(X).Cells(7).Value = FormatNumber(RS4.Rows(X).Item("Price"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(7).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmDISC").ToString) = "" Then
                        DGV1.Rows(X).Cells(8).Value = FormatNumber(RS4.Rows(X).Item("ItmDISC"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(8).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("AMOUNT").ToString) = "" Then
                        DGV1.Rows(X).Cells(9).Value = FormatNumber(RS4.Rows(X).Item("AMOUNT"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(9).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("CostCenter").ToString) = "" Then
                        DGV1.Rows(X).Cells(10).Value = Trim(RS4.Rows(X).Item("CostCenter").ToString)
                    Else
                        DGV1.Rows(X).Cells(10).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("CurrName").ToString) = "" Then
                        DGV1.Rows(X).Cells(11).Value = Trim(RS4.Rows(X).Item("CurrName").ToString)
                    Else
                        DGV1.Rows(X).Cells(11).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("SarfPrice").ToString) = "" Then
                        DGV1.Rows(X).Cells(12).Value = FormatNumber(RS4.Rows(X).Item("SarfPrice"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(12).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("AMOUNT2").ToString) = "" Then
                        DGV1.Rows(X).Cells(13).Value = FormatNumber(RS4.Rows(X).Item("AMOUNT2"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(13).Value = 0.0
                    End If
                    ' DocNotes and DocRef are also copied onto every line in columns 14 and 15,
                    ' besides being shown once in TxtNotes and TxtRef.
                    If Not Trim(RS4.Rows(X).Item("DocNotes").ToString) = "" Then
                        DGV1.Rows(X).Cells(14).Value = Trim(RS4.Rows(X).Item("DocNotes").ToString)
                    Else
                        DGV1.Rows(X).Cells(14).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("DocRef").ToString) = "" Then
                        DGV1.Rows(X).Cells(15).Value = Trim(RS4.Rows(X).Item("DocRef").ToString)
                    Else
                        DGV1.Rows(X).Cells(15).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("Itmlength").ToString) = "" Then
                        DGV1.Rows(X).Cells(16).Value = FormatNumber(RS4.Rows(X).Item("Itmlength"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(16).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("Itmwidth").ToString) = "" Then
                        DGV1.Rows(X).Cells(17).Value = FormatNumber(RS4.Rows(X).Item("Itmwidth"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(17).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmHight").ToString) = "" Then
                        DGV1.Rows(X).Cells(18).Value = FormatNumber(RS4.Rows(X).Item("ItmHight"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(18).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("Itmweight").ToString) = "" Then
                        DGV1.Rows(X).Cells(19).Value = FormatNumber(RS4.Rows(X).Item("Itmweight"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(19).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("AddQuan").ToString) = "" Then
                        DGV1.Rows(X).Cells(20).Value = FormatNumber(RS4.Rows(X).Item("AddQuan"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(20).Value = 0.0
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmTxt1").ToString) = "" Then
                        DGV1.Rows(X).Cells(21).Value = Trim(RS4.Rows(X).Item("ItmTxt1").ToString)
                    Else
                        DGV1.Rows(X).Cells(21).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmTxt2").ToString) = "" Then
                        DGV1.Rows(X).Cells(22).Value = Trim(RS4.Rows(X).Item("ItmTxt2").ToString)
                    Else
                        DGV1.Rows(X).Cells(22).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmTxt3").ToString) = "" Then
                        DGV1.Rows(X).Cells(23).Value = Trim(RS4.Rows(X).Item("ItmTxt3").ToString)
                    Else
                        DGV1.Rows(X).Cells(23).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmTxt4").ToString) = "" Then
                        DGV1.Rows(X).Cells(24).Value = Trim(RS4.Rows(X).Item("ItmTxt4").ToString)
                    Else
                        DGV1.Rows(X).Cells(24).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("OrderNo").ToString) = "" Then
                        DGV1.Rows(X).Cells(25).Value = Trim(RS4.Rows(X).Item("OrderNo").ToString)
                    Else
                        DGV1.Rows(X).Cells(25).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmShad").ToString) = "" Then
                        DGV1.Rows(X).Cells(26).Value = FormatNumber(RS4.Rows(X).Item("ItmShad"), DECIMAL_NO)
                    Else
                        DGV1.Rows(X).Cells(26).Value = 0.0
                    End If
                    ' EXPDATE is copied as the trimmed text of the stored value, not formatted, so
                    ' its look follows that value's ToString under the current culture.
                    If Not Trim(RS4.Rows(X).Item("EXPDATE").ToString) = "" Then
                        DGV1.Rows(X).Cells(27).Value = Trim(RS4.Rows(X).Item("EXPDATE").ToString)
                    Else
                        DGV1.Rows(X).Cells(27).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("ItmTxt5").ToString) = "" Then
                        DGV1.Rows(X).Cells(28).Value = Trim(RS4.Rows(X).Item("ItmTxt5").ToString)
                    Else
                        DGV1.Rows(X).Cells(28).Value = ""
                    End If
                    ' From column 29 to column 38, the totals, VAT fields and cost are copied as
                    ' raw trimmed text without FormatNumber. An empty value here gives "" rather
                    ' than 0.0.
                    If Not Trim(RS4.Rows(X).Item("totAmntBfDisc").ToString) = "" Then
                        DGV1.Rows(X).Cells(29).Value = Trim(RS4.Rows(X).Item("totAmntBfDisc").ToString)
                    Else
                        DGV1.Rows(X).Cells(29).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("ItmDiscAmount").ToString) = "" Then
                        DGV1.Rows(X).Cells(30).Value = Trim(RS4.Rows(X).Item("ItmDiscAmount").ToString)
                    Else
                        DGV1.Rows(X).Cells(30).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("VatPer").ToString) = "" Then
                        DGV1.Rows(X).Cells(31).Value = Trim(RS4.Rows(X).Item("VatPer").ToString)
                    Else
                        DGV1.Rows(X).Cells(31).Value = ""
                    End If
                    If Not Trim(RS4.Rows(X).Item("VatAmnt").ToString) = "" Then
                        DGV1.Rows(X).Cells(32).Value = Trim(RS4.Rows(X).Item("VatAmnt").ToString)
                    Else
                        DGV1.Rows(X).Cells(32).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("TotAmntAfVat").ToString) = "" Then
                        DGV1.Rows(X).Cells(33).Value = Trim(RS4.Rows(X).Item("TotAmntAfVat").ToString)
                    Else
                        DGV1.Rows(X).Cells(33).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("VatAccNo").ToString) = "" Then
                        DGV1.Rows(X).Cells(34).Value = Trim(RS4.Rows(X).Item("VatAccNo").ToString)
                    Else
                        DGV1.Rows(X).Cells(34).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("VatAccNAme").ToString) = "" Then
                        DGV1.Rows(X).Cells(35).Value = Trim(RS4.Rows(X).Item("VatAccNAme").ToString)
                    Else
                        DGV1.Rows(X).Cells(35).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("VatClassNo").ToString) = "" Then
                        DGV1.Rows(X).Cells(36).Value = Trim(RS4.Rows(X).Item("VatClassNo").ToString)
                    Else
                        DGV1.Rows(X).Cells(36).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("VatClassName").ToString) = "" Then
                        DGV1.Rows(X).Cells(37).Value = Trim(RS4.Rows(X).Item("VatClassName").ToString)
                    Else
                        DGV1.Rows(X).Cells(37).Value = ""
                    End If

                    If Not Trim(RS4.Rows(X).Item("ItmCost").ToString) = "" Then
                        DGV1.Rows(X).Cells(38).Value = Trim(RS4.Rows(X).Item("ItmCost").ToString)
                    Else
                        DGV1.Rows(X).Cells(38).Value = ""
                    End If

                Next
            Else
                ' With no matching lines, the header boxes are emptied so that text from a
                ' previously shown document does not remain.
                TxtNotes.Text = ""
                TxtRef.Text = ""
                TxtEntryData.Text = ""
                TxtIvtName.Text = ""
            End If
            ' Cleanup runs only on the success path. It empties the local table, disposes the
            ' adapter and closes the connection.
            RS4.Clear()
            RsNw.Dispose()
            CnNW.Close()
        Catch ex As Exception
            ' The stack trace is built with file information so the text handed to ERROR_CODE can
            ' carry a line number.
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reloads MSGS18 from DesIvt.MDB under DES_PATH, using the DesIvt rows whose TASK is '900',
    ''' ordered by IndxNO. "PIC" and "ObjNotes" are passed to GFilListStrngForMsgs as the column
    ''' names for the list.
    ''' </summary>
    Private Sub msges()
        Try
            ' The old list is cleared before the call that returns the new one. If that call
            ' throws, the assignment never happens and MSGS18 stays as the emptied old list.
            MSGS18.Clear()
            MSGS18 = GFilListStrngForMsgs(DES_PATH & "\DesIvt.MDB", " DesIvt", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesIvt WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
        Catch ex As Exception
            ' Errors are reported in the same way as in Fill_Grid, with this method's name.
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into view-only mode. TXTNO, TxtNotes, TxtRef and TxtInvCost become read-only,
    ''' and CombNo and the grid are disabled.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            ' The guarded assignments write a property only when it is not already in the target
            ' state, so repeated calls leave the controls unchanged.
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            TxtNotes.ReadOnly = True
            TxtNotes.ReadOnly = True
            ' Disabling the grid blocks both editing and selection in it, not just typing in its
            ' cells.
            If DGV1.Enabled = True Then DGV1.Enabled = False
            TxtRef.ReadOnly = True
            TxtInvCost.ReadOnly = True
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ' Errors are logged through ERROR_CODE with the same arguments as in the other
            ' routines.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reverses LOCK_OBJECTS for TXTNO, CombNo, TxtNotes, the grid and TxtRef. TxtInvCost is not
    ''' touched here, so it stays read-only once LOCK_OBJECTS has run.
    ''' </summary>
    Private Sub UNLOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
            ' Re-enabling CombNo lets the user pick another document number again. That number is
            ' what Fill_Grid reads when BTN_STAT is not 1.
            If CombNo.Enabled = False Then CombNo.Enabled = True
            TxtNotes.ReadOnly = False
            TxtNotes.ReadOnly = False
            If DGV1.Enabled = False Then DGV1.Enabled = True
            TxtRef.ReadOnly = False
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ' Errors are passed to ERROR_CODE in the same form as in the other routines of this
            ' file.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region


End Class
