Imports System.Data.OleDb

''' <summary>
''' Keeps the branch's traffic violations in table Trafics plus Brn_NO, keyed by DocNo. Load fills
''' the car type list and a read-only grid of saved violations, and NewDoc then prepares the next
''' number and today's date. Clicking a grid row loads that violation into the boxes. Saving deletes
''' any row with the shown DocNo and inserts the boxes again, so one button both adds and edits.
''' After a save or a delete the grid is refilled and a blank document is shown.
''' </summary>
Public Class Form25
    ' Traffic violations of the workshop's cars, one row per violation in Trafics<branch>.

    Private Sub Form25_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GFILL_cmbbox("", "Select Distinct CarType From Trafics" & Brn_NO & " Where CarType <> '' ", "CarType", CmbCarType)
            DGV1.ReadOnly = True
            DGV1.AllowUserToAddRows = False
            DGV1.RowHeadersVisible = False
            DGV1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            FillList()
            NewDoc()
        Catch ex As Exception
            ShowErr(ex, "Form25_Load")
        End Try
    End Sub

    Private Sub FillList()
        Dim dt As DataTable = Qry("Select DocNo , FDate , CarLwhaNo From Trafics" & Brn_NO & " Order by DocNo")
        DGV1.DataSource = dt
        ' Headers are set only when the query returned the three expected columns. The date stays
        ' hidden, and column 0 holds the DocNo that DGV1_CellClick reads.
        If DGV1.Columns.Count = 3 Then
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الرقم", "No.")
            DGV1.Columns(1).Visible = False
            DGV1.Columns(2).HeaderText = If(LANG = 0, "اللوحة", "Plate")
        End If
    End Sub

    Private Sub NewDoc()
        Dim dt As DataTable = Qry("Select Max(DocNo) As MDoc From Trafics" & Brn_NO)
        ' The next number is the highest DocNo plus one. On an empty table Max gives a null, Val
        ' of its empty text is 0, and the first document is 1.
        TxtDocNo.Text = (Val(dt.Rows(0).Item("MDoc").ToString) + 1).ToString
        MskFDATE.Text = Format(Now.Date, "dd/MM/yyyy")
        For Each t As Control In New Control() {TxtLwhano, CmbCarType, TxtOwnerName, TxtCustNo, TxtCustName, TxtTrafDesc, TxtAmount, TxtRemark}
            t.Text = ""
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            NewDoc()
        Catch ex As Exception
            ShowErr(ex, "BtnNew_Click")
        End Try
    End Sub

    Private Sub BtnCarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCarSearch.Click
        Try
            ' Form27 fills TxtLwhano, TxtOwnerName and CmbCarType (case 2502).
            form27list = 2502
            Form27.Show()
            MdiParent.Enabled = False
        Catch ex As Exception
            ShowErr(ex, "BtnCarSearch_Click")
        End Try
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            ' A click on the header row has index -1 and loads nothing.
            If e.RowIndex < 0 Then Exit Sub
            ' The row's DocNo is the key; if the row is gone from the table, no rows come back and
            ' the boxes keep their contents.
            Dim dt As DataTable = Qry("Select * From Trafics" & Brn_NO & " Where DocNo = ?", Val(DGV1.Rows(e.RowIndex).Cells(0).Value.ToString))
            If dt.Rows.Count = 0 Then Exit Sub
            With dt.Rows(0)
                TxtDocNo.Text = .Item("DocNo").ToString
                ' A missing or invalid date leaves the date box as it was.
                If IsDate(.Item("FDate")) Then MskFDATE.Text = Format(CDate(.Item("FDate")), "dd/MM/yyyy")
                TxtLwhano.Text = .Item("CarLwhaNo").ToString
                CmbCarType.Text = .Item("CarType").ToString
                TxtOwnerName.Text = .Item("OwnerName").ToString
                TxtCustNo.Text = .Item("CustNo").ToString
                TxtCustName.Text = .Item("CustName").ToString
                TxtTrafDesc.Text = .Item("TrafDesc").ToString
                TxtAmount.Text = .Item("Amount").ToString
                TxtRemark.Text = .Item("Remark").ToString
            End With
        Catch ex As Exception
            ShowErr(ex, "DGV1_CellClick")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Only the plate and a valid date are required. The other boxes may be empty, and Val
            ' turns a blank amount into 0.
            If Trim(TxtLwhano.Text) = "" Or Not IsDate(MskFDATE.Text) Then
                MsgBox("برجاء ادخال رقم اللوحة والتاريخ" & vbCrLf & "Enter the plate number and the date", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Deleting first makes the save an add-or-replace: an edited violation keeps its
            ' DocNo, and a new one finds nothing to delete.
            Exe("Delete From Trafics" & Brn_NO & " Where DocNo = ?", Val(TxtDocNo.Text))
            ' DateValue reads the date from the masked text. User_No and UserName record who saved
            ' last, and a Nothing USERNAME is stored as an empty string.
            Exe("Insert Into Trafics" & Brn_NO & " (DocNo , FDate , CarLwhaNo , CarType , OwnerName , CustNo , CustName , TrafDesc , Amount , Remark , User_No , UserName) Values (? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)", _
                Val(TxtDocNo.Text), DateValue(MskFDATE.Text), Trim(TxtLwhano.Text), Trim(CmbCarType.Text), Trim(TxtOwnerName.Text), Trim(TxtCustNo.Text), _
                Trim(TxtCustName.Text), Trim(TxtTrafDesc.Text), Val(TxtAmount.Text), Trim(TxtRemark.Text), USERNO, If(USERNAME, ""))
            FillList()
            NewDoc()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' Only an explicit Yes deletes. The DocNo shown is used as it stands, so for a
            ' never-saved number no row is removed.
            If MsgBox("هل تريد حذف المخالفة ؟" & vbCrLf & "Delete this violation?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            Exe("Delete From Trafics" & Brn_NO & " Where DocNo = ?", Val(TxtDocNo.Text))
            FillList()
            NewDoc()
        Catch ex As Exception
            ShowErr(ex, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form25_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
