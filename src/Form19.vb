Imports System.Data.OleDb

Public Class Form19
    ' The drop-down lists kept in DefCard: each list is one FType, per workshop (Pic holds
    ' LOC_TYPE and ShRoom_NO, as Form54 and Form92 read them back).
    Private ListTypes() As String = {"919", "920", "921"}

    Private Sub Form19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmbList.Items.Clear()
            ' LANG 0 gives the Arabic labels and any other value gives English. Both lists have
            ' three entries in the order of ListTypes, so an index picks the same FType in either
            ' language.
            If LANG = 0 Then
                CmbList.Items.AddRange(New Object() {"المهندسين", "الفنيين", "انواع الوقود"})
            Else
                CmbList.Items.AddRange(New Object() {"Engineers", "Technicians", "Fuel types"})
            End If
            DGV1.ColumnCount = 1
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الاسم", "Name")
            DGV1.Columns(0).Width = 350
            ' Setting index 0 raises SelectedIndexChanged, which loads the first list. It has to
            ' follow the column setup above so that the added rows have a column to fill.
            CmbList.SelectedIndex = 0
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbList.SelectedIndexChanged
        Try
            ' An index of -1 occurs when the selection is cleared, and ListTypes(-1) would throw.
            If CmbList.SelectedIndex < 0 Then Exit Sub
            DGV1.Rows.Clear()
            Dim cn As New OleDbConnection(SqlProviderStr)
            ' Only the table name is pasted in, with the trimmed branch number, so Brn_NO " 3"
            ' reads DefCard3. The filter values are positional parameters added in the order of
            ' the ? marks. Ordering by ID returns names in the order they were inserted.
            Dim da As New OleDbDataAdapter("Select Name From DefCard" & Trim(Brn_NO) & " Where FType = ? And Pic = ? Order By ID ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", ListTypes(CmbList.SelectedIndex))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE) & Trim(ShRoom_NO))
            Dim dt As New DataTable("CustTbl")
            ' Fill opens the closed connection and closes it again afterwards.
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                DGV1.Rows.Add(dt.Rows(i).Item("Name").ToString)
            Next
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If CmbList.SelectedIndex < 0 Then Exit Sub
            Dim TType As String = ListTypes(CmbList.SelectedIndex)
            Dim TPic As String = Trim(LOC_TYPE) & Trim(ShRoom_NO)
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            ' Saving replaces the whole list: every row for this type and workshop is deleted,
            ' then the grid is written back. With no transaction, an error after the delete leaves
            ' only the rows inserted so far.
            Dim cmd As New OleDbCommand("Delete From DefCard" & Trim(Brn_NO) & " Where FType = ? And Pic = ?", cn)
            cmd.Parameters.AddWithValue("?", TType)
            cmd.Parameters.AddWithValue("?", TPic)
            cmd.ExecuteNonQuery()
            ' TSer counts only rows actually written, so blank rows leave no gaps. For example,
            ' grid rows "A", "", "B" are stored with DefSer 1 and 2. DNum receives the same number
            ' as text.
            Dim TSer As Integer = 0
            For Each r As DataGridViewRow In DGV1.Rows
                ' The grid's empty new-entry row is not part of the list.
                If r.IsNewRow Then Continue For
                If Trim(Convert.ToString(r.Cells(0).Value)) = "" Then Continue For
                TSer += 1
                cmd = New OleDbCommand("Insert Into DefCard" & Trim(Brn_NO) & " (FType , DefSer , DNum , Name , Pic , BrnNo) Values (? , ? , ? , ? , ? , ?)", cn)
                cmd.Parameters.AddWithValue("?", TType)
                cmd.Parameters.AddWithValue("?", TSer)
                cmd.Parameters.AddWithValue("?", CStr(TSer))
                cmd.Parameters.AddWithValue("?", Trim(Convert.ToString(r.Cells(0).Value)))
                cmd.Parameters.AddWithValue("?", TPic)
                cmd.Parameters.AddWithValue("?", Trim(Brn_NO))
                cmd.ExecuteNonQuery()
            Next
            cmd.Dispose()
            cn.Close()
            MsgBox("تم الحفظ" & vbCrLf & "Saved", MsgBoxStyle.Information, "رسالة .. Message")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every way of closing the form, including BtnExit, returns to the home page.
    ''' </summary>
    Private Sub Form19_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub
End Class
