Imports System.Data.OleDb

Public Class form68
    ' The branch's warehouses: Wshow rows with FTYPE '4'. A new warehouse also gets its quantity
    ' columns in the branch's Whs table (OpenQnt, InQnt, OutQnt, Blnc and RackNo followed by "4"
    ' and the warehouse number), which the item screens and stock reports read, and its sale price
    ' column in the branch's Itms table (Sal0Price followed by "4" and the number).

    Private Sub form68_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DGV1.ReadOnly = True
            DGV1.AllowUserToAddRows = False
            DGV1.RowHeadersVisible = False
            DGV1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            FillList()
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

    Private Sub FillList()
        Dim dt As DataTable = Qry("Select CODE , NAME From Wshow Where FTYPE = '4' And BRAN = ? Order by DNUM", Trim(Brn_NO))
        DGV1.DataSource = dt
        If DGV1.Columns.Count = 2 Then
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الرقم", "No.")
            DGV1.Columns(1).HeaderText = If(LANG = 0, "اسم المستودع", "Warehouse")
            DGV1.Columns(1).Width = 250
        End If
        Dim MNo As Integer = 0
        For Each r As DataRow In dt.Rows
            If Val(r.Item("CODE").ToString) > MNo Then MNo = Val(r.Item("CODE").ToString)
        Next
        TxtCode.Text = (MNo + 1).ToString
        TxtName.Text = ""
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TxtCode.Text = DGV1.Rows(e.RowIndex).Cells(0).Value.ToString
        TxtName.Text = DGV1.Rows(e.RowIndex).Cells(1).Value.ToString
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim TCode As String = Trim(TxtCode.Text)
            If Val(TCode) <= 0 Or Trim(TxtName.Text) = "" Then
                MsgBox("برجاء ادخال رقم واسم المستودع" & vbCrLf & "Enter the warehouse number and name", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If Qry("Select DNUM From Wshow Where FTYPE = '4' And BRAN = ? And CODE = ?", Trim(Brn_NO), TCode).Rows.Count > 0 Then
                Exe("Update Wshow Set NAME = ? Where FTYPE = '4' And BRAN = ? And CODE = ?", Trim(TxtName.Text), Trim(Brn_NO), TCode)
            Else
                Exe("Insert Into Wshow (FTYPE , BRAN , CODE , NAME) Values ('4' , ? , ? , ?)", Trim(Brn_NO), TCode, Trim(TxtName.Text))
                For Each c As String In New String() {"OpenQnt", "InQnt", "OutQnt", "Blnc", "RackNo"}
                    If HasWhsCol(c & "4" & TCode) Then Continue For
                    Exe("Alter Table Whs" & Brn_NO & " Add " & c & "4" & TCode & If(c = "RackNo", " NVARCHAR(255) DEFAULT ''", " REAL DEFAULT 0"))
                Next
                If Not HasWhsCol("Sal0Price4" & TCode, "Itms") Then Exe("Alter Table Itms" & Brn_NO & " Add Sal0Price4" & TCode & " REAL DEFAULT 0")
                ' The item's sale price at this warehouse, which the invoice grids read (Sal0Price4 and
                ' the warehouse number, FillDgvWithItemNo).
                Dim HasPrice As Boolean = False
                For Each c As String In ReadTblFielsInList("Itms" & Brn_NO)
                    If c.ToUpper = ("Sal0Price4" & TCode).ToUpper Then HasPrice = True
                Next
                If Not HasPrice Then Exe("Alter Table Itms" & Brn_NO & " Add Sal0Price4" & TCode & " REAL DEFAULT 0")
            End If
            FillList()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            Dim TCode As String = Trim(TxtCode.Text)
            If Qry("Select DNUM From Wshow Where FTYPE = '4' And BRAN = ? And CODE = ?", Trim(Brn_NO), TCode).Rows.Count = 0 Then Exit Sub
            ' A warehouse that still holds stock or has documents is kept.
            Dim Used As Boolean = Qry("Select ItmNo From ItmMov" & Brn_NO & " Where CODE2 = ?", "4" & TCode).Rows.Count > 0 _
                               Or Qry("Select ItmNo From SalInv" & Brn_NO & " Where CODE2 = ?", "4" & TCode).Rows.Count > 0 _
                               Or Qry("Select ItmNo From PurInv" & Brn_NO & " Where CODE2 = ?", "4" & TCode).Rows.Count > 0
            If Not Used And HasWhsCol("Blnc4" & TCode) Then
                Used = Qry("Select ItmNo From Whs" & Brn_NO & " Where Blnc4" & TCode & " <> 0").Rows.Count > 0
            End If
            If Used Then
                MsgBox("لا يمكن حذف مستودع عليه حركات او ارصدة" & vbCrLf & "A warehouse with movements or stock cannot be deleted", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If MsgBox("حذف المستودع " & TxtName.Text & " ؟" & vbCrLf & "Delete warehouse " & TxtName.Text & " ?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            Exe("Delete From Wshow Where FTYPE = '4' And BRAN = ? And CODE = ?", Trim(Brn_NO), TCode)
            FillList()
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
