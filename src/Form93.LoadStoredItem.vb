' Loads one stored item by item number from a per-branch item table and copies its columns into
' this form's text boxes, combo boxes, check boxes, labels, picture box and price grid. The flow
' is: query one row, fill the fixed fields, load the photo, fill both VAT groups, then fill each
' grid row's price from a column whose name is built from that row's cells. Finally the item
' number, the grid and a per-branch .Mdb path go to GetItmOpenBalanceForDgv. It reads the shared
' values SqlProviderStr, Brn_NO, DECIMAL_NO, LANG and DATA_PATH but never sets them. Any exception
' stops the load where it happened and is passed to ERROR_CODE, so controls can end up partly
' filled.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Reflection
Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    '*****************************************************************************************************************************
    '*****************************************************************************************************************************
    Private Sub IMPORTDATA(ByVal I_ImportItmNo As String)
        Try


            ' A blank or all-space item number turns off saving and returns before any database
            ' work, so GetItmOpenBalanceForDgv is not called for it.
            If Trim(I_ImportItmNo) = "" Then
                BtnSave.Enabled = False
                Exit Sub
            End If
            Dim objConnection As New OleDb.OleDbConnection
            Dim MyAdapter As New OleDb.OleDbDataAdapter
            Dim MyDataTable As New DataTable
            objConnection = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is Brn_NO appended to "itms", so each branch value reads its own
            ' table. The item number is not pasted into the SQL text; it goes in through the ?
            ' placeholder.
            MyAdapter = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmNo = ? ", objConnection)
            ' OleDb binds ? placeholders by position, not by name, so the "@ItmNo" name has no
            ' effect. Only the order of added parameters must match the order of the ? marks.
            MyAdapter.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(I_ImportItmNo))
            MyDataTable = New DataTable("CustTbl")
            ' Fill opens the connection itself when it is closed and closes it again afterwards,
            ' so no explicit Open is needed.
            MyAdapter.Fill(MyDataTable)
            ' Only the first row is read. When no row matches, every control keeps its current
            ' content, but the opening-balance call below still runs.
            If MyDataTable.Rows.Count > 0 Then
                ' Every field below but the VAT ones is written only when its column's trimmed text is
                ' non-blank. A DBNull column gives "" and leaves the control holding whatever it showed
                ' before. The VAT fields are written also when blank, so none stays from another item.
                If Trim(MyDataTable.Rows(0)("ItmNo").ToString) <> "" Then TxtCode.Text = Trim(MyDataTable.Rows(0)("ItmNo").ToString)
                ' Unlike the other text fields, the raw column value is assigned here without
                ' Trim.
                If Trim(MyDataTable.Rows(0)("DLevel").ToString) <> "" Then TxtLevel.Text = MyDataTable.Rows(0)("DLevel")
                If Trim(MyDataTable.Rows(0)("ItmName1").ToString) <> "" Then TxtDesc1.Text = Trim(MyDataTable.Rows(0)("ItmName1").ToString)
                If Trim(MyDataTable.Rows(0)("ItmName2").ToString) <> "" Then TxtDesc2.Text = Trim(MyDataTable.Rows(0)("ItmName2").ToString)

                If Trim(MyDataTable.Rows(0)("ItmName3").ToString) <> "" Then TxtDesc3.Text = Trim(MyDataTable.Rows(0)("ItmName3").ToString)

                ' Val turns the stored value into a number, which becomes the list position; for
                ' example "2" selects the third entry. A value outside the list's range throws,
                ' which jumps to the Catch and leaves all later fields unloaded.
                If Trim(MyDataTable.Rows(0)("ItmType").ToString) <> "" Then CmbType.SelectedIndex = Val(MyDataTable.Rows(0)("ItmType"))

                If Trim(MyDataTable.Rows(0)("ItmVendor").ToString) <> "" Then TxtVendor.Text = Trim(MyDataTable.Rows(0)("ItmVendor").ToString)
                ' FormatNumber rounds to DECIMAL_NO decimals and groups digits by the regional
                ' settings; with DECIMAL_NO = 2, 1234.5 shows as "1,234.50". Text that is not
                ' numeric throws and ends the load in the Catch.
                If Trim(MyDataTable.Rows(0)("ItmLimit").ToString) <> "" Then TxtLimit.Text = FormatNumber(MyDataTable.Rows(0)("ItmLimit"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmMax").ToString) <> "" Then TxtMax.Text = FormatNumber(MyDataTable.Rows(0)("ItmMax"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmCPrice").ToString) <> "" Then TxtOpenBalance.Text = FormatNumber(MyDataTable.Rows(0)("ItmCPrice"), DECIMAL_NO)

                If Trim(MyDataTable.Rows(0)("ItmCostWay").ToString) <> "" Then CmbCostWay.SelectedIndex = Val(MyDataTable.Rows(0)("ItmCostWay"))
                If Trim(MyDataTable.Rows(0)("ITmsubitm").ToString) <> "" Then TxtAlter.Text = Trim(MyDataTable.Rows(0)("ITmsubitm").ToString)
                If Trim(MyDataTable.Rows(0)("PDisc").ToString) <> "" Then TxtPDisc.Text = FormatNumber(MyDataTable.Rows(0)("PDisc"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("AmDisc").ToString) <> "" Then TxtAmDisc.Text = FormatNumber(MyDataTable.Rows(0)("AmDisc"), DECIMAL_NO)


                ' Category 1 comes from ItmCat1 when LANG is 0 and from GroupEN when LANG is 1.
                ' Any other LANG value leaves CmbCategory1 unchanged.
                If LANG = 0 Then

                    If Trim(MyDataTable.Rows(0)("ItmCat1").ToString) <> "" Then CmbCategory1.Text = Trim(MyDataTable.Rows(0)("ItmCat1").ToString)
                ElseIf LANG = 1 Then

                    If Trim(MyDataTable.Rows(0)("GroupEN").ToString) <> "" Then CmbCategory1.Text = Trim(MyDataTable.Rows(0)("GroupEN").ToString)
                End If
                If Trim(MyDataTable.Rows(0)("ItmCat2").ToString) <> "" Then CmbCategory2.Text = Trim(MyDataTable.Rows(0)("ItmCat2").ToString)
                If Trim(MyDataTable.Rows(0)("ItmCat3").ToString) <> "" Then CmbCategory3.Text = Trim(MyDataTable.Rows(0)("ItmCat3").ToString)
                If Trim(MyDataTable.Rows(0)("ItmCat4").ToString) <> "" Then CmbCategory4.Text = Trim(MyDataTable.Rows(0)("ItmCat4").ToString)

                ' Any stored number other than zero ticks the box. For example "1" or "-1" gives
                ' True, and "0" gives False; text that Val cannot read as a number counts as 0.
                If Trim(MyDataTable.Rows(0)("ChkU2").ToString) <> "" Then ChkU2.Checked = IIf(Val(MyDataTable.Rows(0)("ChkU2")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkU3").ToString) <> "" Then ChkU3.Checked = IIf(Val(MyDataTable.Rows(0)("ChkU3")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkU4").ToString) <> "" Then ChkU4.Checked = IIf(Val(MyDataTable.Rows(0)("ChkU4")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkU5").ToString) <> "" Then ChkU5.Checked = IIf(Val(MyDataTable.Rows(0)("ChkU5")) = 0, False, True)

                If Trim(MyDataTable.Rows(0)("ItmUNIT1").ToString) <> "" Then CmbU1Name.Text = Trim(MyDataTable.Rows(0)("ItmUNIT1").ToString)
                If Trim(MyDataTable.Rows(0)("ItmUNIT2").ToString) <> "" Then CmbU2Name.Text = Trim(MyDataTable.Rows(0)("ItmUNIT2").ToString)
                If Trim(MyDataTable.Rows(0)("ItmUNIT3").ToString) <> "" Then CmbU3Name.Text = Trim(MyDataTable.Rows(0)("ItmUNIT3").ToString)
                If Trim(MyDataTable.Rows(0)("ItmUNIT4").ToString) <> "" Then CmbU4Name.Text = Trim(MyDataTable.Rows(0)("ItmUNIT4").ToString)
                If Trim(MyDataTable.Rows(0)("ItmUNIT5").ToString) <> "" Then CmbU5Name.Text = Trim(MyDataTable.Rows(0)("ItmUNIT5").ToString)

                If Trim(MyDataTable.Rows(0)("ItmUNITF2").ToString) <> "" Then TxtU2Pack.Text = FormatNumber(MyDataTable.Rows(0)("ItmUNITF2"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmUNITF3").ToString) <> "" Then TxtU3Pack.Text = FormatNumber(MyDataTable.Rows(0)("ItmUNITF3"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmUNITF4").ToString) <> "" Then TxtU4Pack.Text = FormatNumber(MyDataTable.Rows(0)("ItmUNITF4"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmUNITF5").ToString) <> "" Then TxtU5Pack.Text = FormatNumber(MyDataTable.Rows(0)("ItmUNITF5"), DECIMAL_NO)

                If Trim(MyDataTable.Rows(0)("ItmSPRICE1").ToString) <> "" Then TxtU1Price.Text = FormatNumber(MyDataTable.Rows(0)("ItmSPRICE1"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmSPRICE2").ToString) <> "" Then TxtU2Price.Text = FormatNumber(MyDataTable.Rows(0)("ItmSPRICE2"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmSPRICE3").ToString) <> "" Then TxtU3Price.Text = FormatNumber(MyDataTable.Rows(0)("ItmSPRICE3"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmSPRICE4").ToString) <> "" Then TxtU4Price.Text = FormatNumber(MyDataTable.Rows(0)("ItmSPRICE4"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmSPRICE5").ToString) <> "" Then TxtU5Price.Text = FormatNumber(MyDataTable.Rows(0)("ItmSPRICE5"), DECIMAL_NO)

                If Trim(MyDataTable.Rows(0)("ItmLPRICE1").ToString) <> "" Then TxtU1LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ItmLPRICE1"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmLPRICE2").ToString) <> "" Then TxtU2LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ItmLPRICE2"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmLPRICE3").ToString) <> "" Then TxtU3LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ItmLPRICE3"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmLPRICE4").ToString) <> "" Then TxtU4LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ItmLPRICE4"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ItmLPRICE5").ToString) <> "" Then TxtU5LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ItmLPRICE5"), DECIMAL_NO)

                If Trim(MyDataTable.Rows(0)("ItmCode2").ToString) <> "" Then TxtU2Code.Text = Trim(MyDataTable.Rows(0)("ItmCode2").ToString)
                If Trim(MyDataTable.Rows(0)("ItmCode3").ToString) <> "" Then TxtU3Code.Text = Trim(MyDataTable.Rows(0)("ItmCode3").ToString)
                If Trim(MyDataTable.Rows(0)("ItmCode4").ToString) <> "" Then TxtU4Code.Text = Trim(MyDataTable.Rows(0)("ItmCode4").ToString)
                If Trim(MyDataTable.Rows(0)("ItmCode5").ToString) <> "" Then TxtU5Code.Text = Trim(MyDataTable.Rows(0)("ItmCode5").ToString)

                If Trim(MyDataTable.Rows(0)("ISPRICEA").ToString) <> "" Then TxtCat2Price.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICEA"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICEB").ToString) <> "" Then TxtCat3Price.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICEB"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICEC").ToString) <> "" Then TxtCat4Price.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICEC"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICED").ToString) <> "" Then TxtCat5Price.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICED"), DECIMAL_NO)

                If Trim(MyDataTable.Rows(0)("ISPRICE2A").ToString) <> "" Then TxtCat2LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICE2A"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICE2B").ToString) <> "" Then TxtCat3LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICE2B"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICE2C").ToString) <> "" Then TxtCat4LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICE2C"), DECIMAL_NO)
                If Trim(MyDataTable.Rows(0)("ISPRICE2D").ToString) <> "" Then TxtCat5LPrice.Text = FormatNumber(MyDataTable.Rows(0)("ISPRICE2D"), DECIMAL_NO)

                ' The four option flags follow the same zero/non-zero rule as the unit check boxes
                ' above.
                If Trim(MyDataTable.Rows(0)("ChkSeial").ToString) <> "" Then Chk1.Checked = IIf(Val(MyDataTable.Rows(0)("ChkSeial")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkRunNo").ToString) <> "" Then Chk2.Checked = IIf(Val(MyDataTable.Rows(0)("ChkRunNo")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkExp").ToString) <> "" Then Chk3.Checked = IIf(Val(MyDataTable.Rows(0)("ChkExp")) = 0, False, True)
                If Trim(MyDataTable.Rows(0)("ChkDetails").ToString) <> "" Then Chk4.Checked = IIf(Val(MyDataTable.Rows(0)("ChkDetails")) = 0, False, True)


                If Trim(MyDataTable.Rows(0)("ItmParNo").ToString) <> "" Then LblItmParNo.Text = Trim(MyDataTable.Rows(0)("ItmParNo").ToString)
                If Trim(MyDataTable.Rows(0)("ItmParName").ToString) <> "" Then LblItmParName.Text = Trim(MyDataTable.Rows(0)("ItmParName").ToString)

                ' The old picture is cleared before the new one is checked. Without this, an item
                ' with no photo or a missing file would keep showing the previous item's image.
                PIC1.Tag = ""
                ' Image.FromFile keeps its file open while the image lives. Disposing the old
                ' image releases that file before the reference is dropped.
                If PIC1.Image IsNot Nothing Then PIC1.Image.Dispose()
                PIC1.Image = Nothing
                PIC1.Invalidate()
                If Trim(MyDataTable.Rows(0)("PHOTO").ToString) <> "" Then
                    ' The existence check uses the column text as stored, while the load and the
                    ' Tag use the trimmed text.
                    If IO.File.Exists(MyDataTable.Rows(0)("PHOTO").ToString) Then
                        PIC1.Image = System.Drawing.Image.FromFile(Trim(MyDataTable.Rows(0)("PHOTO").ToString))
                        If PIC1.Image IsNot Nothing Then
                            ' Tag holds the photo path only after an image has been loaded, so an
                            ' item without a usable photo leaves Tag as "".
                            PIC1.Tag = Trim(MyDataTable.Rows(0)("PHOTO").ToString)
                        End If
                    End If

                End If


                ' The column value is assigned straight to Checked. A DBNull value cannot convert
                ' to Boolean, so it throws, skips the VAT fields, the grid and the opening
                ' balance, and lands in the Catch.
                ChkRVat.Checked = MyDataTable.Rows(0)("ChkRVat")
                CmbRVatName.Text = Trim(MyDataTable.Rows(0)("VatRName").ToString)
                LblRVatArName.Text = Trim(MyDataTable.Rows(0)("VatRArName").ToString)
                LblRVatEnName.Text = Trim(MyDataTable.Rows(0)("VatREnName").ToString)
                TxtRVatPer.Text = Trim(MyDataTable.Rows(0)("VatRPer").ToString)
                TxtRVatAccNo.Text = Trim(MyDataTable.Rows(0)("VatRAccNo").ToString)
                TxtRVatAccName.Text = Trim(MyDataTable.Rows(0)("VatRAccName").ToString)
                LblVatRNo.Text = Trim(MyDataTable.Rows(0)("VatRNo").ToString)


                ' The purchase-VAT group follows the same pattern as the sales-VAT group above,
                ' including the direct Boolean conversion of its check column.
                ChkPVat.Checked = MyDataTable.Rows(0)("ChkPVat")
                CmbPVatName.Text = Trim(MyDataTable.Rows(0)("VatPName").ToString)
                LblPVatArName.Text = Trim(MyDataTable.Rows(0)("VatPArName").ToString)
                LblPVatEnName.Text = Trim(MyDataTable.Rows(0)("VatPEnName").ToString)
                TxtPVatPer.Text = Trim(MyDataTable.Rows(0)("VatPPer").ToString)

                TxtPVatAccNo.Text = Trim(MyDataTable.Rows(0)("VatPAccNo").ToString)
                TxtPVatAccName.Text = Trim(MyDataTable.Rows(0)("VatPAccName").ToString)
                LblVatPNo.Text = Trim(MyDataTable.Rows(0)("VatPNo").ToString)




                ' Each grid row takes its price from its own column of the item row, so the grid's
                ' rows must already be in place before this runs.
                For R1 As Integer = 0 To DGV1.RowCount - 1
                    ' OrElse short-circuits, so ToString is reached only when the cell holds a
                    ' real value. Rows with an empty cell 1 or cell 6 are skipped and keep their
                    ' current price cell.
                    If Not (DGV1.Rows(R1).Cells(1).Value IsNot Nothing AndAlso DGV1.Rows(R1).Cells(1).Value IsNot DBNull.Value) OrElse String.IsNullOrEmpty(DGV1.Rows(R1).Cells(1).Value.ToString()) Then
                        Continue For
                    End If
                    If Not (DGV1.Rows(R1).Cells(6).Value IsNot Nothing AndAlso DGV1.Rows(R1).Cells(6).Value IsNot DBNull.Value) OrElse String.IsNullOrEmpty(DGV1.Rows(R1).Cells(6).Value.ToString()) Then
                        Continue For
                    End If

                    ' The column name joins "Sal0Price", the trimmed cell 6 text and the trimmed
                    ' cell 1 text. For example, cell 6 = "2" and cell 1 = "3" reads column
                    ' "Sal0Price23". A name that is not in the table throws and ends the loop in
                    ' the Catch.
                    If Trim(MyDataTable.Rows(0)("Sal0Price" & Trim(DGV1.Rows(R1).Cells(6).Value) & Trim(DGV1.Rows(R1).Cells(1).Value)).ToString) <> "" Then

                        DGV1.Rows(R1).Cells(4).Value = FormatNumber(MyDataTable.Rows(0)("Sal0Price" & Trim(DGV1.Rows(R1).Cells(6).Value) & Trim(DGV1.Rows(R1).Cells(1).Value)), DECIMAL_NO)

                    Else
                        ' A blank or DBNull stored price writes 0 into the price cell, so no value
                        ' from the previous item stays in that row.
                        DGV1.Rows(R1).Cells(4).Value = 0

                    End If
                Next

            End If

            ' These clean-up steps run only when no exception occurred. Close on a connection that
            ' Fill already closed has no further effect.
            MyDataTable.Clear()
            MyAdapter.Dispose()
            objConnection.Close()

            ' The path is DATA_PATH, then "\WHS", then Brn_NO, then ".Mdb". This call also runs
            ' when no item row was found, but not when an earlier step threw.
            GetItmOpenBalanceForDgv(DATA_PATH & "\WHS" & Brn_NO & ".Mdb", I_ImportItmNo, DGV1)

        Catch ex As Exception
            ' The StackTrace is built from the caught exception with file information requested,
            ' so its text can include source line positions.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub



End Class
