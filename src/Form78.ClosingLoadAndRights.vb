' Prepares an entry screen on load, enforces the current user's rights on its six action buttons,
' and returns to the home page when the screen closes. The load handler styles the grid, hides
' some controls, fills the lookup lists from the branch's account table and then calls F78Validty.
' F78Validty stores six V78 rights flags from the UserValdty table, which the EnabledChanged
' handler checks again on every later change. Because that handler only ever disables a button, a
' button denied by a flag cannot stay enabled, whatever other code does.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime
Imports System.Math
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Reflection
Imports System.ComponentModel
Imports System.drawing.drawing2d
Imports System.Data.Odbc
Imports MoveResizeControl
Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    Private Sub Form78_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' Closes FORM, FORMT and FORMC in turn, then shows the home page; if any Close throws, the
    ''' remaining steps, including HomePageShow, are skipped and only the error is logged.
    ''' </summary>
    Private Sub Form78_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try

            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            msges()

            GForm_DESIGN("DesPo", "DesPo", Me, 1)
            ' The grid is built from the DesPo design before its header cells are restyled below,
            ' so the loop covers every column that preparation created.
            GDataGV_PREPARE("DesPo", "DesPo", Me, DGV1, MSGS78(18), "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            DGV1.EnableHeadersVisualStyles = False
            Dim HeaderCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
            HeaderCellStyle.BackColor = Color.LightBlue
            Dim i As Integer
            For i = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(i).HeaderCell.Style = HeaderCellStyle
            Next

            ' The maximum lengths are read from DesPo.Mdb under DES_PATH; a missing file or table
            ' lands in the Catch below and stops the rest of the load.
            c1_78_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesPo.Mdb", "DesPo")
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Delete and Save start disabled; the rights handler never re-enables them, so other
            ' code must turn them on.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            LOCK_OBJECTS()
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False

            PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 401
            form27list = 4
            windno(78) = 1
            KeyPreview = True
            ButonsSize()


            curr_items(CmbCurrency)
            CombNoCopy01.Visible = False

            If LANG = 0 Then
                ' Both languages run the same two queries against the branch table, for example
                ' Cod3 when Brn_NO is 3, and differ only in the display column, Dname or Dname2. A
                ' LANG other than 0 or 1 leaves both lists unfilled.
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbVendorName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
            ElseIf LANG = 1 Then
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbVendorName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)

            End If


            FillCostCenters(CmbCostCenter)
            FILL_SalesMan(CmbSalesMan, Brn_NO)

            RdDlvryOk.Checked = True


            Dim Isfind As String = ""
            ' Only masked text boxes directly inside a top-level group box get the focus handler;
            ' boxes nested deeper, or placed on the form itself, are not wired.
            For Each Ctrl As Control In Controls
                If TypeOf (Ctrl) Is GroupBox Then
                    For Each Ctr As Control In Ctrl.Controls
                        If TypeOf (Ctr) Is MaskedTextBox Then
                            AddHandler Ctr.GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next
            ' The two discount entries are added in a fixed order, so code reading the selection
            ' by index sees percent first and amount second in either language.
            If LANG = 0 Then
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Disc. Per. %")
                CmbDiscType.Items.Add("Disc. Amount")


            End If

            If ScreenFit = True Then
                Dim resizeR As New FormResizer
                ' Scales the form from a base size of 1024 by 768 when screen fitting is on.
                resizeR.ResizeForm(Me, 1024, 768)
                'change the integers to the initial width & height of the form
            End If
            ' Rights are read only after every button has its initial state, so a denied right
            ' overrides whatever the earlier setup did.
            F78Validty()
            CheckChange()
            Cursor = Cursors.Arrow
            Fix781Acc = False
            Fix782Acc = False
            Dim F2ccStr As String
            ' AccUserFix returns a flag string whose first two characters are read separately:
            ' "10" sets Fix781Acc and leaves Fix782Acc False, while an empty string leaves both
            ' False.
            F2ccStr = AccUserFix(9, Fix781Acc, TxtVendorNo, CmbVendorName, Fix782Acc, LblPurAccNo, CmbPurAcc, False)
            If Val(Mid(Trim(F2ccStr), 1, 1)) = 1 Then Fix781Acc = True
            If Val(Mid(Trim(F2ccStr), 2, 1)) = 1 Then Fix782Acc = True

            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub F78Validty()


        Try


            Dim cn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim ds As New DataTable

            cn = New OleDbConnection(SqlProviderStr)
            ' OleDb binds the "?" markers by position, so the four AddWithValue calls must stay in
            ' the order UserNo, ftype, code, bran; the parameter names themselves are ignored.
            da = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code =  ? And bran = ? ", cn)
            da.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            da.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            da.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))

            ds = New DataTable("CustTbl")
            da.Fill(ds)
            ' Only the first matching row is used. With no row, the flags keep their earlier
            ' values and the buttons are left as they are.
            If ds.Rows.Count > 0 Then
                ' An empty column leaves its flag unchanged, so a blank Chk084 keeps V78Edit at
                ' its prior value instead of setting it to False.
                If Trim(ds.Rows(0).Item("Chk083").ToString) <> "" Then V78New = ds.Rows(0).Item("Chk083")
                If Trim(ds.Rows(0).Item("Chk084").ToString) <> "" Then V78Edit = ds.Rows(0).Item("Chk084")
                If Trim(ds.Rows(0).Item("Chk085").ToString) <> "" Then V78Del = ds.Rows(0).Item("Chk085")
                If Trim(ds.Rows(0).Item("Chk086").ToString) <> "" Then V78Rev = ds.Rows(0).Item("Chk086")
                If Trim(ds.Rows(0).Item("Chk087").ToString) <> "" Then V78Sav = ds.Rows(0).Item("Chk087")
                If Trim(ds.Rows(0).Item("Chk088").ToString) <> "" Then V78Prt = ds.Rows(0).Item("Chk088")

                ' Buttons are only ever disabled here, never enabled, so a granted right does not
                ' undo a disable done earlier in the load.
                If V78New = False Then BtnNew.Enabled = False
                If V78Edit = False Then BtnEdit.Enabled = False
                If V78Del = False Then BtnDelete.Enabled = False
                If V78Rev = False Then BtnReview.Enabled = False
                If V78Sav = False Then BtnSave.Enabled = False
                If V78Prt = False Then Btnprint.Enabled = False
            End If
            ds.Clear()
            da.Dispose()
            cn.Close()

        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V78New = False : V78Edit = False : V78Del = False
            V78Rev = False : V78Sav = False : V78Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub



    ''' <summary>
    ''' A single handler serves all six buttons and tells them apart by the control name. Turning a
    ''' button on without its right fires this handler, which switches it straight off again. That
    ''' second change fires the handler once more, but the button is already off, so no further
    ''' event follows.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As Object, e As EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try


            Dim BtnName As String
            ' The sender is typed as Object, so the name is read late-bound; a renamed button
            ' matches no Case and is no longer guarded.
            BtnName = Trim(sender.name)

            Select Case BtnName
                Case "BtnNew"
                    If V78New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V78Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V78Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V78Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V78Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V78Prt = False Then Btnprint.Enabled = False

            End Select

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
End Class
