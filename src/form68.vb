Imports System.Data.OleDb

Public Class form68
    ' The location setup, as its opener sets LocFType: the branch's warehouses (Wshow rows with
    ' FTYPE '4', WhsMenu) or workshops (FTYPE '5', chosen in CmbFType), the branches (FTYPE '0' with
    ' BRAN = CODE, MnuBrn) or the establishment's own row (FTYPE, BRAN and CODE '0', MnuEst; "E").
    ' A new warehouse or workshop also gets its quantity columns in the branch's Whs table
    ' (OpenQnt, InQnt, OutQnt, Blnc and RackNo followed by its type, "4" or "5", and its number),
    ' which the item screens, stock reports and the workshop's documents read, and its sale price
    ' column in the branch's Itms table (Sal0Price followed by the type and the number). A new
    ' branch gets its own tables, made from the templates (each table that branch 1 has with "1"
    ' after its name). Each save rebuilds the main window's location menus as MDIParent1_Load
    ' builds them, so the new location is in them at once.
    Public LocFType As String = "4"

    Private Sub form68_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DGV1.ReadOnly = True
            DGV1.AllowUserToAddRows = False
            DGV1.RowHeadersVisible = False
            DGV1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            CmbFType.Items.AddRange(If(LANG = 0, New Object() {"المستودعات", "ورش الصيانة"}, New Object() {"Warehouses", "Workshops"}))
            CmbFType.Visible = (LocFType = "4" Or LocFType = "5")
            BtnDelete.Visible = CmbFType.Visible
            TxtCode.ReadOnly = (LocFType = "E")
            If CmbFType.Visible Then CmbFType.SelectedIndex = Val(LocFType) - 4 Else FillList()
        Catch ex As Exception
            ShowErr(ex, "form68_Load")
        End Try
    End Sub

    Private Function HasWhsCol(ByVal TCol As String, Optional ByVal TTbl As String = "Whs") As Boolean
        Dim Cols As List(Of String) = ReadTblFielsInList(TTbl & Brn_NO)
        For Each c As String In Cols
            If c.ToUpper = TCol.ToUpper Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The Wshow rows this setup shows; LocVals gives the values of its "?" marks.
    ''' </summary>
    Private Function LocWhere() As String
        If LocFType = "E" Then Return "FTYPE = '0' And BRAN = '0' And CODE = '0'"
        If LocFType = "0" Then Return "FTYPE = '0' And BRAN = CODE And BRAN <> '0'"
        Return "FTYPE = ? And BRAN = ?"
    End Function

    Private Function LocVals() As Object()
        If LocFType = "E" Or LocFType = "0" Then Return New Object() {}
        Return New Object() {LocFType, Trim(Brn_NO)}
    End Function

    Private Sub FillList()
        Dim dt As DataTable = Qry("Select CODE , NAME From Wshow Where " & LocWhere() & " Order by DNUM", LocVals())
        DGV1.DataSource = dt
        If DGV1.Columns.Count = 2 Then
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الرقم", "No.")
            DGV1.Columns(1).HeaderText = If(LANG = 0, "الاسم", "Name")
            DGV1.Columns(1).Width = 250
        End If
        Dim MNo As Integer = 0
        For Each r As DataRow In dt.Rows
            If Val(r.Item("CODE").ToString) > MNo Then MNo = Val(r.Item("CODE").ToString)
        Next
        TxtCode.Text = (MNo + 1).ToString
        TxtName.Text = ""
        If LocFType = "E" Then
            TxtCode.Text = "0"
            If dt.Rows.Count > 0 Then TxtName.Text = dt.Rows(0).Item("NAME").ToString
        End If
    End Sub

    Private Sub CmbFType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFType.SelectedIndexChanged
        Try
            LocFType = CStr(CmbFType.SelectedIndex + 4)
            FillList()
        Catch ex As Exception
            ShowErr(ex, "CmbFType_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TxtCode.Text = DGV1.Rows(e.RowIndex).Cells(0).Value.ToString
        TxtName.Text = DGV1.Rows(e.RowIndex).Cells(1).Value.ToString
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim TCode As String = Trim(TxtCode.Text)
            If (Val(TCode) <= 0 And LocFType <> "E") Or Trim(TxtName.Text) = "" Then
                MsgBox("برجاء ادخال الرقم والاسم" & vbCrLf & "Enter the number and name", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Dim Vals As New List(Of Object)(LocVals())
            Vals.Add(TCode)
            If Qry("Select DNUM From Wshow Where " & LocWhere() & " And CODE = ?", Vals.ToArray).Rows.Count > 0 Then
                Vals.Insert(0, Trim(TxtName.Text))
                Exe("Update Wshow Set NAME = ? Where " & LocWhere() & " And CODE = ?", Vals.ToArray)
            ElseIf LocFType = "0" Then
                Exe("Insert Into Wshow (FTYPE , BRAN , CODE , NAME) Values ('0' , ? , ? , ?)", TCode, TCode, Trim(TxtName.Text))
                Dim Tbls As List(Of String) = GetAllTablesInSqlDB(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(SqlUserName), Trim(SqlPwd))
                For Each T As String In Tbls
                    If Tbls.Contains(T & "1") And Not Tbls.Contains(T & TCode) Then Exe("Select * Into " & T & TCode & " From " & T & " Where 0 = 1")
                Next
            Else
                Exe("Insert Into Wshow (FTYPE , BRAN , CODE , NAME) Values (? , ? , ? , ?)", LocFType, Trim(Brn_NO), TCode, Trim(TxtName.Text))
                For Each c As String In New String() {"OpenQnt", "InQnt", "OutQnt", "Blnc", "RackNo"}
                    If HasWhsCol(c & LocFType & TCode) Then Continue For
                    Exe("Alter Table Whs" & Brn_NO & " Add " & c & LocFType & TCode & If(c = "RackNo", " NVARCHAR(255) DEFAULT ''", " REAL DEFAULT 0"))
                Next
                ' The item's sale price at this location, which the invoice grids read (Sal0Price,
                ' the type and the number, FillDgvWithItemNo).
                If Not HasWhsCol("Sal0Price" & LocFType & TCode, "Itms") Then Exe("Alter Table Itms" & Brn_NO & " Add Sal0Price" & LocFType & TCode & " REAL DEFAULT 0")
            End If
            FillList()
            AddBrnsMenus()
            AddSTBrnsMenus()
            AddMNTBrnsMenus()
            AddStocksMenus()
            AddMaintsMenus()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            Dim TCode As String = Trim(TxtCode.Text)
            If Qry("Select DNUM From Wshow Where FTYPE = ? And BRAN = ? And CODE = ?", LocFType, Trim(Brn_NO), TCode).Rows.Count = 0 Then Exit Sub
            ' A location that still holds stock or has documents is kept.
            Dim Used As Boolean = Qry("Select ItmNo From ItmMov" & Brn_NO & " Where CODE2 = ?", LocFType & TCode).Rows.Count > 0 _
                               Or Qry("Select ItmNo From SalInv" & Brn_NO & " Where CODE2 = ?", LocFType & TCode).Rows.Count > 0 _
                               Or Qry("Select ItmNo From PurInv" & Brn_NO & " Where CODE2 = ?", LocFType & TCode).Rows.Count > 0
            If Not Used And HasWhsCol("Blnc" & LocFType & TCode) Then
                Used = Qry("Select ItmNo From Whs" & Brn_NO & " Where Blnc" & LocFType & TCode & " <> 0").Rows.Count > 0
            End If
            If Used Then
                MsgBox("لا يمكن حذف مستودع عليه حركات او ارصدة" & vbCrLf & "A warehouse with movements or stock cannot be deleted", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If MsgBox("حذف المستودع " & TxtName.Text & " ؟" & vbCrLf & "Delete warehouse " & TxtName.Text & " ?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            Exe("Delete From Wshow Where FTYPE = ? And BRAN = ? And CODE = ?", LocFType, Trim(Brn_NO), TCode)
            FillList()
            AddStocksMenus()
            AddMaintsMenus()
        Catch ex As Exception
            ShowErr(ex, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub form68_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
