' Applies one or more selected inventory counts to a chosen warehouse in one of two ways. The
' first rewrites the warehouse's opening quantities and the items' cost prices. The second fills a
' grid comparing counted quantity and cost against book balance and cost. The save handler turns
' the checked boxes in GRB71 into an ONumber filter, resolves the warehouse code from its name,
' then branches on RdOpenBlnce or RdCurrBlnce; both branches read the same type 033 rows from the
' branch's SecPurInv table. A second handler opens a stock search form, and a key filter restricts
' two text boxes to numeric input.
Imports System.Data.DataTable
Imports System.Data.OleDb
Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn07Save.Click
        Try
            Dim rdType As String = ""
            Dim WhsNo As String

            ' Each checked box's Name is used unquoted as an ONumber value, so boxes named 5 and 7
            ' give " ONumber = 5 OR ONumber = 7"; non-checkbox controls in the group are ignored.
            For Each C As Object In GRB71.Controls
                If TypeOf C Is CheckBox Then
                    If C.Checked = True Then
                        If rdType.Trim = "" Then
                            rdType = " ONumber = " & C.name.ToString & ""
                        Else
                            rdType = rdType & " OR ONumber = " & C.name.ToString
                        End If
                    End If
                End If
            Next
            ' An empty filter means nothing was checked, so the method stops before touching the
            ' database.
            If rdType.ToString = "" Then
                MsgBox("يجب اختيار جرد واحد علي الاقل للتطبيق" & vbCrLf & "At least one inventory should be selected for the application", , "رسالة تنبيه  .. Alert Message")
                Exit Sub
            Else
                ' The parentheses keep the OR chain grouped when it is later joined with AND
                ' OriFTYPE = '033'.
                rdType = "(" & rdType & ")"
            End If
            If Trim(CmbWhsName.Text) = "" Then
                MsgBox("رجاء اختيار المستودع هدف التطبيق للجرد" & vbCrLf & "رجاء اختيار المستودع هدف التطبيق للجرد", , "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The warehouse code is the Code field of the Wshow row of type 4 for this branch
            ' whose Name equals the combo text; apostrophes are doubled so a name like O'Neil
            ' still matches.
            WhsNo = GetGeneralString(Trim(DATA_PATH & "\Wshow.MDB"), " Wshow ", "Select * From Wshow Where FType = '4' And Bran = '" & Brn_NO & "' And Name = '" & CmbWhsName.Text.Trim.Replace("'", "''") & "'", "Code")
            ' A blank result means no matching warehouse row, and nothing is changed.
            If WhsNo.Trim = "" Then
                MsgBox("لم يستدل البرنامج علي رقم المستودع هدف التطبيق للجرد" & vbCrLf & "برجاء المحاولة مره اخري" & vbCrLf & vbCrLf & "The program did not infer the warehouse number of the application target for the inventory" & vbCrLf & "Please try again", , "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If

            PRG7.Visible = True
            ' Opening-balance mode: overwrites stored opening quantities and item cost prices from
            ' the selected counts.
            If RdOpenBlnce.Checked = True Then
                ''##########################################################################################################
                Dim myStr7 As New System.Data.OleDb.OleDbConnection
                Dim Com7 As New System.Data.OleDb.OleDbCommand
                Dim Str7 As String = ""

                Dim myStr8 As New System.Data.OleDb.OleDbConnection
                Dim Com8 As New System.Data.OleDb.OleDbCommand
                Dim Str8 As String = ""

                Dim myStr9 As New System.Data.OleDb.OleDbConnection
                Dim adapter7 As New OleDbDataAdapter
                Dim ds7 As New DataTable

                ' Two connections stay open through the loop, myStr7 for warehouse updates and
                ' myStr8 for item updates, so each row costs two commands without reconnecting;
                ' myStr9 is handed unopened to the adapter, which opens it for Fill.
                myStr7 = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
                myStr7.Open()

                myStr8 = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
                myStr8.Open()

                myStr9 = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
                ' Count rows are read in Dnum order, which decides which row's cost wins when an
                ' item repeats.
                adapter7 = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM SecPurInv" & Brn_NO & " Where OriFTYPE = '033' And (" & rdType.ToString & ") ORDER BY Dnum ASC", myStr9)
                ds7 = New DataTable("ST7cust")
                adapter7.Fill(ds7)
                If ds7.Rows.Count > 0 Then
                    PRG7.Visible = True
                    PRG7.Minimum = 0
                    PRG7.Maximum = ds7.Rows.Count
                    PRG7.Value = 0
                    ' The quantity column name is built from the code, so WhsNo "12" targets
                    ' OpenQnt412. It is zeroed for every item first, so items absent from the
                    ' counts end at zero and repeated items add up instead of overwriting. This
                    ' reset runs only when at least one count row exists.
                    Str7 = "Update Whs" & Brn_NO & " Set OpenQnt4" & WhsNo.Trim & " = 0 "
                    Com7 = New System.Data.OleDb.OleDbCommand(Str7, myStr7)
                    Com7.ExecuteNonQuery()
                    Com7.Dispose()
                    For MyIndex = 0 To ds7.Rows.Count - 1
                        ' ItmCost is inserted as a bare numeric literal; for an item appearing in
                        ' several rows the last row by Dnum sets the final cost price.
                        Str8 = "Update Itms" & Brn_NO & " set ItmCPrice =  " & ds7.Rows(MyIndex).Item("ItmCost") & " Where ItmNo ='" & Trim(ds7.Rows(MyIndex).Item("ItmNo")).Replace("'", "''") & "' "
                        Com8 = New System.Data.OleDb.OleDbCommand(Str8, myStr8)
                        Com8.ExecuteNonQuery()
                        Com8.Dispose()
                        ' Each row adds its units times the package factor, for example QUAN 3 and
                        ' ItmShad 12 add 36 to the opening quantity.
                        Str7 = "Update Whs" & Brn_NO & " Set OpenQnt4" & WhsNo.Trim & " = OpenQnt4" & WhsNo.Trim & " + " & ds7.Rows(MyIndex).Item("QUAN") * ds7.Rows(MyIndex).Item("ItmShad") & " Where ItmNo ='" & Trim(ds7.Rows(MyIndex).Item("ItmNo")).Replace("'", "''") & "' "
                        Com7 = New System.Data.OleDb.OleDbCommand(Str7, myStr7)
                        Com7.ExecuteNonQuery()
                        Com7.Dispose()
                        ' The bar's Maximum equals the row count, so one step per row ends exactly
                        ' full.
                        PRG7.Value += 1
                    Next
                End If
                ds7.Clear()
                adapter7.Dispose()

                myStr9.Close()
                myStr7.Close()
                myStr8.Close()

                PRG7.Visible = False
                LblInfo07.Text = ""
                ' The label shows when this apply last finished.
                LblInfo07.Text = "Last saved successfully at " & DateTime.Now
            ElseIf RdCurrBlnce.Checked = True Then
                ' The report start date is fixed to 01/01/2000 so the book balance covers
                ' everything up to the chosen end date.
                Msk09FROM.Text = "01/01/2000"
                If LANG = 0 Then
                    Lbl9Info.Text = " تقرير تطبيق الجرد اليدوي للمستودع  " & Trim(CmbWhsName.Text) & " رقم " & WhsNo & " لتاريخ : " & Msk09TO.Text
                Else
                    Lbl9Info.Text = "Inventory Manual Inventory Implementation Report" & Trim(CmbWhsName.Text) & " NO. " & WhsNo & " To Date : " & Msk09TO.Text
                End If

                ' Columns are rebuilt each run. 0 is a serial, 1 and 2 hold item number and name,
                ' 3 and 4 hold counted and book quantity, and 5 holds their difference. 6 is unit
                ' cost, 7 to 9 hold counted cost, book cost and their difference, and 10 to 12
                ' hold document number, package factor and quantity.
                DGV901.Columns.Clear()
                DGV901.ColumnCount = 13

                If LANG = 0 Then
                    DGV901.Columns(0).HeaderText = "م"
                    DGV901.Columns(0).Width = 25
                    DGV901.Columns(0).ReadOnly = True
                    DGV901.Columns(1).HeaderText = "رقم الصنف"
                    DGV901.Columns(1).Width = 85
                    DGV901.Columns(1).ReadOnly = True
                    DGV901.Columns(2).HeaderText = "اسم الصنف"
                    DGV901.Columns(2).Width = 100
                    DGV901.Columns(2).ReadOnly = True
                    DGV901.Columns(3).HeaderText = "جرد"
                    DGV901.Columns(3).Width = 85
                    DGV901.Columns(3).ReadOnly = True
                    DGV901.Columns(4).HeaderText = "رصيد"
                    DGV901.Columns(4).Width = 85
                    DGV901.Columns(4).ReadOnly = True
                    DGV901.Columns(5).HeaderText = "فارق رصيد"
                    DGV901.Columns(5).Width = 85
                    DGV901.Columns(5).ReadOnly = True
                    DGV901.Columns(6).HeaderText = "تكلفة"
                    DGV901.Columns(6).Width = 85
                    DGV901.Columns(6).ReadOnly = True
                    DGV901.Columns(7).HeaderText = "تكلفة جرد"
                    DGV901.Columns(7).Width = 85
                    DGV901.Columns(7).ReadOnly = True
                    DGV901.Columns(8).HeaderText = "تكلفة رصيد"
                    DGV901.Columns(8).Width = 85
                    DGV901.Columns(8).ReadOnly = True
                    DGV901.Columns(9).HeaderText = "فارق تكلفة"
                    DGV901.Columns(9).Width = 85
                    DGV901.Columns(9).ReadOnly = True
                    DGV901.Columns(10).HeaderText = "سند"
                    DGV901.Columns(10).Width = 55
                    DGV901.Columns(10).ReadOnly = True
                    DGV901.Columns(11).HeaderText = "الشد"
                    DGV901.Columns(11).Width = 55
                    DGV901.Columns(11).ReadOnly = True
                    DGV901.Columns(12).HeaderText = "الكمية"
                    DGV901.Columns(12).Width = 55
                    DGV901.Columns(12).ReadOnly = True

                Else
                    DGV901.Columns(0).HeaderText = "Ser"
                    DGV901.Columns(0).Width = 25
                    DGV901.Columns(0).ReadOnly = True
                    DGV901.Columns(1).HeaderText = "Item No."
                    DGV901.Columns(1).Width = 85
                    DGV901.Columns(1).ReadOnly = True
                    DGV901.Columns(2).HeaderText = "Item Name"
                    DGV901.Columns(2).Width = 100
                    DGV901.Columns(2).ReadOnly = True
                    DGV901.Columns(3).HeaderText = "inventory"
                    DGV901.Columns(3).Width = 85
                    DGV901.Columns(3).ReadOnly = True
                    DGV901.Columns(4).HeaderText = "Balance"
                    DGV901.Columns(4).Width = 85
                    DGV901.Columns(4).ReadOnly = True
                    DGV901.Columns(5).HeaderText = "Balance difference"
                    DGV901.Columns(5).Width = 85
                    DGV901.Columns(5).ReadOnly = True
                    DGV901.Columns(6).HeaderText = "Cost"
                    DGV901.Columns(6).Width = 85
                    DGV901.Columns(6).ReadOnly = True
                    DGV901.Columns(7).HeaderText = "Inventory cost"
                    DGV901.Columns(7).Width = 85
                    DGV901.Columns(7).ReadOnly = True
                    DGV901.Columns(8).HeaderText = "Balance Cost"
                    DGV901.Columns(8).Width = 85
                    DGV901.Columns(8).ReadOnly = True
                    DGV901.Columns(9).HeaderText = "Cost difference"
                    DGV901.Columns(9).Width = 85
                    DGV901.Columns(9).ReadOnly = True
                    DGV901.Columns(10).HeaderText = "Doc."
                    DGV901.Columns(10).Width = 55
                    DGV901.Columns(10).ReadOnly = True
                    DGV901.Columns(11).HeaderText = "Package"
                    DGV901.Columns(11).Width = 55
                    DGV901.Columns(11).ReadOnly = True
                    DGV901.Columns(12).HeaderText = "Qnt."
                    DGV901.Columns(12).Width = 55
                    DGV901.Columns(12).ReadOnly = True
                End If
                '##########################################################################################################
                Dim myStr As New System.Data.OleDb.OleDbConnection
                Dim adapter As New OleDbDataAdapter
                Dim ds As New DataTable
                myStr = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
                ' The same query as the opening-balance branch, so both modes work on identical
                ' rows.
                adapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM SecPurInv" & Brn_NO & " Where OriFTYPE = '033' And (" & rdType.ToString & ") ORDER BY Dnum ASC", myStr)
                ds = New DataTable("CustTbl")
                adapter.Fill(ds)
                If ds.Rows.Count > 0 Then
                    DGV901.RowCount = ds.Rows.Count
                    ' InvTb holds the single warehouse key "4" plus the code, passed to
                    ' ItmStatmentReport to limit the balance to this warehouse; the same key is
                    ' shown in Lbl09WhsNo at the end.
                    Dim InvTb As List(Of String) = New List(Of String)
                    InvTb.Add("4" & WhsNo)
                    Dim ItmNo As List(Of String) = New List(Of String)
                    PRG7.Visible = True
                    PRG7.Minimum = 0
                    PRG7.Maximum = ds.Rows.Count
                    PRG7.Value = 0
                    For Ind = 0 To ds.Rows.Count - 1
                        ' The list is cleared each row so the cost calculation sees only the
                        ' current item; a blank item number leaves it empty.
                        ItmNo.Clear()
                        DGV901.Rows(Ind).Cells(0).Value = Ind + 1
                        If Trim(ds.Rows(Ind).Item("ItmNo").ToString) <> "" Then
                            DGV901.Rows(Ind).Cells(1).Value = Trim(ds.Rows(Ind).Item("ItmNo").ToString)
                            ItmNo.Add(Trim(ds.Rows(Ind).Item("ItmNo").ToString))
                        End If
                        If Trim(ds.Rows(Ind).Item("ItmName1").ToString) <> "" Then
                            DGV901.Rows(Ind).Cells(2).Value = Trim(ds.Rows(Ind).Item("ItmName1").ToString)
                        End If
                        ' Counted quantity defaults to 0 and is replaced only when both Quan and
                        ' ItmShad are non-blank, e.g. Quan 3 and ItmShad 12 give 36.
                        DGV901.Rows(Ind).Cells(3).Value = 0
                        If Trim(ds.Rows(Ind).Item("Quan").ToString) <> "" Then
                            If Trim(ds.Rows(Ind).Item("ItmShad").ToString) <> "" Then
                                DGV901.Rows(Ind).Cells(3).Value = ds.Rows(Ind).Item("Quan") * ds.Rows(Ind).Item("ItmShad")
                                DGV901.Rows(Ind).Cells(11).Value = ds.Rows(Ind).Item("ItmShad")
                                DGV901.Rows(Ind).Cells(12).Value = ds.Rows(Ind).Item("Quan")
                            End If
                        End If

                        ' Book balance for this item and warehouse over the date range, as
                        ' returned by Form65.ItmStatmentReport.
                        DGV901.Rows(Ind).Cells(4).Value = Form65.ItmStatmentReport(1, True, Msk09FROM.Text, Msk09TO.Text, Trim(ds.Rows(Ind).Item("ItmName1").ToString), Trim(ds.Rows(Ind).Item("ItmNo").ToString), InvTb)
                        ' A positive difference means the books show more than was counted, e.g.
                        ' balance 40 against counted 36 gives 4.
                        DGV901.Rows(Ind).Cells(5).Value = DGV901.Rows(Ind).Cells(4).Value - DGV901.Rows(Ind).Cells(3).Value

                        ' SingleItmCost is reset to 0 and read back after CalcItmCost_AvPur, so
                        ' the row's cost is whatever that call leaves there for the single item in
                        ' ItmNo, valued at the end date.
                        SingleItmCost = 0
                        CalcItmCost_AvPur(2, Nothing, Msk09TO.Text, Nothing, ItmNo, Nothing, DATA_PATH & "\Itms" & Brn_NO & ".MDB", DATA_PATH & "\Whs" & Brn_NO & ".MDB", Nothing)
                        DGV901.Rows(Ind).Cells(6).Value = SingleItmCost
                        ' The format gives two or three decimals, e.g. 36 times 2.5 shows "90.00".
                        ' Cells 7 and 8 therefore hold strings, and cell 9 relies on Visual Basic
                        ' converting them back to numbers to subtract.
                        DGV901.Rows(Ind).Cells(7).Value = Format(DGV901.Rows(Ind).Cells(3).Value * DGV901.Rows(Ind).Cells(6).Value, "##0.00#")
                        DGV901.Rows(Ind).Cells(8).Value = Format(DGV901.Rows(Ind).Cells(4).Value * DGV901.Rows(Ind).Cells(6).Value, "##0.00#")
                        DGV901.Rows(Ind).Cells(9).Value = Format(DGV901.Rows(Ind).Cells(8).Value - DGV901.Rows(Ind).Cells(7).Value, "##0.00#")

                        ' Document number is filled only when the row carries an ONumber.
                        If Trim(ds.Rows(Ind).Item("ONumber").ToString) <> "" Then
                            DGV901.Rows(Ind).Cells(10).Value = ds.Rows(Ind).Item("ONumber").ToString
                        End If
                        PRG7.Value += 1
                    Next
                End If

                ds.Clear()
                adapter.Dispose()
                myStr.Close()

                ' The warehouse key used for the balances is shown so the report identifies its
                ' warehouse.
                Lbl09WhsNo.Text = "4" & WhsNo
            End If
            ' Both modes end here with the info label cleared and the progress bar hidden.
            LblInfo09.Text = ""
            PRG7.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Opens the stock search: form15list is always set to 8408, and only when StockSearchType is
    ''' not 1 is form6list set, the search box of Form45 cleared and focused, the MDI parent
    ''' disabled and Form45 shown. When StockSearchType is 1 nothing else happens.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            form15list = 8408
            If StockSearchType = 1 Then
            Else
                form6list = 8408
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            ' Disables this form's MDI parent as well, under the same condition as the Else branch
            ' above.
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the two commission text boxes numeric by dropping any key other than a digit,
    ''' backspace or dot.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt08CommPer.KeyPress, Txt08CommMax.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim Result As String

            Result = Chr(KeyAscii)
            ' Comparing single-character strings orders by character code, so only "0" to "9" pass
            ' the range test.
            If ((Result < "0" Or Result > "9") And Result <> vbBack And Result <> ".") Then
                KeyAscii = 0
            End If
            ' A rejected key becomes character 0 and is marked handled, so nothing reaches the
            ' text box.
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ' Errors are logged through ERROR_CODE with the form title and method name instead of
            ' being raised.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
