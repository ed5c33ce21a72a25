Imports System.Data.OleDb

''' <summary>
''' Item movement statement (menu "كشف الحركة لصنف"). ItmStatmentReport lists an item's
''' movements (SalInv, PurInv, SecSalInv and SecPurInv of the branch, InOutCase 0 in / 1 out) in the chosen warehouses and
''' showrooms after their opening quantities (OpenQnt columns of the Whs table), and returns the
''' closing quantity; Form84 calls it for the book balance of a stock count. Form45 (code 6501)
''' returns a picked item into CombItmname and TxtItmNo.
''' </summary>
Public Class Form65
    Dim ItmTbl As New DataTable

    Private Sub Form65_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                ' The title is replaced only when it is blank or still the Arabic default, so a
                ' title set by the caller is kept.
                If Trim(Me.Text) = "" Or Me.Text = "كشف الحركة لصنف" Then Me.Text = "Item movement"
                GRB1.Text = "Item"
                Lbl1.Text = "Item No."
                GRB2.Text = "Period"
                RDALL.Text = "Full period"
                RdInd.Text = "Period"
                Lbl2.Text = "From"
                Lbl3.Text = "To"
                ChkAllLocs.Text = "All warehouses and showrooms"
                GRB3.Text = "Warehouses and showrooms"
                BtnShow.Text = "Show movement"
                BtnExit.Text = "Exit"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
            End If
            ' Both CombItmname and TxtItmNo look items up in ItmTbl, so it is filled before any
            ' item can be picked.
            FillItmList()
            FillGrbWithLocsAsChk(GRB3, False, True, True)
            ' Through ChkAllLocs_CheckedChanged this ticks every location box.
            ChkAllLocs.Checked = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form65_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub FillItmList()
        Dim Cn As New OleDbConnection(SqlProviderStr)
        Dim Da As New OleDbDataAdapter("SELECT ItmNo , ItmName1 FROM Itms" & Brn_NO & " ORDER BY ItmNo ", Cn)
        ' A new table each time stops old rows piling up. The combo is cleared and refilled in the
        ' same order, so its indexes stay aligned with the rows.
        ItmTbl = New DataTable("ItmTbl")
        Da.Fill(ItmTbl)
        Da.Dispose()
        Cn.Close()
        CombItmname.Items.Clear()
        For I As Integer = 0 To ItmTbl.Rows.Count - 1
            CombItmname.Items.Add(ItmTbl.Rows(I).Item("ItmName1").ToString)
        Next
    End Sub

    Private Sub CombItmname_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CombItmname.SelectedIndexChanged
        ' Guards against index -1, which occurs when nothing in the list is selected.
        If CombItmname.SelectedIndex >= 0 And CombItmname.SelectedIndex < ItmTbl.Rows.Count Then
            TxtItmNo.Text = ItmTbl.Rows(CombItmname.SelectedIndex).Item("ItmNo").ToString
        End If
    End Sub

    Private Sub TxtItmNo_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtItmNo.Leave
        If Trim(TxtItmNo.Text) = "" Then Exit Sub
        For I As Integer = 0 To ItmTbl.Rows.Count - 1
            ' Numbers are compared after trimming. An unknown number leaves the name box as it
            ' was.
            If Trim(ItmTbl.Rows(I).Item("ItmNo").ToString) = Trim(TxtItmNo.Text) Then
                CombItmname.Text = ItmTbl.Rows(I).Item("ItmName1").ToString
                Exit Sub
            End If
        Next
    End Sub

    Private Sub BtnItmSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnItmSearch.Click
        Try
            form6list = 6501
            Form45.searchTxt.Text = ""
            Form45.searchTxt.Focus()
            Form45.searchTxt.Select()
            ' Both the main window and this form's parent are disabled while Form45 is open, so
            ' the search must be finished first.
            MDIParent1.Enabled = False
            Form45.Show()
            If Me.MdiParent IsNot Nothing Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub RDALL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RDALL.CheckedChanged, RdInd.CheckedChanged
        ' One handler serves both buttons. For the full period the dates are cleared so no earlier
        ' range is left behind.
        If RDALL.Checked = True Then
            MskFrom.Enabled = False
            MskTo.Enabled = False
            MskFrom.Text = ""
            MskTo.Text = ""
        ElseIf RdInd.Checked = True Then
            MskFrom.Enabled = True
            MskTo.Enabled = True
            ' A chosen period starts as today to today.
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            MskFrom.Focus()
        End If
    End Sub

    Private Sub ChkAllLocs_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkAllLocs.CheckedChanged
        For Each RdBtn As Control In GRB3.Controls
            ' Unlike the one-way tick in the stock count, clearing this box clears every location
            ' box too.
            If TypeOf RdBtn Is CheckBox Then CType(RdBtn, CheckBox).Checked = ChkAllLocs.Checked
        Next
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click
        Try
            Dim StrE As String = ""
            ' Problems are gathered in StrE so that one message lists all of them.
            If Trim(TxtItmNo.Text) = "" Then StrE = StrE & " يجب اختيار الصنف .. Choose the item " & vbCrLf
            If RdInd.Checked = True Then
                If IsDate(MskFrom.Text) = False Then StrE = StrE & " التاكد من تاريخ البداية .. Check the start date" & vbCrLf
                If IsDate(MskTo.Text) = False Then StrE = StrE & " التاكد من تاريخ النهاية .. Check the End date" & vbCrLf
            End If
            Dim TCenters As New List(Of String)
            For Each RdBtn As Control In GRB3.Controls
                If TypeOf RdBtn Is CheckBox AndAlso CType(RdBtn, CheckBox).Checked Then TCenters.Add(Trim(RdBtn.Name))
            Next
            If TCenters.Count = 0 Then StrE = StrE & " يجب اختيار مستودع او معرض .. Choose a warehouse or showroom " & vbCrLf
            If StrE <> "" Then
                MsgBox("برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & StrE, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Case 0 asks for the shown statement, not just the balance. The combo text is passed
            ' as the name used in the titles.
            ItmStatmentReport(0, RdInd.Checked, MskFrom.Text, MskTo.Text, Trim(CombItmname.Text), Trim(TxtItmNo.Text), TCenters)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The movement of item TItmNo in the centers TCenters (location type and number, as in
    ''' the lines' CODE2 and the Whs columns OpenQnt + center). With TDateFound only TFromDate..TToDate
    ''' is listed and the earlier movements join the opening quantity; movements after TToDate are
    ''' left out. Quantities are QUAN * ItmShad (QUAN where ItmShad is not set); document types 051,
    ''' 052 and stock counts (033) move no stock. TRepCase 1 only returns the closing quantity; any
    ''' other case also shows the statement in Form8.
    ''' </summary>
    Public Function ItmStatmentReport(ByVal TRepCase As Integer, ByVal TDateFound As Boolean, ByVal TFromDate As String, ByVal TToDate As String, ByVal TItmName As String, ByVal TItmNo As String, ByVal TCenters As List(Of String)) As Double
        ' Holds the result. After a caught error it is still returned, holding whatever had been
        ' summed by then.
        Dim TBalance As Double = 0
        Try
            ' No item or no center gives 0 without reading the database.
            If Trim(TItmNo) = "" Or TCenters Is Nothing OrElse TCenters.Count = 0 Then Return 0
            Dim TFrom As Date = Nothing, TTo As Date = Nothing
            If TDateFound Then
                ' A period with an unreadable date falls back to the full period instead of
                ' failing.
                If IsDate(TFromDate) And IsDate(TToDate) Then
                    TFrom = DateValue(TFromDate)
                    TTo = DateValue(TToDate)
                Else
                    TDateFound = False
                End If
            End If

            Dim Cn As New OleDbConnection(SqlProviderStr)
            Dim Da As New OleDbDataAdapter("SELECT * FROM Whs" & Brn_NO & " WHERE ItmNo = ? ", Cn)
            Da.SelectCommand.Parameters.AddWithValue("?", Trim(TItmNo))
            Dim Dt As New DataTable("CustTbl")
            Da.Fill(Dt)
            ' Opening quantities are summed over the chosen centers only. For centers A and B
            ' holding 10 and 5 the start is 15; a center without an OpenQnt column adds nothing,
            ' and a missing Whs row leaves 0.
            If Dt.Rows.Count > 0 Then
                For Each TCenter As String In TCenters
                    If Dt.Columns.Contains("OpenQnt" & Trim(TCenter)) Then TBalance += Val(Dt.Rows(0).Item("OpenQnt" & Trim(TCenter)).ToString)
                Next
            End If
            ' Only the adapter is released; the same connection serves the movement query.
            Da.Dispose()

            Dim TCentCond As String = ""
            ' Two centers give "CODE2 = ? Or CODE2 = ?".
            For I As Integer = 0 To TCenters.Count - 1
                TCentCond = TCentCond & If(I = 0, "", " Or ") & "CODE2 = ?"
            Next
            ' Every document table whose lines move stock (SAVE_Itm01): sales, purchases and the
            ' second inventory (transfers; a stocktake moves none until applied), and the other
            ' movements (ItmMov: the applied balance adjustments, '033').
            Dim TTbls() As String = {"SalInv", "PurInv", "SecSalInv", "SecPurInv", "ItmMov"}
            Dim SSQL As String = ""
            For Each TTbl As String In TTbls
                ' Every branch selects the same columns in the same order, which UNION ALL needs.
                ' Each branch also carries its own copy of the item and center placeholders.
                SSQL = SSQL & If(SSQL = "", "", " UNION ALL ") & "SELECT FDATE , FTime , OriFTYPE , FTYPE , Onumber , DocTypeName , CODE2 , QUAN , ItmShad , InOutCase FROM " & TTbl & Brn_NO & " WHERE ItmNo = ? And OriFTYPE <> '051' And OriFTYPE <> '052' " & If(TTbl = "ItmMov", "", "And OriFTYPE <> '033' ") & "And ( " & TCentCond & " ) "
                ' Only the end date is applied in SQL, because movements before the start are
                ' still needed to build the opening balance.
                If TDateFound Then SSQL = SSQL & " And FDATE <= ? "
            Next
            ' The ordering covers the whole union and puts movements in time order, which the
            ' running balance relies on; Onumber breaks ties.
            SSQL = SSQL & " ORDER BY FDATE ASC , FTime ASC , Onumber ASC "
            Da = New OleDbDataAdapter(SSQL, Cn)
            ' OleDb placeholders are positional, so values go in as they appear in each branch:
            ' item, each center, then the end date. With 2 centers and a period that is 4 per
            ' branch, 20 in all.
            For Each TTbl As String In TTbls
                Da.SelectCommand.Parameters.AddWithValue("?", Trim(TItmNo))
                For Each TCenter As String In TCenters
                    Da.SelectCommand.Parameters.AddWithValue("?", Trim(TCenter))
                Next
                If TDateFound Then Da.SelectCommand.Parameters.AddWithValue("?", TTo)
            Next
            Dt = New DataTable("CustTbl")
            Da.Fill(Dt)
            Da.Dispose()
            Cn.Close()

            Dim TLines As New List(Of Object())
            Dim TOpen As Double = TBalance
            Dim TIn As Double = 0, TOut As Double = 0
            For I As Integer = 0 To Dt.Rows.Count - 1
                ' With QUAN 3 and ItmShad 12 the line counts as 36; with ItmShad 0 it stays 3.
                Dim TQnt As Double = Val(Dt.Rows(I).Item("QUAN").ToString)
                If Val(Dt.Rows(I).Item("ItmShad").ToString) <> 0 Then TQnt = TQnt * Val(Dt.Rows(I).Item("ItmShad").ToString)
                ' InOutCase 0 counts as in; any other value counts as out.
                Dim TCase As Integer = Val(Dt.Rows(I).Item("InOutCase").ToString)
                Dim TDate As Date = Nothing
                ' An unreadable date stays Nothing, that is Date.MinValue. That lands before any
                ' start date, so the movement goes into the opening balance; in a full-period
                ' listing it shows blank.
                If IsDate(Dt.Rows(I).Item("FDATE").ToString) Then TDate = CDate(Dt.Rows(I).Item("FDATE"))
                ' Movements before the start date are not listed but folded into TOpen, added or
                ' subtracted by direction.
                If TDateFound AndAlso TDate < TFrom Then
                    TOpen += If(TCase = 0, TQnt, -TQnt)
                    Continue For
                End If
                If TCase = 0 Then TIn += TQnt Else TOut += TQnt
                ' Row layout: date, document name, number, center, in quantity, out quantity; only
                ' one of the last two is nonzero.
                TLines.Add(New Object() {TDate, Dt.Rows(I).Item("DocTypeName").ToString, Dt.Rows(I).Item("Onumber").ToString, Dt.Rows(I).Item("CODE2").ToString, If(TCase = 0, TQnt, 0), If(TCase = 0, 0, TQnt)})
            Next
            ' With opening 15, in 20 and out 8 the closing balance is 27.
            TBalance = TOpen + TIn - TOut
            ' Case 1 stops before Form8 is touched, so a caller that wants only the figure opens
            ' no window.
            If TRepCase = 1 Then Return TBalance

            With Form8.DGV1
                ' The grid is rebuilt from scratch so that columns from an earlier fill are not
                ' kept.
                .Columns.Clear()
                .RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
                .ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
                .ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
                .ColumnCount = 8
                Dim THeads() As String
                If LANG = 0 Then
                    THeads = New String() {"م", "التاريخ", "المستند", "رقم المستند", "الموقع", "وارد", "صادر", "الرصيد"}
                Else
                    THeads = New String() {"Ser", "Date", "Document", "Doc. No.", "Location", "In", "Out", "Balance"}
                End If
                Dim TWidths() As Integer = {40, 85, 160, 80, 60, 85, 85, 95}
                For I As Integer = 0 To 7
                    .Columns(I).HeaderText = THeads(I)
                    .Columns(I).Width = TWidths(I)
                    .Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                ' The opening row carries TOpen and is dated with the start date when a period is
                ' set.
                .Rows.Add("", If(TDateFound, TFrom.ToShortDateString, ""), If(LANG = 0, "رصيد افتتاحي", "Opening balance"), "", "", "", "", FormatNumber(TOpen, DECIMAL_NO))
                Dim TRun As Double = TOpen
                For I As Integer = 0 To TLines.Count - 1
                    ' The running balance starts at TOpen and adds each line's in minus out, so
                    ' the last line's balance equals TBalance.
                    TRun = TRun + TLines(I)(4) - TLines(I)(5)
                    Dim TLineDate As Date = TLines(I)(0)
                    .Rows.Add(I + 1, If(TLineDate = Date.MinValue, "", TLineDate.ToShortDateString), TLines(I)(1), TLines(I)(2), TLines(I)(3), FormatNumber(TLines(I)(4), DECIMAL_NO), FormatNumber(TLines(I)(5), DECIMAL_NO), FormatNumber(TRun, DECIMAL_NO))
                Next
                ' The total row shows the in and out of the listed lines only, beside the closing
                ' balance.
                .Rows.Add("***", "", If(LANG = 0, "الاجمــألي", "Total"), "", "", FormatNumber(TIn, DECIMAL_NO), FormatNumber(TOut, DECIMAL_NO), FormatNumber(TBalance, DECIMAL_NO))
            End With
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            Form8.TxtDesFile.Text = ""
            Form8.TxtDesTbl.Text = ""
            Form8.TxtTemp.Text = ""
            If LANG = 0 Then
                Form8.Text = "كشف الحركة لصنف : " & Trim(TItmName)
                Form8.Lbl1.Text = "كشف الحركة لصنف : " & Trim(TItmName) & " (" & Trim(TItmNo) & ")" & If(TDateFound, " عن الفترة من " & TFrom.ToShortDateString & " الي " & TTo.ToShortDateString, " عن كامل الفترة") & "  ..  الرصيد : " & FormatNumber(TBalance, DECIMAL_NO)
            Else
                Form8.Text = "Item movement : " & Trim(TItmName)
                Form8.Lbl1.Text = "Item movement : " & Trim(TItmName) & " (" & Trim(TItmNo) & ")" & If(TDateFound, " from " & TFrom.ToShortDateString & " to " & TTo.ToShortDateString, " for the full period") & "  ..  Balance : " & FormatNumber(TBalance, DECIMAL_NO)
            End If
            ' The statement opens inside the main window and is set back to normal size even if it
            ' had been minimized or maximized.
            Form8.MdiParent = MDIParent1
            Form8.Show()
            Form8.WindowState = FormWindowState.Normal
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        ' Reached after the statement is shown or after an error has been logged.
        Return TBalance
    End Function

End Class
