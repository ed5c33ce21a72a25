Imports System.Data.OleDb

''' <summary>
''' Lookup window. The global form6list chooses the list at load and where the chosen row goes:
''' 4201 / 4202 an account into Form42's credit (TxtCrAcc) or tax (TxtVatAcc) account boxes,
''' 5001 a land plot (costcod) into Form50's Cmbland. CombBrn picks the column TXTSEARCH filters.
''' The callers disable the main window before showing this one; it enables it again on close.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' The loaded list. DGV1 shows its DefaultView, and FilterList narrows it. It has no columns
    ''' until a load succeeds.
    ''' </summary>
    Dim ListTbl As New DataTable
    ''' <summary>
    ''' These run parallel to CombBrn's items: item i is the caption for field i, and the grid
    ''' header for column i.
    ''' </summary>
    Dim ListFields As New List(Of String)

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                Me.Text = "Search"
                Lbl1.Text = "Search in"
                B3.Text = "Select"
                B4.Text = "Exit"
            End If
            ' Both are cleared together so the two lists stay aligned.
            CombBrn.Items.Clear()
            ListFields.Clear()
            Dim SSql As String = ""
            ' Any other form6list value leaves SSql empty, so the grid and the field list stay
            ' empty.
            Select Case Val(form6list)
                Case 4201, 4202
                    ' Only posting accounts (DSECONDRY = 0) of the current branch are listed.
                    SSql = "SELECT DCODE1 , DNAME FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 ORDER BY DCODE1 "
                    AddField("DCODE1", "رقم الحساب", "Account No.")
                    AddField("DNAME", "اسم الحساب", "Account name")
                Case 5001
                    SSql = "SELECT DCODE1 , DNAME , daddress , daddress2 FROM costcod WHERE DSECONDRY = 0 ORDER BY DCODE1 "
                    AddField("DCODE1", "رقم القطعة", "Plot No.")
                    AddField("DNAME", "اسم القطعة", "Plot name")
                    AddField("daddress", "المدينة", "City")
                    AddField("daddress2", "الحي", "District")
            End Select
            If SSql <> "" Then
                Dim Cn As New OleDbConnection(SqlProviderStr)
                Dim Da As New OleDbDataAdapter(SSql, Cn)
                ListTbl = New DataTable("ListTbl")
                Da.Fill(ListTbl)
                Da.Dispose()
                Cn.Close()
                DGV1.DataSource = ListTbl.DefaultView
                For I As Integer = 0 To DGV1.ColumnCount - 1
                    ' Headers come from CombBrn by position, so the query's column order must
                    ' match the order of the AddField calls.
                    DGV1.Columns(I).HeaderText = CombBrn.Items(I).ToString
                    ' Column 1, the name, is wider than the others.
                    DGV1.Columns(I).Width = If(I = 1, 200, 90)
                Next
            End If
            ' Setting the index raises SelectedIndexChanged, which runs the first filter.
            If CombBrn.Items.Count > 0 Then CombBrn.SelectedIndex = 0
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub AddField(ByVal TField As String, ByVal TTitleA As String, ByVal TTitleE As String)
        ListFields.Add(TField)
        CombBrn.Items.Add(If(LANG = 0, TTitleA, TTitleE))
    End Sub

    Private Sub Form6_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        FilterList()
        TXTSEARCH.Select()
    End Sub

    Private Sub Form6_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The callers disabled the main window while this one is open, so it is enabled again
            ' here.
            If MDIParent1.Enabled <> True Then MDIParent1.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose chosen column contains the search text; quotes and the LIKE wild
    ''' cards of the text are escaped for the row filter.
    ''' </summary>
    Private Sub FilterList()
        ' Before a load, or with no field chosen, the filter is left as it is.
        If ListTbl.Columns.Count = 0 Or CombBrn.SelectedIndex < 0 Then Exit Sub
        Dim TText As String = Trim(TXTSEARCH.Text)
        If TText = "" Then
            ListTbl.DefaultView.RowFilter = ""
        Else
            ' The [ is escaped first so the brackets added for * and % are not escaped again.
            ' Example: "50%" becomes "50[%]" and matches a literal percent sign.
            TText = TText.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            ' The field is converted to text so that numeric codes match on part of their digits.
            ' Example: "12" matches 112 and 1203.
            ListTbl.DefaultView.RowFilter = "Convert(" & ListFields(CombBrn.SelectedIndex) & ", 'System.String') LIKE '%" & TText & "%'"
        End If
    End Sub

    Private Sub TXTSEARCH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXTSEARCH.TextChanged, CombBrn.SelectedIndexChanged
        Try
            FilterList()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            B3_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Double-clicks on the header row (RowIndex −1) are ignored.
        If e.RowIndex >= 0 Then B3_Click(sender, e)
    End Sub

    Private Sub B3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B3.Click
        Try
            ' With no current row nothing is returned and the window stays open.
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            Dim TRow As DataRowView = CType(DGV1.CurrentRow.DataBoundItem, DataRowView)
            If TRow Is Nothing Then Exit Sub
            Select Case Val(form6list)
                Case 4201
                    ' If Form42 is not open, FRM is Nothing. Setting its text then throws, the
                    ' error is logged, and the window stays open.
                    Dim FRM As Form42 = Application.OpenForms("Form42")
                    FRM.TxtCrAcc.Text = TRow.Item("DCODE1").ToString
                    FRM.TxtCrAccName.Text = TRow.Item("DNAME").ToString
                Case 4202
                    Dim FRM As Form42 = Application.OpenForms("Form42")
                    FRM.TxtVatAcc.Text = TRow.Item("DCODE1").ToString
                    FRM.TxtVatAccName.Text = TRow.Item("DNAME").ToString
                Case 5001
                    Dim FRM As Form50 = Application.OpenForms("Form50")
                    ' Only the plot's name is written back, not its number.
                    FRM.Cmbland.Text = TRow.Item("DNAME").ToString
            End Select
            ' Closing also runs Form6_FormClosed, which enables the main window again.
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub B4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B4.Click
        Me.Close()
    End Sub

End Class
