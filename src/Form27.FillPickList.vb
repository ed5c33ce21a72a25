Imports System.Data.OleDb

Partial Public Class Form27
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the pick list for the calling screen's code (form27list), in the columns Form27_Load
    ''' made and B3_Click copies back: cost centres (code, name, English name); the vouchers of
    ''' Vou (number, date, amount) for journal 018, receipts 055/056 and payments 066/067; the cars
    ''' (number, kind, plate, chassis, owner, mobile, year, ownership); the units of the item in the
    ''' caller's current row (unit in column 1, its package in column 2); the documents of a type
    ''' (number, customer, amount, date) from their line table; maintenance orders and car
    ''' receptions and periodic maintenance cards (number first); credit invoices with paid and remaining. Column 0 is a running
    ''' number unless the list's number is picked from it.
    ''' </summary>
    Private Sub FILL_LIST()
        ' An exception, such as one from a query or from late binding on the caller form, goes to
        ' the handler before the copy loop runs, so the grid keeps the placeholder rows
        ' Form27_Load created.
        Try
            ' A code that matches no Case, such as 9101 or 2001, adds nothing to Rows, and the
            ' grid then shows one blank row.
            Dim TCode As Integer = Val(form27list)
            ' TLoc is the location type followed by its number. The document queries compare it
            ' with CODE2, so they list only the current location's rows; the cost-centre, car and
            ' credit-invoice queries do not use it.
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            ' Each case only appends object arrays here. The copy loop at the end is shared, so a
            ' new case needs only its query and the order of its values.
            Dim Rows As New List(Of Object())
            Select Case TCode
                Case 4, 6003, 6004, 3204, 6903, 6904, 7003, 7004, 7103, 7104, 7203, 7204, 7303, 7304, 7403, 7404, 7503, 7504, 7603, 7604, 7703, 7704, 7803, 7804, 7903, 7904, 3804, 3904
                    ' Only cost centres with DSECONDRY = 0 are listed, sorted by code.
                    For Each R As DataRow In Qry("SELECT DCODE1 , DNAME , DNAME2 FROM costCOD WHERE DSECONDRY = 0 ORDER BY DCODE1").Rows
                        ' Rows.Count is read before Add, so the running number starts at 1 and
                        ' grows by one for each row.
                        Rows.Add({Rows.Count + 1, R(0).ToString, R(1).ToString, R(2).ToString})
                    Next
                Case 401, 402, 1201, 1202, 1301, 1302, 3801, 3802, 3901, 3902
                    ' The nested If picks the voucher type by range. 401 is below 500 and gives
                    ' "018". 1201 is below 1300 and gives "055". 1301 is below 3000 and gives
                    ' "066". 3801 is below 3900 and gives "056". 3901 gives "067".
                    Dim TOri As String = If(TCode < 500, "018", If(TCode < 1300, "055", If(TCode < 3000, "066", If(TCode < 3900, "056", "067"))))
                    ' Grouping by number and date gives one row per voucher, and lines with an
                    ' empty FCODE add 0 to the total. TOri and TLoc are passed in the order of the
                    ' two ? marks.
                    For Each R As DataRow In Qry("SELECT ONUMBER , FDATE , SUM(CASE WHEN FCODE <> '' THEN AMOUNT ELSE 0 END) AS TotAmnt FROM Vou" & Brn_NO & " WHERE OriFTYPE = ? AND CODE2 = ? GROUP BY ONUMBER , FDATE ORDER BY ONUMBER", TOri, TLoc).Rows
                        ' A null total becomes an empty string, which Val reads as 0, so it shows
                        ' as zero formatted to DECIMAL_NO places.
                        Rows.Add({Rows.Count + 1, R(0).ToString, Date27(R(1)), FormatNumber(Val(R(2).ToString), DECIMAL_NO)})
                    Next
                Case 8901, 2002, 2502, 4804, 4904, 4905, 5204, 5404
                    ' Every value goes through Col27, so a car table that lacks one of these
                    ' columns shows an empty cell instead of throwing. The number comes from
                    ' DocNo, or from DNUM when there is no DocNo.
                    For Each R As DataRow In Qry("SELECT * FROM DefCars" & Trim(Brn_NO) & " ORDER BY DNUM").Rows
                        Rows.Add({Rows.Count + 1, Col27(R, "DocNo", "DNUM"), Col27(R, "CarType"), Col27(R, "CarLwhaNo"), Col27(R, "CarVehicleNo"), Col27(R, "OwnerName"),
                                  Col27(R, "OwnerMobile"), Col27(R, "CarYear"), Col27(R, "OwnerType")})
                    Next
                Case 6002, 6902, 7002, 7102, 7202, 7402, 7502, 7602, 7702, 7802, 7902, 1802
                    ' The caller form is found by name from the code's leading digits. 6002 \ 100
                    ' = 60 gives "form60", and 1802 gives "form18". If that form is not open, the
                    ' list stays empty.
                    Dim Caller As Object = Application.OpenForms("form" & (TCode \ 100))
                    If Caller Is Nothing Then Exit Select
                    ' Caller is typed Object, so DGV1 is reached by late binding. QS_ROWNO picks
                    ' the caller's row, and & "" turns an empty cell into "" before the lookup.
                    Dim ItmNo As String = Trim(Caller.DGV1.Rows(QS_ROWNO).Cells(1).Value & "")
                    Dim Itm As DataTable = Qry("SELECT * FROM Itms" & Brn_NO & " WHERE ItmNo = ?", ItmNo)
                    If Itm.Rows.Count > 0 Then
                        ' Up to five unit slots are read, and a slot with a blank name is skipped.
                        ' Column 0 holds the slot number, so units in slots 1 and 3 show as 1 and
                        ' 3.
                        For U As Integer = 1 To 5
                            If Trim(Col27(Itm.Rows(0), "ItmUnit" & U)) <> "" Then Rows.Add({U, Trim(Col27(Itm.Rows(0), "ItmUnit" & U)), Col27(Itm.Rows(0), "ItmUnitF" & U)})
                        Next
                    End If
                Case 6010, 6011, 6910, 6911, 7010, 7011, 7110, 7111, 7210, 7211, 7310, 7311, 7410, 7411, 7510, 7511, 7610, 7611, 7710, 7711, 7810, 7811, 7910, 7911, 1810, 1811
                    ' 7711 is looked up as 7710, so both codes list the same document type.
                    Dim TOri As String = Get27Docno(If(TCode = 7711, 7710, TCode))
                    ' And binds tighter than Or, so the test is (11 to 14) or "052" or "031".
                    ' "012" gives PurInv, "033" gives SecPurInv, and another code such as "001"
                    ' gives SalInv, each with the branch number appended.
                    Dim TTbl As String = If(TOri = "033", "SecPurInv", If(Val(TOri) >= 11 And Val(TOri) <= 14 Or TOri = "052" Or TOri = "031", "PurInv", "SalInv")) & Brn_NO
                    Dim Cust As New Dictionary(Of String, String)
                    ' Customer names come only from each voucher's line with VouArrangeNo '1'. If
                    ' a number repeats, the later name replaces the earlier one.
                    For Each R As DataRow In Qry("SELECT ONUMBER , FNAME FROM Vou" & Brn_NO & " WHERE OriFTYPE = ? AND CODE2 = ? AND VouArrangeNo = '1'", TOri, TLoc).Rows
                        Cust(R(0).ToString) = Trim(R(1).ToString)
                    Next
                    For Each R As DataRow In Qry("SELECT ONUMBER , FDATE , SUM(AMOUNT) AS TotAmnt FROM " & TTbl & " WHERE OriFTYPE = ? AND CODE2 = ? GROUP BY ONUMBER , FDATE ORDER BY ONUMBER", TOri, TLoc).Rows
                        ' A document with no matching voucher gets an empty customer. The amount
                        ' goes in column 3 and the date in column 4.
                        Rows.Add({Rows.Count + 1, R(0).ToString, If(Cust.ContainsKey(R(0).ToString), Cust(R(0).ToString), ""), FormatNumber(Val(R(2).ToString), DECIMAL_NO), Date27(R(1))})
                    Next
                Case 5410, 5411, 4910, 4911, 9210
                    ' DISTINCT keeps one row for each combination of these four values, and the
                    ' document number sits in column 0.
                    For Each R As DataRow In Qry("SELECT DISTINCT DocNo , CarLwhano , CustName , CarVehicleNo FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? ORDER BY DocNo", TLoc).Rows
                        Rows.Add({R(0).ToString, R(1).ToString, R(2).ToString, R(3).ToString})
                    Next
                Case 4802, 4803
                    For Each R As DataRow In Qry("SELECT DISTINCT DocNo , CarLwhano , CarVehicleNo FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? ORDER BY DocNo", TLoc).Rows
                        ' The empty string in column 2 keeps CarVehicleNo in column 3.
                        Rows.Add({R(0).ToString, R(1).ToString, "", R(2).ToString})
                    Next
                Case 5202
                    For Each R As DataRow In Qry("SELECT DISTINCT DocNo , CarLwhano , CarVehicleNo FROM RecCar" & Brn_NO & " WHERE CODE2 = ? ORDER BY DocNo", TLoc).Rows
                        Rows.Add({R(0).ToString, R(1).ToString, R(2).ToString, ""})
                    Next
                Case 1204
                    ' This query has no CODE2 filter, so credit invoices from every location are
                    ' listed, with the location code in column 5.
                    For Each R As DataRow In Qry("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '004' AND VouArrangeNo = '1' ORDER BY ONUMBER").Rows
                        ' Paid is read through Col27, so a table without that column counts as
                        ' nothing paid. An amount of 100 with 40 paid shows 60 remaining.
                        Dim Amnt As Double = Val(R("AMOUNT").ToString), Paid As Double = Val(Col27(R, "Paid"))
                        Rows.Add({Trim(R("DocTypeName").ToString), R("ONUMBER").ToString, FormatNumber(Amnt, DECIMAL_NO), FormatNumber(Paid, DECIMAL_NO), FormatNumber(Amnt - Paid, DECIMAL_NO), Trim(R("CODE2").ToString), ""})
                    Next
            End Select
            ' Setting RowCount replaces the placeholder rows, and at least one row is kept, so an
            ' empty list shows a single blank row.
            DGV1.RowCount = Math.Max(Rows.Count, 1)
            For I As Integer = 0 To Rows.Count - 1
                ' Values beyond the grid's column count are dropped, and columns beyond a row's
                ' values keep blank cells.
                For C As Integer = 0 To Math.Min(Rows(I).Length, DGV1.ColumnCount) - 1
                    DGV1.Rows(I).Cells(C).Value = Rows(I)(C)
                Next
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The first of the named columns the row has, as text ("" when it has none of them).
    ''' </summary>
    Private Function Col27(ByVal R As DataRow, ByVal ParamArray Names() As String) As String
        For Each N As String In Names
            ' Names are tried in the order given, so the first one the table has wins.
            If R.Table.Columns.Contains(N) Then Return Trim(R(N).ToString)
        Next
        Return ""
    End Function

    Private Function Date27(ByVal V As Object) As String
        ' Values that read as dates become a two-digit day and month with a four-digit year.
        ' Anything else, including DBNull, is returned as its own text, which for DBNull is empty.
        If IsDate(V) Then Return Format(CDate(V), "dd/MM/yyyy")
        Return V.ToString
    End Function

End Class
