Imports System.Data.OleDb
Imports ADODB
Imports System.Runtime.InteropServices

''' <summary>
''' Lookup dialog. The global form6list chooses the list at load and the destination when a row is
''' chosen. QS_ROWNO is the row in the caller's grid that receives the choice.
''' </summary>
Public Class Form41
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Const SWP_NOMOVE As Short = &H2
    Const SWP_NOSIZE As Short = &H1
    Const HWND_TOPMOST As Short = -1
    Const HWND_NOTOPMOST As Short = -2
    ''' <summary>
    ''' LASTROW is set by CellClick and by the keys pressed in the search box, and read by B3_Click
    ''' for most destinations.
    ''' </summary>
    Dim LASTROW As Integer
    Dim PREVIEWROW As Integer
    ''' <summary>
    ''' EndSearchRow bounds the Up and Down search buttons.
    ''' </summary>
    Dim EndSearchRow As Integer = 0
    ''' <summary>
    ''' The Dname condition that DGVSearch sets and FILL_LIST adds to the list's own SELECT; empty
    ''' on load and while the search text is empty.
    ''' </summary>
    Dim SearchCond As String = ""
    ''' <summary>
    ''' With this flag, RemoveMenu treats nPosition as a zero-based position rather than a command
    ''' id.
    ''' </summary>
    Const MF_BYPOSITION = &H400

    <DllImport("user32.dll")> _
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll")> _
    Public Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function

    <DllImport("user32.dll")> _
    Public Shared Function RemoveMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    End Function


#Region "Global Declarations"
    ''' <summary>
    ''' The DataSet is shared by every load. DGVSearch looks up its "Cod" table by name.
    ''' </summary>
    Dim accessDataSet As New DataSet()
    Dim accessConnection As New OleDbConnection()
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Refills the shared accessDataSet from one Jet file and binds the grid to its first table.
    ''' The connection is reused across calls, and ConnectionString cannot be changed while it is
    ''' open, so it must be closed before the next call.
    ''' </summary>
    Private Sub loadData(ByVal SelectString As String, ByVal tableName As String, ByVal DBPathName As String)
        start_time = Now

        'Clear DataSet
        accessDataSet.RejectChanges()
        ' Clearing first stops a new search from appending its rows to the previous result.
        accessDataSet.Clear()

        'Create Command objects
        Dim selectCmd As New OleDbCommand
        Dim updateCmd As New OleDbCommand()
        Dim accessDataAdapter As New OleDbDataAdapter()

        'Set the CommandText properties
        selectCmd.CommandText = SelectString

        Call accessDataSet.BeginInit()

        'Define Connection object
        accessConnection.ConnectionString = _
           "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName

        'Open Connection
        accessConnection.Open()
        Try
        selectCmd.Connection = accessConnection
        accessDataAdapter.SelectCommand = selectCmd

        ' The adapter's default table name "Table" is mapped to tableName. DGVSearch depends on
        ' this, because it looks up Tables("Cod").
        accessDataAdapter.TableMappings.AddRange( _
           New System.Data.Common.DataTableMapping() _
           {New System.Data.Common.DataTableMapping("Table", tableName)})
        accessDataAdapter.Fill(accessDataSet)

        DGV1.AutoGenerateColumns = True
        DGV1.DataSource = accessDataSet.Tables(0)

        Finally
        'Close Connection
        accessConnection.Close()
        End Try
        ' The counter is refreshed because rebinding moves the current row.
        GetRowNoByCurrRow()
    End Sub
    ''' <summary>
    ''' Shows the 1-based position against the total, so the third of 10 rows shows "3 / 10". With
    ''' one row or none the box stays empty. With no current row the access throws, and the Catch
    ''' handles it.
    ''' </summary>
    Private Sub GetRowNoByCurrRow()
        Try
            TxtRowNo.Text = ""


            If DGV1.RowCount > 1 Then
                If DGV1.CurrentRow.Index >= 0 Then
                    TxtRowNo.Text = DGV1.CurrentRow.Index + 1

                    TxtRowNo.Text = TxtRowNo.Text & " / " & DGV1.RowCount
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Used after keyboard moves, because setting Row.Selected does not move CurrentRow, so only
    ''' SelectedRows shows the new position.
    ''' </summary>
    Private Sub GetRowNoBySelectRow()
        Try
            TxtRowNo.Text = ""

            If DGV1.RowCount > 1 Then
                If DGV1.SelectedRows(0).Index >= 0 Then
                    TxtRowNo.Text = DGV1.SelectedRows(0).Index + 1
                    TxtRowNo.Text = TxtRowNo.Text & " / " & DGV1.RowCount
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "Combo Events"

    Private Sub Form6_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the main window on every close path, including the title bar and B4.
    ''' </summary>
    Private Sub Form6_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If MDIParent1.Enabled <> True Then
                MDIParent1.Enabled = True
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DGV1.ReadOnly = True
            ' Without the new row, RowCount is the number of records: FILL_LIST writes each record into
            ' a row of its own, and a search that finds none sets RowCount to 0.
            DGV1.AllowUserToAddRows = False
            Me.Text = "بيانــات العمــــلاء"
            ' Codes pair a calling form with one of its fields. For example, 1201 and 1202 both
            ' return to Form12, into Combcracc/Txtcraccno and Combdbacc/Txtdbaccno respectively.
            Select Case Val(form6list)
                ' For the account lists, Load sets no layout, because FILL_LIST takes the columns
                ' from the query result.
                Case 6, 1201, 1202, 1301, 1302, 999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3901, 3902
                Case 3201
                    Me.CombBrn.Items.Add("رقم الحساب")
                    Me.CombBrn.Items.Add("اسم ألحساب")
                    ' Flag 3 is SWP_NOSIZE (&H1) plus SWP_NOMOVE (&H2). The window is kept above
                    ' other windows without moving or resizing it.
                    SetWindowPos(Me.Handle.ToInt32(), HWND_TOPMOST, 0, 0, 0, 0, 3)
                    ' Unbound layout: column 0 holds a running number, column 1 the code and
                    ' column 2 the name, which are the cells B3_Click returns.
                    DGV1.ColumnCount = 3
                    ' These placeholder rows are replaced when FILL_LIST sets RowCount to the
                    ' number of rows read.
                    DGV1.RowCount = 3
                    DGV1.Columns(0).Width = 35
                    DGV1.Columns(0).Name = "م"

                    DGV1.Columns(1).Width = 75
                    DGV1.Columns(1).Name = "كود"

                    DGV1.Columns(2).Width = 175
                    DGV1.Columns(2).Name = "اسم الحساب"
                Case 2001
                    Me.CombBrn.Items.Add("رقم القطعة")
                    Me.CombBrn.Items.Add("اسم القطعة")
                    Me.CombBrn.Items.Add("المدينة")
                    Me.CombBrn.Items.Add("المبلغ")
                    SetWindowPos(Me.Handle.ToInt32(), HWND_TOPMOST, 0, 0, 0, 0, 3)
                    DGV1.ColumnCount = 10
                    DGV1.RowCount = 3
                    DGV1.Columns(0).Width = 35
                    DGV1.Columns(0).Name = "م"

                    DGV1.Columns(1).Width = 75
                    DGV1.Columns(1).Name = "كود"

                    DGV1.Columns(2).Width = 175
                    DGV1.Columns(2).Name = "اسم القطعة"

                    DGV1.Columns(3).Width = 75
                    DGV1.Columns(3).Name = "المدينة"

                    DGV1.Columns(4).Width = 75
                    DGV1.Columns(4).Name = "المبلغ"

                    DGV1.Columns(5).Width = 125
                    DGV1.Columns(5).Name = "الحي"

                    DGV1.Columns(6).Width = 125
                    DGV1.Columns(6).Name = "شمال"

                    DGV1.Columns(7).Width = 125
                    DGV1.Columns(7).Name = "جنوب"

                    DGV1.Columns(8).Width = 125
                    DGV1.Columns(8).Name = "شرق"

                    DGV1.Columns(9).Width = 125
                    DGV1.Columns(9).Name = "غرب"

            End Select
            Call FILL_LIST()
            RdPartOfWord.Checked = True
            ' The first search column is chosen only when the list added any.
            If CombBrn.Items.Count > 0 Then CombBrn.SelectedIndex = 0

            Dim hMenu As IntPtr
            Dim nCount As Integer

            ' Passing False returns the window's own copy of the system menu, which can be
            ' changed.
            hMenu = GetSystemMenu(Me.Handle, False)

            ' Get the number of menu items
            nCount = GetMenuItemCount(hMenu)
            ' Remove the last two items on the system menu:
            ' the separator bar and the Close item.
            RemoveMenu(hMenu, nCount - 1, MF_BYPOSITION)
            ' The higher position is removed first, so removing it does not shift position nCount
            ' - 2. With Close gone from the system menu, the title-bar close button is disabled as
            ' well. The dialog is then left through B3 or B4.
            RemoveMenu(hMenu, nCount - 2, MF_BYPOSITION)

            MinimizeBox = False
            MaximizeBox = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub FILL_LIST()
        Try
            ' Tables and files are suffixed with the branch number. When Brn_NO is 2, the query
            ' reads COD2 from COD2.MDB.
            Select Case Val(form6list)
                Case 6, 1201, 1202, 1301, 1302, 999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3901, 3902

                    ' 3601 adds the Dacc_type0/Dacc_type filter and a fifth column, daddress. 3701
                    ' reads table COD with no suffix and no DSECONDRY filter.
                    If Val(form6list) = 3601 Then
                        loadData("SELECT dcode1,DNAME,DPHONE,DPAGER , daddress FROM COD" & Brn_NO & " WHERE Dacc_type0 = '1' And Dacc_type = '2' And DSECONDRY = 0 " & SearchCond, "Cod", DATA_PATH & "\COD" & Brn_NO & ".MDB")
                    ElseIf Val(form6list) = 3701 Then
                        loadData("SELECT dcode1,DNAME,DPHONE,DPAGER FROM COD " & Replace(SearchCond, " And ", " Where ", 1, 1), "Cod", DATA_PATH & "\COD" & Brn_NO & ".MDB")
                    Else
                        loadData("SELECT dcode1,DNAME,DPHONE,DPAGER FROM COD" & Brn_NO & " WHERE DSECONDRY = 0 " & SearchCond, "Cod", DATA_PATH & "\COD" & Brn_NO & ".MDB")
                    End If
                    ' A search runs FILL_LIST again, and the search columns are added only once.
                    If CombBrn.Items.Count = 0 Then
                        Me.CombBrn.Items.Add("رقم الحساب")
                        Me.CombBrn.Items.Add("اسم ألحساب")
                        Me.CombBrn.Items.Add("الهــاتف")
                        Me.CombBrn.Items.Add("الجوال")
                    End If
                    SetWindowPos(Me.Handle.ToInt32(), HWND_TOPMOST, 0, 0, 0, 0, 3)
                    ' Widths and headers apply to the bound columns in SELECT order: dcode1,
                    ' DNAME, DPHONE, DPAGER. The fifth column of 3601 keeps its default header.
                    DGV1.Columns(0).Width = 75
                    DGV1.Columns(0).HeaderText = "كود"
                    DGV1.Columns(1).Width = 175
                    DGV1.Columns(1).HeaderText = "اسم الحساب"
                    DGV1.Columns(2).Width = 75
                    DGV1.Columns(2).HeaderText = "الهاتـف"
                    DGV1.Columns(3).Width = 75
                    DGV1.Columns(3).HeaderText = "الجــوال"

                Case 3201
                    Dim cn As New OleDbConnection()
                    Dim cmd As New OleDbDataAdapter()
                    Dim table As New DataTable()

                    cn = New OleDbConnection(SqlProviderStr)
                    cmd = New OleDbDataAdapter("SELECT dcode1,DNAME,DPHONE,DPAGER FROM COD" & Brn_NO & " WHERE DSECONDRY = 0 " & SearchCond, cn)

                    table = New DataTable("CustTbl")
                    cmd.Fill(table)
                    ' RowCount must be set before the loop writes cells by index. With 120 rows
                    ' read, rows 0 to 119 exist and column 0 shows 1 to 120.
                    DGV1.RowCount = table.Rows.Count
                    MDIParent1.TPrg1.Minimum = 0
                    MDIParent1.TPrg1.Maximum = table.Rows.Count
                    MDIParent1.TPrg1.Value = 0
                    MDIParent1.TPrg1.Visible = True
                    MDIParent1.TPrg1.Visible = True
                    For row As Integer = 0 To table.Rows.Count - 1
                        DGV1.Rows(row).Cells(0).Value = row + 1
                        DGV1.Rows(row).Cells(1).Value = table.Rows(row).Item("dcode1").ToString()
                        DGV1.Rows(row).Cells(2).Value = table.Rows(row).Item("DNAME").ToString()
                    Next
                    table.Clear()
                    table.Dispose()

                    ' Closing connection.
                    cn.Close()
                Case 2001
                    Dim cn As New OleDbConnection()
                    Dim cmd As New OleDbDataAdapter()
                    Dim table As New DataTable()

                    cn = New OleDbConnection(SqlProviderStr)
                    cmd = New OleDbDataAdapter("SELECT dcode1,DNAME,daddress,email,daddress2,DPHONE,DPHONE2,dtelx,dtelother FROM costCOD WHERE DSECONDRY = 0 " & SearchCond, cn)

                    table = New DataTable("CustTbl")
                    cmd.Fill(table)
                    DGV1.RowCount = table.Rows.Count
                    MDIParent1.TPrg1.Minimum = 0
                    MDIParent1.TPrg1.Maximum = table.Rows.Count
                    MDIParent1.TPrg1.Value = 0
                    MDIParent1.TPrg1.Visible = True
                    MDIParent1.TPrg1.Visible = True
                    For row As Integer = 0 To table.Rows.Count - 1
                        ' Cells 1 to 9 take the nine selected fields in SELECT order.
                        DGV1.Rows(row).Cells(0).Value = row + 1
                        DGV1.Rows(row).Cells(1).Value = table.Rows(row).Item("dcode1").ToString()
                        DGV1.Rows(row).Cells(2).Value = table.Rows(row).Item("DNAME").ToString()
                        DGV1.Rows(row).Cells(3).Value = table.Rows(row).Item("daddress").ToString()
                        DGV1.Rows(row).Cells(4).Value = table.Rows(row).Item("email").ToString()
                        DGV1.Rows(row).Cells(5).Value = table.Rows(row).Item("daddress2").ToString()
                        ' DataRow lookup by name falls back to a case-insensitive match, so
                        ' "dphone" finds DPHONE.
                        DGV1.Rows(row).Cells(6).Value = table.Rows(row).Item("dphone").ToString()
                        DGV1.Rows(row).Cells(7).Value = table.Rows(row).Item("dphone2").ToString()
                        DGV1.Rows(row).Cells(8).Value = table.Rows(row).Item("dtelx").ToString()
                        DGV1.Rows(row).Cells(9).Value = table.Rows(row).Item("dtelother").ToString()

                    Next

                    table.Clear()
                    table.Dispose()

                    ' Closing connection.
                    cn.Close()
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub TXTADDRESS_TextChanged(sender As Object, e As System.EventArgs) Handles TXTSEARCH.TextChanged
        Try
            Call DGVSearch(0, 1, 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub B2_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnDn.Click
        Try
            ' Down is allowed only while a row remains after EndSearchRow.
            If (EndSearchRow + 1) < DGV1.RowCount Then
                DGVSearch(EndSearchRow + 1, 1, 1)
            Else
                MsgBox("نهاية البحث")
            End If
            L2.Text = "rows =" & DGV1.RowCount & " E=" & EndSearchRow

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub B1_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnUp.Click
        Try
            If EndSearchRow <> 0 Then
                DGVSearch(EndSearchRow - 1, -1, 1)
            Else

                MsgBox("بدايه البحث")
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Reloads the list through FILL_LIST, with TXTSEARCH as a Dname filter added to the list's
    ''' own SELECT, so its source, filters and columns stay. Empty text reloads the whole list.
    ''' </summary>
    Private Sub DGVSearch(StartSearch As Integer, SStep As Integer, UpDnCase As Integer)
        Try
            Dim rowcount As Integer = 0
            If TXTSEARCH.Text = "" Then
                lblSelectString.Text = "Select Command"

                SearchCond = ""
                Call FILL_LIST()
                Exit Sub
            End If
            Dim DataTblToSearch As DataTable = Me.accessDataSet.Tables("Cod")

            Dim selectString As String

            ' The three modes differ only in the wildcards added below.
            If RdFromFirst.Checked = True Then
                selectString = " And Dname Like "

            ElseIf RdWholWord.Checked = True Then
                selectString = " And Dname Like "

            ElseIf RdPartOfWord.Checked = True Then

                selectString = " And Dname Like "

            End If
            Try
                If RdFromFirst.Checked = True Then
                    ' Single quotes are doubled to keep the literal intact: O'Neil becomes LIKE
                    ' 'O''Neil%'. The Jet OLE DB provider treats % as any run of characters.
                    selectString = selectString & " '" & TXTSEARCH.Text.Replace("'", "''") & "%'"

                ElseIf RdWholWord.Checked = True Then
                    ' Without a wildcard, LIKE matches only the whole name.
                    selectString = selectString & " '" & TXTSEARCH.Text.Replace("'", "''") & "'"

                ElseIf RdPartOfWord.Checked = True Then
                    ' With "Ali", this gives LIKE '%Ali%', which matches the text anywhere in the
                    ' name.
                    selectString = selectString & " '%" & TXTSEARCH.Text.Replace("'", "''") & "%'"

                End If
                SearchCond = selectString
                Call FILL_LIST()


                lblSelectString.Text = "Select Command = " & selectString

            Catch ex As Exception
                Dim st As New StackTrace(ex, True)
                ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            End Try
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            ' LASTROW is the source row that most B3_Click cases read: the clicked row, read
            ' before its text is copied.
            LASTROW = DGV1.CurrentRow.Index
            ' CombBrn.SelectedIndex + 1 skips column 0. Index 0 copies column 1, and with nothing
            ' selected (-1) column 0 is copied, a blank cell as empty text, so the search is always
            ' handed back. The copy does not run DGVSearch, so the grid is not reloaded and LASTROW
            ' stays on the clicked record.
            RemoveHandler TXTSEARCH.TextChanged, AddressOf TXTADDRESS_TextChanged
            TXTSEARCH.Text = "" & DGV1.Rows(DGV1.CurrentRow.Index).Cells(CombBrn.SelectedIndex + 1).Value
            AddHandler TXTSEARCH.TextChanged, AddressOf TXTADDRESS_TextChanged

            l1.Text = "laserow = " & LASTROW
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            B3_Click(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTSEARCH_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXTSEARCH.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Cancel: nothing is written back to the caller.
    ''' </summary>
    Private Sub B4_Click(sender As System.Object, e As System.EventArgs) Handles B4.Click
        Try
            MDIParent1.Enabled = True
            MDIParent1.Select()
            Me.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub

    Private Sub B3_Click(sender As System.Object, e As System.EventArgs) Handles B3.Click
        Dim f4 As Form4, F38 As Form38, F39 As Form39
        Dim F12 As Form12, F36 As Form36, F13 As Form13, F37 As Form37, F7 As Form7, F32 As Form32, F28 As Form28
        Try
            ' The main window is re-enabled here and not only in FormClosed, because the hide path
            ' below never raises FormClosed.
            MDIParent1.Enabled = True
            MDIParent1.Select()

            ' form6list names both the calling form and the controls that receive the choice. The
            ' caller is found by name in Application.OpenForms, so it must still be open. If it is
            ' not, Item returns Nothing, the assignment throws, and the Catch below handles it.
            Select Case form6list
                Case 6
                    f4 = Application.OpenForms.Item("Form4")
                    f4.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGV1.Rows(LASTROW).Cells(1).Value
                    f4.DGV1.Rows(QS_ROWNO).Cells(4).Value = DGV1.Rows(LASTROW).Cells(2).Value
                    f4.C1.Visible = False
                    If f4.DGV1.Rows(QS_ROWNO).Cells(4).Visible = True Then
                        f4.DGV1.Rows(QS_ROWNO).Cells(4).Selected = True
                    End If

                    f4.DGV1.Select()
                Case 3801
                    F38 = Application.OpenForms.Item("Form38")
                    F38.DGV1.Rows(QS_ROWNO).Cells(2).Value = DGV1.Rows(LASTROW).Cells(1).Value
                    F38.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGV1.Rows(LASTROW).Cells(2).Value
                    F38.C1.Visible = False
                    If F38.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                        F38.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                    End If
                    F38.DGV1.Select()
                Case 3901
                    F39 = Application.OpenForms.Item("Form39")
                    F39.DGV1.Rows(QS_ROWNO).Cells(2).Value = DGV1.Rows(LASTROW).Cells(1).Value
                    F39.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGV1.Rows(LASTROW).Cells(2).Value
                    F39.C1.Visible = False
                    If F39.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                        F39.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                    End If
                    F39.DGV1.Select()
                Case 3802
                    F38 = Application.OpenForms.Item("Form38")
                    F38.Combdbacc.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F38.Txtdbaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F38.Txtdbaccno.Select()
                Case 3902
                    F39 = Application.OpenForms.Item("Form39")
                    F39.CombCrAcc.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F39.TxtCrAccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F39.TxtCrAccno.Select()

                Case 1201
                    F12 = Application.OpenForms.Item("Form12")
                    Dim row As DataGridViewRowCollection = DGV1.Rows
                    ' This case reads the selected row rather than LASTROW. It takes the Combcracc
                    ' text from cell 1 and the Txtcraccno text from cell 0.
                    F12.Combcracc.Text = DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(1).Value.ToString
                    F12.Txtcraccno.Text = DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(0).Value.ToString
                    F12.Txtcraccno.Select()
                Case 2801
                    F28 = Application.OpenForms.Item("Form28")
                    F28.CombNo.Items.Clear()
                    ' Form28's CombNo is left holding only the chosen code, so index 0 is that
                    ' code.
                    F28.CombNo.Items.Add(DGV1.Rows(LASTROW).Cells(1).Value)
                    F28.CombNo.SelectedIndex = 0
                    F28.CombNo.Select()
                Case 1202
                    F12 = Application.OpenForms.Item("Form12")
                    F12.Combdbacc.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F12.Txtdbaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F12.Txtdbaccno.Select()
                Case 1301
                    F13 = Application.OpenForms.Item("Form13")
                    F13.Combcracc.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F13.Txtcraccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F13.Txtcraccno.Select()
                Case 3601
                    F36 = Application.OpenForms.Item("Form36")
                    F36.Combaccname.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F36.Txtaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F36.Combaccname.Select()
                Case 3602
                    F36 = Application.OpenForms.Item("Form36")
                    F36.CmbDbAccName1.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F36.CmbDbAccNo1.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F36.CmbDbAccName1.Select()
                Case 3603
                    F36 = Application.OpenForms.Item("Form36")
                    F36.CmbDbAccName2.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F36.CmbDbAccNo2.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F36.CmbDbAccName2.Select()
                Case 3604
                    F36 = Application.OpenForms.Item("Form36")
                    F36.CmbPLAccName.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F36.TxtPLAccNo.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F36.CmbPLAccName.Select()
                Case 1302
                    F13 = Application.OpenForms.Item("Form13")
                    F13.Combdbacc.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F13.Txtdbaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F13.Txtdbaccno.Select()
                Case 701
                    F7 = Application.OpenForms.Item("Form7")
                    F7.Combaccname.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F7.Txtaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F7.Combaccname.Select()
                Case 3701
                    F37 = Application.OpenForms.Item("Form37")
                    F37.Combaccname.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F37.Txtaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F37.TxtNewNo.Select()
                Case 3201
                    F32 = Application.OpenForms.Item("Form32")
                    F32.Combaccname.Text = DGV1.Rows(LASTROW).Cells(2).Value
                    F32.Txtaccno.Text = DGV1.Rows(LASTROW).Cells(1).Value
                    F32.Combaccname.Select()
            End Select
            ' The first digit of form6list decides whether the dialog is hidden or closed. For 6,
            ' Left gives "6", so the form is only hidden and keeps its loaded list and state for
            ' the next call. For 3601, Left gives "3", so the form closes.
            If Val(Microsoft.VisualBasic.Left(form6list.ToString, 1)) = 6 Then
                Me.Visible = False
            Else
                Me.Close()
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub
    Private Sub CombBrn_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CombBrn.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' This dialog is hidden rather than closed, so its list and selection stay as they are while
    ''' Form15 is open.
    ''' </summary>
    Private Sub BtnTreeSearch_Click(sender As Object, e As EventArgs) Handles BtnTreeSearch.Click
        Try
            form15list = 601
            Form15.Show()
            Me.Hide()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Enter in the grid confirms the choice as well.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                B3_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every repaint, so focus returns to the search box whenever the form redraws.
    ''' </summary>
    Private Sub Form6_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTSEARCH_KeyDown(sender As Object, e As KeyEventArgs) Handles TXTSEARCH.KeyDown

        Try
            If DGV1.SelectedRows.Count = 0 Then Exit Sub
            Dim currentd As Integer = DGV1.SelectedRows(0).Index

            If e.KeyCode = Keys.Down Then
                ' Nothing happens when the last row is already selected.
                If DGV1.SelectedRows(0).Index = DGV1.RowCount - 1 Then
                    Exit Sub

                End If
                While 1
                    If DGV1.Rows(currentd + 1).Visible = True Then
                        DGV1.Rows(currentd + 1).Selected = True
                        Exit While
                    End If
                    If currentd = DGV1.RowCount - 1 Then
                        Exit While
                    End If
                    currentd = currentd + 1
                End While

                ' The row just selected is currentd + 1, so the grid scrolls to it when it is off
                ' screen.
                If DGV1.SelectedRows(0).Displayed = False Then
                    DGV1.FirstDisplayedScrollingRowIndex = DGV1.Rows(currentd + 1).Index
                End If
            ElseIf e.KeyCode = Keys.Up Then
                ' Nothing happens when the first row is already selected.
                If DGV1.SelectedRows(0).Index = 0 Then Exit Sub

                While 1
                    If currentd = 0 Then
                        Exit Sub
                    End If
                    If DGV1.Rows(currentd - 1).Visible = True Then
                        DGV1.Rows(currentd - 1).Selected = True
                        Exit While
                    End If
                    If currentd = 0 Then
                        Exit While
                    End If
                    currentd = currentd - 1
                End While

                ' The row just selected is currentd - 1.
                If DGV1.SelectedRows(0).Displayed = False Then
                    DGV1.FirstDisplayedScrollingRowIndex = DGV1.Rows(currentd - 1).Index
                End If
            End If
            GetRowNoBySelectRow()
            LASTROW = DGV1.SelectedRows(0).Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the search box confirms the choice, the same as the choose button.
    ''' </summary>
    Private Sub TXTSEARCH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXTSEARCH.KeyPress
        Try
            If (e.KeyChar = Convert.ToChar(13)) Then
                B3_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        Try
            GetRowNoByCurrRow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region
End Class
