' Sets up and tears down a cash purchases form and applies the current user's rights to its
' buttons. On load, the form and its DGV1 grid are built from the "DesPurCash" definitions, and
' the header cells are styled. Controls are hidden or locked, and the vendor and purchase-account
' lists are filled according to LANG and StokSys. F74Validty then reads one UserValdty row and
' turns off any action button the user is not allowed to use. Closing the form also closes three
' companion forms and shows the home page.
Imports System.Data.OleDb
Imports System.Math
Imports System.ComponentModel
Imports System.Reflection
Imports Microsoft.VisualBasic.PowerPacks


Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles Me.Click but has no body, so clicking the form surface has no effect.
    ''' </summary>
    Private Sub Form74_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' If any Close call throws, the remaining Close calls and HomePageShow are skipped and the
    ''' error is logged instead.
    ''' </summary>
    Private Sub Form74_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.FORM.Close()
            Me.FORMT.Close()
            Me.FORMC.Close()
            Call HomePageShow()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), (Len(st.ToString()) - st.ToString().LastIndexOf("e")) - 1)))

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: Delete and Save are switched off before F74Validty runs. F74Validty only ever
    ''' disables buttons, so both stay off once loading finishes.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call msges()
        Call GForm_DESIGN("DesPurCash", "DesPurCash", Me, 1)
        '========================================================================
        Call GDataGV_PREPARE("DesPurCash", "DesPurCash", Me, DGV1, "تجهيز شبكة المشتريات النقدية", "102")

        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Header visual styles must be off, or the LightBlue BackColor set below is not drawn.
        DGV1.EnableHeadersVisualStyles = False

        ' One style object is shared by every header cell, so changing it later recolours all
        ' headers at once.
        Dim dgvHeaderCellStyle1 As New DataGridViewCellStyle
        dgvHeaderCellStyle1.BackColor = Color.LightBlue
        Dim ii As Integer
        For ii = 0 To DGV1.ColumnCount - 1
            DGV1.Columns(ii).HeaderCell.Style = dgvHeaderCellStyle1
        Next

        ' Reads the length limits from the DesPurCash table in DesPurCash.Mdb, found under
        ' DES_PATH.
        c1_74_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\" & "DesPurCash.Mdb", "DesPurCash")
        '======================================================================================================================================================================
        C1.Visible = False
        CmbCurrency.Visible = False

        If BtnDelete.Enabled = True Then
            BtnDelete.Enabled = False
        End If
        If BtnSave.Enabled = True Then
            BtnSave.Enabled = False
        End If

        Call LOCK_OBJECTS()
        CombNo.Visible = False
        BDN.Visible = False
        BUP.Visible = False
        BtnSearch.Visible = False
        BtnImpData.Visible = False
        Call PrepareDGVPopMenu(0)


        form6list = 6
        form15list = 401
        form27list = 4

        windno(74) = 1
        ' Lets the form receive key events before the focused control does.
        Me.KeyPreview = True
        '--------------------------------------------------------------------------
        Call ButonsSize()
        '--------

        Call curr_items(CmbCurrency)
        CombNoCopy01.Visible = False

        ' Vendors come from the Cod table for this branch; for example, Brn_NO "1" reads Cod1.
        ' Names are shown from Dname when LANG is 0 and from Dname2 when LANG is 1. Any other LANG
        ' value leaves the list empty.
        If LANG = 0 Then
            Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And " & _
                             "( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbVendorName)
        ElseIf LANG = 1 Then
            Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And " & _
                             "( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbVendorName)
        End If

        ' The purchase-account filter depends on StokSys. With 0 it takes accounts where
        ' DACC_TYPE0 = '4'. With 1 it takes accounts where DACC_TYPE0 = '1' and DACC_TYPE2 = '16'.
        ' Any other value leaves CmbPurAcc unfilled.
        If StokSys = 0 Then
            If LANG = 0 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1' " & _
                                 " And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
            ElseIf LANG = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1' " & _
                                 " And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)
            End If
        ElseIf StokSys = 1 Then
            If LANG = 0 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' " & _
                                 " And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
            ElseIf LANG = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' " & _
                                 " And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)
            End If
        End If
        Call FillCostCenters(CmbCostCenter)
        Call FILL_SalesMan(CmbSalesMan, Brn_NO)
        RdDlvryOk.Checked = True

        '=============================================================
        Dim obj As Control, obj2 As Control, Mystr As String = ""
        ' Only MaskedTextBoxes that sit directly inside a GroupBox on the form get the GotFocus
        ' handler. Boxes nested any deeper are not wired.
        For Each obj In Me.Controls
            If TypeOf obj Is System.Windows.Forms.GroupBox Then
                For Each obj2 In obj.Controls
                    If TypeOf obj2 Is System.Windows.Forms.MaskedTextBox Then
                        AddHandler CType(obj2, System.Windows.Forms.MaskedTextBox).GotFocus, AddressOf txtTextChanged
                    End If
                Next
            End If
        Next

        ' Item index 0 is the percentage option and index 1 is the amount option, in both
        ' languages.
        If LANG = 0 Then
            CmbDiscType.Items.Add("نسبة الخصم ")
            CmbDiscType.Items.Add("مبلغ الخصم ")
        ElseIf LANG = 1 Then
            CmbDiscType.Items.Add("Discount Percentage")
            CmbDiscType.Items.Add("Discount Amount")
        End If

        If ScreenFit Then
            Dim myResizer As New FormResizer
            ' Rescales the form against a 1024x768 design size when ScreenFit is set.
            myResizer.ResizeForm(Me, 1024, 768)
        End If
        ' Rights are applied before CheckChange runs, so CheckChange sees the buttons already
        ' restricted.
        Call F74Validty()

        Call CheckChange()

        Me.Cursor = Cursors.Arrow
        Dim TheFix74Acc As String

        ' Both flags are reset before AccUserFix runs. The first character of its result sets
        ' Fix741Acc and the second sets Fix742Acc. For example, "10" gives True and False. An
        ' empty result gives Val("") = 0, so both stay False.
        Fix741Acc = False
        Fix742Acc = False
        TheFix74Acc = AccUserFix(5, Fix741Acc, TxtvatNo, CmbVendorName, Fix742Acc, LblPurAccNo, CmbPurAcc, False)
        If Val(Mid(Trim(TheFix74Acc), 1, 1)) = 1 Then
            Fix741Acc = True
        End If

        If Val(Mid(Trim(TheFix74Acc), 2, 1)) = 1 Then
            Fix742Acc = True
        End If

        '''''=============================================================================
        worker = New MoveResizeControl.controlHandler()
        worker.bindControls()
        worker.deselectAll()
    End Sub

    ''' <summary>
    ''' Reads one rights row matching the user, the location type, its location number and the
    ''' branch. Columns Chk043 to Chk048 map in turn to New, Edit, Delete, Review, Save and Print.
    ''' </summary>
    Private Sub F74Validty()
        Try

            Dim ContSqlConnection As New Data.OleDb.OleDbConnection
            Dim ContSqlDataAdapter As New Data.OleDb.OleDbDataAdapter
            Dim ContSqlDataTable As New DataTable

            ContSqlConnection = New Data.OleDb.OleDbConnection(SqlProviderStr)
            ' OleDb fills "?" placeholders by position, not by name. The four AddWithValue calls
            ' must therefore stay in the same order as the placeholders.
            ContSqlDataAdapter = New Data.OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = " & _
             " ? And bran = ? ", ContSqlConnection)
            ContSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            ContSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            ContSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            ContSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))

            ContSqlDataTable = New DataTable("CustTbl")
            ContSqlDataAdapter.Fill(ContSqlDataTable)

            ' If no row matches, the V74 flags keep their earlier values and no button is changed.
            If ContSqlDataTable.Rows.Count > 0 Then

                ' A blank column skips the assignment, so the flag keeps whatever value it already
                ' had.
                If Trim(ContSqlDataTable.Rows(0)("Chk043").ToString) = "" Then
                Else
                    V74New = ContSqlDataTable.Rows(0)("Chk043") '' Boolean
                End If

                If Trim(ContSqlDataTable.Rows(0)("Chk044").ToString) = "" Then
                Else
                    V74Edit = ContSqlDataTable.Rows(0)("Chk044") '' Boolean
                End If

                If Trim(ContSqlDataTable.Rows(0)("Chk045").ToString) = "" Then
                Else
                    V74Del = ContSqlDataTable.Rows(0)("Chk045") '' Boolean
                End If

                If Trim(ContSqlDataTable.Rows(0)("Chk046").ToString) = "" Then
                Else
                    V74Rev = ContSqlDataTable.Rows(0)("Chk046") '' Boolean
                End If

                If Trim(ContSqlDataTable.Rows(0)("Chk047").ToString) = "" Then
                Else
                    V74Sav = ContSqlDataTable.Rows(0)("Chk047") '' Boolean
                End If

                If Trim(ContSqlDataTable.Rows(0)("Chk048").ToString) = "" Then
                Else
                    V74Prt = ContSqlDataTable.Rows(0)("Chk048") '' Boolean
                End If

                ' A False flag disables its button, but a True flag never re-enables one that was
                ' already off.
                If V74New = False Then
                    BtnNew.Enabled = False
                End If

                If V74Edit = False Then
                    BtnEdit.Enabled = False
                End If
                If V74Del = False Then
                    BtnDelete.Enabled = False
                End If

                If V74Rev = False Then
                    BtnReview.Enabled = False
                End If
                If V74Sav = False Then
                    BtnSave.Enabled = False
                End If
                If V74Prt = False Then
                    Btnprint.Enabled = False
                End If

            End If
            ' This cleanup runs only when no exception occurs; the Catch path leaves the adapter
            ' and connection as they are.
            ContSqlDataTable.Clear()
            ContSqlDataAdapter.Dispose()
            ContSqlConnection.Close()

        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V74New = False : V74Edit = False : V74Del = False
            V74Rev = False : V74Sav = False : V74Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ' Logs the error using the same trailing-number extraction as the FormClosed handler.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), (Len(st.ToString()) - st.ToString().LastIndexOf("e")) - 1)))

            Exit Sub
        End Try
    End Sub
End Class
