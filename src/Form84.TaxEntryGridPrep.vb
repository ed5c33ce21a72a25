' Loads and saves the form's tax (VAT) settings and sets up its two grids. FillTP3Values fills
' option check boxes and text boxes from the Wshow settings row, UpdateInfo and the Path.Txt file.
' CmbVatType_SelectedIndexChanged rebuilds the class list, and BtnAdd_Click turns the chosen type
' and class indexes into a numeric tax code. BtnAdd_Click checks that code against column 8 of
' DGV1, inserts the entry into the branch's VatPrep table and then adds the same values as a grid
' row. dgv1_Prep and dgv08_Prep build the column headers in the language chosen by LANG.
Imports System.IO
Imports System.Data.OleDb
Imports System.Convert
Imports System.Reflection

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the box groups for options 308 to 311 to unchecked and empty first, so a missing
    ''' Wshow row or an empty field leaves them in that state. Reads Wshow's settings row, the one
    ''' with FTYPE, BRAN and CODE all '0', several times: once per GetGeneralString call and once
    ''' more through the OleDb adapter below.
    ''' </summary>
    Private Sub FillTP3Values()
        Chk308.Checked = False
        Chk309.Checked = False
        Chk310.Checked = False
        Chk311.Checked = False


        TxtArOmlaOneS.Text = ""
        TxtArOmlaOneG.Text = ""
        TxtEnOmlaOneS.Text = ""
        TxtEnOmlaOneG.Text = ""


        TxtArOmlaPrtS.Text = ""
        TxtArOmlaPrtG.Text = ""
        TxtEnOmlaPrtS.Text = ""
        TxtEnOmlaPrtG.Text = ""


        ' The returned string is converted implicitly to a Boolean for Checked, so the stored
        ' field must hold a value VB can convert, such as True/False or a number.
        Chk301.Checked = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "Wshow", "Select UserNameTB from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0'", "UserNameTB")
        Chk303.Checked = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "Wshow", "Select ItmVat from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0'", "ItmVat")
        Dim strLines As New List(Of String)()

        strLines = ReadLinesFromTxt(Trim(Application.StartupPath & "\Path.Txt"))
        ' Chk307 and Chk302 are reset only when Path.Txt yields at least one line. With no lines
        ' they keep whatever state they already had.
        If strLines.Count > 0 Then
            Chk307.Checked = False
            For I As Integer = 0 To strLines.Count - 1
                If Trim(strLines(I)).StartsWith("Lang=") Then
                    ' Accepts only a value after the first '=' that is exactly "0" or "1". The
                    ' line is trimmed but the value is not, so "Lang=1" sets the box while "Lang=
                    ' 1" is ignored. The loop does not stop at the first match, so the last valid
                    ' Lang line in the file wins.
                    If Strings.Trim(Strings.Trim(strLines(I).ToString()).Substring(Strings.Trim(strLines(I).ToString()).IndexOf("="c) + 1)) <> "" And (Strings.Trim(strLines(I).ToString()).Substring(Strings.Trim(strLines(I).ToString()).IndexOf("="c) + 1) = "0" Or Strings.Trim(strLines(I).ToString()).Substring(Strings.Trim(strLines(I).ToString()).IndexOf("="c) + 1) = "1") Then
                        ' Val("1") gives 1, which becomes True, and Val("0") gives False.
                        Chk307.Checked = Val(Trim(strLines(I).ToString()).Substring(Trim(strLines(I).ToString()).IndexOf("="c) + 1))
                    End If
                End If

            Next

            Chk302.Checked = False
            For J As Integer = 0 To strLines.Count - 1
                ' Follows the same rules as the Lang loop above, applied to the ScreenFit key and
                ' Chk302.
                If Trim(strLines(J)).StartsWith("ScreenFit=") Then
                    If Strings.Trim(Strings.Trim(strLines(J).ToString()).Substring(Strings.Trim(strLines(J).ToString()).IndexOf("="c) + 1)) <> "" And (Strings.Trim(strLines(J).ToString()).Substring(Strings.Trim(strLines(J).ToString()).IndexOf("="c) + 1) = "0" Or Strings.Trim(strLines(J).ToString()).Substring(Strings.Trim(strLines(J).ToString()).IndexOf("="c) + 1) = "1") Then
                        Chk302.Checked = Val(Trim(strLines(J).ToString()).Substring(Trim(strLines(J).ToString()).IndexOf("="c) + 1))
                    End If
                End If

            Next

        End If


        Txt04.Text = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "Wshow", "Select TRowsNo from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0'", "TRowsNo")


        Chk305.Checked = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "Wshow", "Select DocSaveChnge from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0'", "DocSaveChnge")
        TxtUrl.Text = GetGeneralString(ORIDATA_PATH & "\UpdateInfo.Mdb", "UpdateInfo", "Select UrlTitle from UpdateInfo ", "UrlTitle")

        ' The connection is opened before the Try, so a failure to open is not covered by the
        ' Finally below and leaves this Sub by raising the exception.
        Dim cn As New OleDbConnection
        cn = New OleDbConnection(SqlProviderStr)
        cn.Open()
        Dim Da As New OleDbDataAdapter
        Dim DT As New DataTable
        Dim Str As String
        Try
        Str = "Select * from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0'"
        Da = New OleDbDataAdapter(Str, cn)
        DT = New DataTable("Cust8401Tbl")
        Da.Fill(DT)
        ' Each of the four option groups follows the same pattern. A non-empty flag field sets its
        ' check box, and the Arabic/English S and G text fields are copied only when they are
        ' non-blank, so the boxes cleared at the top stay empty otherwise.
        If DT.Rows.Count > 0 Then

            If Trim(DT.Rows(0).Item("Chk308V").ToString) <> "" Then
                ' Any non-zero stored value, including -1, checks the box, because Abs makes it
                ' positive before it becomes a Boolean.
                Chk308.Checked = Math.Abs(Val(DT.Rows(0).Item("Chk308V")))
            Else
                ' Writes only to the local DataTable row. The table is cleared in Finally and no
                ' update goes back through the adapter, so the database is unchanged.
                DT.Rows(0).Item("Chk308V") = False
            End If
            If Trim(DT.Rows(0).Item("ArOmlaOneS").ToString) <> "" Then
                TxtArOmlaOneS.Text = DT.Rows(0).Item("ArOmlaOneS")
            End If
            If Trim(DT.Rows(0).Item("ArOmlaOneG").ToString) <> "" Then
                TxtArOmlaOneG.Text = DT.Rows(0).Item("ArOmlaOneG")
            End If

            If Trim(DT.Rows(0).Item("Chk309V").ToString) <> "" Then
                Chk309.Checked = DT.Rows(0).Item("Chk309V")
            Else
                DT.Rows(0).Item("Chk306V") = False
            End If
            If Trim(DT.Rows(0).Item("EnOmlaOneS").ToString) <> "" Then
                TxtEnOmlaOneS.Text = DT.Rows(0).Item("EnOmlaOneS")
            End If
            If Trim(DT.Rows(0).Item("EnOmlaOneG").ToString) <> "" Then
                TxtEnOmlaOneG.Text = DT.Rows(0).Item("EnOmlaOneG")
            End If


            If Trim(DT.Rows(0).Item("Chk310V").ToString) <> "" Then
                Chk310.Checked = DT.Rows(0).Item("Chk310V")
            Else
                DT.Rows(0).Item("Chk310V") = False
            End If
            If Trim(DT.Rows(0).Item("ArOmlaPrtS").ToString) <> "" Then
                TxtArOmlaPrtS.Text = DT.Rows(0).Item("ArOmlaPrtS")
            End If
            If Trim(DT.Rows(0).Item("ArOmlaPrtG").ToString) <> "" Then
                TxtArOmlaPrtG.Text = DT.Rows(0).Item("ArOmlaPrtG")
            End If


            If Trim(DT.Rows(0).Item("Chk311V").ToString) <> "" Then
                Chk311.Checked = DT.Rows(0).Item("Chk311V")
            Else
                DT.Rows(0).Item("Chk311V") = False
            End If
            If Trim(DT.Rows(0).Item("EnOmlaPrtS").ToString) <> "" Then
                TxtEnOmlaPrtS.Text = DT.Rows(0).Item("EnOmlaPrtS")
            End If
            If Trim(DT.Rows(0).Item("EnOmlaPrtG").ToString) <> "" Then
                TxtEnOmlaPrtG.Text = DT.Rows(0).Item("EnOmlaPrtG")
            End If

        Else

        End If

        ' Leaving the Sub from inside the Try still runs the Finally block, so the table, adapter
        ' and connection are released on both the normal and the exception path.
        Exit Sub
        Finally
        DT.Clear()
        Da.Dispose()
        cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the class list each time the type changes: index 0 gives the five sales classes and
    ''' index 1 the five purchase classes. The Arabic and English lists keep the same order, so a
    ''' class index means the same thing in both languages. BtnAdd_Click relies on this because it
    ''' stores the index, not the text.
    ''' </summary>
    Private Sub CmbVatType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbVatType.SelectedIndexChanged
        Try
            CmbVatClass.Items.Clear()
            If CmbVatType.SelectedIndex = 0 Then
                If LANG = 0 Then
                    CmbVatClass.Items.Add("فاتورة ضريبية")
                    CmbVatClass.Items.Add("مبيعات للموطنين")
                    CmbVatClass.Items.Add("مبيعات صفرية")
                    CmbVatClass.Items.Add("الصادرات")
                    CmbVatClass.Items.Add("مبيعات معفاه")
                ElseIf LANG = 1 Then
                    CmbVatClass.Items.Add("Tax bill")
                    CmbVatClass.Items.Add("Sales to Citizens")
                    CmbVatClass.Items.Add("Zero Sales")
                    CmbVatClass.Items.Add("Exports")
                    CmbVatClass.Items.Add("Exempt sales")
                End If
            ElseIf CmbVatType.SelectedIndex = 1 Then
                If LANG = 0 Then
                    CmbVatClass.Items.Add("مشتريات ضريبية")
                    CmbVatClass.Items.Add("استيراد جمارك")
                    CmbVatClass.Items.Add("استيراد احتساب عكسي")
                    CmbVatClass.Items.Add("مشتريات صفرية")
                    CmbVatClass.Items.Add("مشتريات معفاه")
                ElseIf LANG = 1 Then
                    CmbVatClass.Items.Add("Tax purchases")
                    CmbVatClass.Items.Add("Import Customs")
                    CmbVatClass.Items.Add("Reverse Count Import")
                    CmbVatClass.Items.Add("Zero purchases")
                    CmbVatClass.Items.Add("Exempt purchases")
                End If
            End If
            ' Clears the selection so no class from the previous type stays chosen. Any other type
            ' index leaves the list empty.
            CmbVatClass.SelectedIndex = -1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Reports the error through ERROR_CODE with the form title and method name, plus the
            ' trimmed text after the last letter 'e' of the stack trace.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets nine columns before touching any index, so Columns(0) to Columns(8) exist. The order
    ''' must match the values passed to DGV1.Rows.Add in BtnAdd_Click, and column 8 holds the
    ''' numeric tax code used there for the duplicate check. If LANG is neither 0 nor 1, the columns
    ''' are created with no headers or widths set.
    ''' </summary>
    Private Sub dgv1_Prep()
        Try
            DGV1.ColumnCount = 9
            If LANG = 0 Then
                DGV1.Columns(0).HeaderText = "الاسم/ع"
                DGV1.Columns(0).Width = 125
                DGV1.Columns(1).HeaderText = "الاسم/En"
                DGV1.Columns(1).Width = 100
                DGV1.Columns(2).HeaderText = "رقم الحساب"
                DGV1.Columns(2).Width = 85
                DGV1.Columns(3).HeaderText = "اسم الحساب"
                DGV1.Columns(3).Width = 125
                DGV1.Columns(4).HeaderText = "النسبة"
                DGV1.Columns(4).Width = 50
                DGV1.Columns(5).HeaderText = "ملاحظــات"
                DGV1.Columns(5).Width = 125
                DGV1.Columns(6).HeaderText = "نوع الضريبة"
                DGV1.Columns(6).Width = 125
                DGV1.Columns(7).HeaderText = "تصنيف "
                DGV1.Columns(7).Width = 100
                DGV1.Columns(8).HeaderText = "رقم الضريبة"
                DGV1.Columns(8).Width = 50

            ElseIf LANG = 1 Then
                DGV1.Columns(0).HeaderText = "Name Ar."
                DGV1.Columns(0).Width = 125
                DGV1.Columns(1).HeaderText = "Name En"
                DGV1.Columns(1).Width = 100
                DGV1.Columns(2).HeaderText = "Acc. No."
                DGV1.Columns(2).Width = 85
                DGV1.Columns(3).HeaderText = "Acc. Name"
                DGV1.Columns(3).Width = 125
                DGV1.Columns(4).HeaderText = "Per. %"
                DGV1.Columns(4).Width = 50
                DGV1.Columns(5).HeaderText = "notes"
                DGV1.Columns(5).Width = 125
                DGV1.Columns(6).HeaderText = "Vat. Type"
                DGV1.Columns(6).Width = 125
                DGV1.Columns(7).HeaderText = "Class. "
                DGV1.Columns(7).Width = 100
                DGV1.Columns(8).HeaderText = "Vat. No."
                DGV1.Columns(8).Width = 50
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Sets sixteen columns first so indexes 0 to 15 exist. The Arabic and English branches give
    ''' every column the same width and differ only in header text.
    ''' </summary>
    Private Sub dgv08_Prep()
        Try
            DGV801.ColumnCount = 16
            If LANG = 0 Then
                DGV801.Columns(0).HeaderText = "الاسم/ع"
                DGV801.Columns(0).Width = 125
                DGV801.Columns(1).HeaderText = "الاسم/En"
                DGV801.Columns(1).Width = 100
                DGV801.Columns(2).HeaderText = "رقم الحساب"
                DGV801.Columns(2).Width = 85
                DGV801.Columns(3).HeaderText = "اسم الحساب"
                DGV801.Columns(3).Width = 125
                DGV801.Columns(4).HeaderText = "نسبة العمولة"
                DGV801.Columns(4).Width = 50
                DGV801.Columns(5).HeaderText = "رقم ح العمولة"
                DGV801.Columns(5).Width = 85
                DGV801.Columns(6).HeaderText = "اسم ح العمولة"
                DGV801.Columns(6).Width = 125
                DGV801.Columns(7).HeaderText = "اقصي مبلغ"
                DGV801.Columns(7).Width = 50
                DGV801.Columns(8).HeaderText = "نوع العملية"
                DGV801.Columns(8).Width = 125
                DGV801.Columns(9).HeaderText = "الملاحظـات"
                DGV801.Columns(9).Width = 50
                DGV801.Columns(10).HeaderText = "الكود"
                DGV801.Columns(10).Width = 50
                DGV801.Columns(11).HeaderText = "الضريبة"
                DGV801.Columns(11).Width = 100
                DGV801.Columns(12).HeaderText = "ح الضريبة"
                DGV801.Columns(12).Width = 85
                DGV801.Columns(13).HeaderText = "اسم ح الضريبة"
                DGV801.Columns(13).Width = 100
                DGV801.Columns(14).HeaderText = "نسبة الضريبة"
                DGV801.Columns(14).Width = 100
                DGV801.Columns(15).HeaderText = "REF."
                DGV801.Columns(15).Width = 25

            ElseIf LANG = 1 Then
                DGV801.Columns(0).HeaderText = "Name Ar."
                DGV801.Columns(0).Width = 125
                DGV801.Columns(1).HeaderText = "Name En"
                DGV801.Columns(1).Width = 100
                DGV801.Columns(2).HeaderText = "Acc. No."
                DGV801.Columns(2).Width = 85
                DGV801.Columns(3).HeaderText = "Acc. Name"
                DGV801.Columns(3).Width = 125
                DGV801.Columns(4).HeaderText = "Comm. %"
                DGV801.Columns(4).Width = 50
                DGV801.Columns(5).HeaderText = "Comm.Acc.No."
                DGV801.Columns(5).Width = 85
                DGV801.Columns(6).HeaderText = "Comm.Acc.Name"
                DGV801.Columns(6).Width = 125
                DGV801.Columns(7).HeaderText = "Amnt. Limit"
                DGV801.Columns(7).Width = 50
                DGV801.Columns(8).HeaderText = "Process Type"
                DGV801.Columns(8).Width = 125
                DGV801.Columns(9).HeaderText = "Notes"
                DGV801.Columns(9).Width = 50
                DGV801.Columns(10).HeaderText = "Code"
                DGV801.Columns(10).Width = 50
                DGV801.Columns(11).HeaderText = "Vat"
                DGV801.Columns(11).Width = 100
                DGV801.Columns(12).HeaderText = "Vat Acc."
                DGV801.Columns(12).Width = 85
                DGV801.Columns(13).HeaderText = "Vat Acc. name"
                DGV801.Columns(13).Width = 100
                DGV801.Columns(14).HeaderText = "Vat Per%"
                DGV801.Columns(14).Width = 100
                DGV801.Columns(15).HeaderText = "REF."
                DGV801.Columns(15).Width = 25
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Runs a chain of checks, each of which can stop the add: all required fields filled, the
    ''' account accepted by Check_ACCno, a rate below 100, and a tax code not already in DGV1. Only
    ''' after all of them does it write the database row and then the grid row.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            If Trim(TxtVatArName.Text) = "" Or Trim(TxtVatEnName.Text) = "" Or Trim(TxtVatPer.Text) = "" Or Trim(CmbVatType.Text) = "" Or Trim(CmbVatClass.Text) = "" Or Trim(CmbCustName.Text) = "" Or Trim(TxtCustNo.Text) = "" Then
                MsgBox("واحد من البيانات الاساسية مطلوبة " & vbCrLf & "One of the basic data is required", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه00ALert Message")
                Return
            End If
            Dim totext As Boolean = Check_ACCno(Trim(TxtCustNo.Text), False)
            If totext = False Then
                MsgBox("برجاء التاكد من الحساب المختار" & vbCrLf & "Please check the selected account", MsgBoxStyle.OkOnly, "رساة تنبيه..Alert Message")
                ' Clears both account fields so the user has to pick the account again.
                CmbCustName.Text = ""
                TxtCustNo.Text = ""
                Return
            End If
            ' The rate text is compared as a number here. A non-numeric entry raises an exception,
            ' which the Catch below reports, and nothing is added.
            If TxtVatPer.Text >= 100 Then
                MsgBox("برجاء مراجعة نسبة الضريبة لتخطيها الحد المسموح " & vbCrLf & "Please check your tax rate for exceeding the threshold", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
                Exit Sub
            End If

            ' The tax code is type index × 100 + 101 + class index. For example, purchases (type
            ' 1) with class 2 gives 100 + 101 + 2 = 203, so sales codes run 101–105 and purchase
            ' codes 201–205. A row whose column 8 is empty or null is skipped.
            For I As Integer = 0 To DGV1.RowCount - 1
                If (DGV1.Rows(I).Cells(8).Value Is Nothing = False AndAlso DGV1.Rows(I).Cells(8).Value Is DBNull.Value = False) AndAlso Not String.IsNullOrEmpty(DGV1.Rows(I).Cells(8).Value.ToString()) Then
                    If CmbVatType.SelectedIndex * 100 + 101 + CmbVatClass.SelectedIndex = DGV1.Rows(I).Cells(8).Value Then
                        MsgBox("الضريبة موجوده سابقا" & vbCrLf & "Tax already exists", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
                        DGV1.Rows(I).Selected = True
                        Exit Sub
                    End If
                End If
            Next
            ' Formats the rate with the invariant culture so the SQL text always uses '.' as the
            ' decimal separator. For example, an entry read as 12.5 under a comma-decimal culture
            ' is written as "12.5".
            Dim vatPerValue As String = CDbl(TxtVatPer.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' The table name and the .Mdb file name both carry the Brn_NO suffix, so each branch
            ' has its own VatPrep table and file. Text values have single quotes doubled before
            ' being placed in the SQL string, while the rate, the type index and the tax code are
            ' inserted as bare numbers.
            Call GeneralOleDbCommand01("Insert Into VatPrep" & Brn_NO & " (VatArName,VatEnName,VatAccno,VatAccName,VatPer,Vatnotes,VatType,VatTypeName,VatClass,VatClassName) values ('" & Replace(Trim(TxtVatArName.Text), "'", "''") & "' ,'" & Replace(Trim(TxtVatEnName.Text), "'", "''") & "','" & Replace(Trim(TxtCustNo.Text), "'", "''") & "','" & Replace(Trim(CmbCustName.Text), "'", "''") & "'," & vatPerValue & " , '" & Replace(Trim(Txtnotes.Text), "'", "''") & "', " & Trim(CmbVatType.SelectedIndex) & ", '" & Replace(Trim(CmbVatType.Text), "'", "''") & "', " & CmbVatType.SelectedIndex * 100 + 101 + CmbVatClass.SelectedIndex & ", '" & Replace(Trim(CmbVatClass.Text), "'", "''") & "') ", DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
            ' Adds the grid row only after the insert call returns. If the insert throws, the
            ' Catch runs and the grid is left unchanged. The nine values follow the column order
            ' set in dgv1_Prep.
            DGV1.Rows.Add(Trim(TxtVatArName.Text), Trim(TxtVatEnName.Text), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), TxtVatPer.Text, Trim(Txtnotes.Text), Trim(CmbVatType.Text), Trim(CmbVatClass.Text), CmbVatType.SelectedIndex * 100 + 101 + CmbVatClass.SelectedIndex)

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCustSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCustSearch.Click
        Try
            ' form15list is set before the StockSearchType test, so it is assigned whichever
            ' branch runs.
            form15list = 6006
            ' The search form opens only when StockSearchType is not 1. form15list is set on both
            ' paths, and the MDI parent is disabled only when the search form opens.
            If StockSearchType = 1 Then
            Else
                ' form6list is set to 8401 before Form45 is shown.
                form6list = 8401
                ' Clears and focuses Form45's search box before showing the form, so each search
                ' starts from an empty box.
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If

            If StockSearchType <> 1 Then MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Handles the click of Btn08Exit and closes this form.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn08Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
