' Sets up the maintenance-order form and lets the user mark maintenance signs on a car picture. On
' Load it lays out the main grid from stored design data, hides or disables the editing controls,
' applies the user's rights and fills the lookup combo boxes from Defcard tables filtered by
' branch and location. F54Validty reads the rights once into the V54* flags. Form2_KeyDown checks
' those flags before calling the toolbar handlers, and BtnSave_EnabledChanged checks them to
' switch a button back off. AssMaintMnuItem builds the PopUp02 menu items; a click on one goes
' through mntMnuTSM_Click to AddCarSign, which places a label on GRB41 and records it in DGV4. The
' label's name, kept in DGV4 column 6, is what lets BtnMnt_Click find the matching row again.
Imports ADODB
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.InteropServices

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BtnDelete and BtnSave are turned off here before F54Validty runs. F54Validty only ever
    ''' disables buttons, so a user's rights cannot switch these two back on during Load.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MSGS54.Clear()
        ' The old list is emptied and then replaced by the result of a query for rows with TASK
        ' 900, ordered by IndxNO; PIC and ObjNotes are the field names handed to the helper.
        MSGS54 = GFilListStrngForMsgs(DES_PATH & "\DesMNtOrd.MDB", " DesMNtOrd", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesMNtOrd" + " WHERE TASK= '" & "900" & "'" + " ORDER BY IndxNO ASC", "PIC", "ObjNotes")

        ' The form design has to be applied before the grid is prepared, and the grid has to be
        ' prepared before its header cells are styled below, because the loop only reaches columns
        ' that already exist.
        Call GForm_DESIGN("DesMntOrd", "DesMntOrd", Me, 1)
        Call GDataGV_PREPARE("DesMntOrd", "DesMntOrd", Me, DGV1, "تجهيز شبكة طلب صيانة", "102")

        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Header cells ignore a custom BackColor while visual styles are on, so this must be False
        ' for the light-blue style to show.
        DGV1.EnableHeadersVisualStyles = False
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.LightBlue
        Dim J As Integer
        For J = 0 To DGV1.ColumnCount - 1 Step 1
            DGV1.Columns(J).HeaderCell.Style = style
        Next

        ' c1_54_MaxLen is taken from the DesSalCR table, not from DesMntOrd.
        c1_54_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalCR.Mdb", "DesSalCR") 'New Approach 
        C1.Visible = False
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
        windno(54) = 1
        ' KeyPreview lets Form2_KeyDown see the Enter and function keys before the focused control
        ' does.
        Me.KeyPreview = True

        Call ButonsSize()

        Dim KeyEvent As String = ""

        ' Only the form's direct GroupBox children are searched, and only one level inside them. A
        ' MaskedTextBox nested deeper, for example inside TabControl1, gets no select-all-on-focus
        ' handler.
        For Each grp As Control In Me.Controls

            If TypeOf grp Is GroupBox Then
                For Each txt As Control In grp.Controls

                    If TypeOf txt Is MaskedTextBox Then
                        AddHandler txt.GotFocus, AddressOf txtTextChanged
                    End If

                Next
            End If
        Next

        worker = New MoveResizeControl.controlHandler
        worker.bindControls()
        worker.deselectAll()

        ' When ScreenFit is set, the form is scaled from a 1024 by 768 layout.
        If ScreenFit Then
            Dim myformmac As New FormResizer
            myformmac.ResizeForm(Me, 1024, 768)
        End If

        F54Validty()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Image.FromFile throws if CarTemp.jpg is missing from Img_PATH. While the image is in
        ' use, the file stays open. GDI+ is handed the path as it is (MONO_IOMAP does not reach
        ' it), so it is joined with the system's own separator.
        GRB41.BackgroundImage = Image.FromFile(Trim(IO.Path.Combine(Img_PATH, "CarTemp.jpg")))
        GRB41.BackgroundImageLayout = ImageLayout.Stretch
        ' This combo, the two filled at 154 and 155 and the menu built by AssMaintMnuItem all read
        ' Defcard plus the branch number. Each uses Pic = LOC_TYPE followed by ShRoom_NO and
        ' differs only in FType: 921 here, 919 and 920 below, 922 for the menu.
        FILL_cmbbox01("", "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '921' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "'  ", "Name", CmbFuelType)
        CmbMaintKind.Items.Clear()
        ' Only LANG values 0 and 1 fill this list; any other value leaves it empty. The same holds
        ' for CmbReqCase and for the DGV4 headers below.
        If LANG = 0 Then
            CmbMaintKind.Items.Add("عادية")
            CmbMaintKind.Items.Add("وقائية")
        ElseIf LANG = 1 Then
            CmbMaintKind.Items.Add("Normal")
            CmbMaintKind.Items.Add("Preventive")
        End If

        ' Only column 1 of DGV2 is visible, and it is sized to nearly the full grid width.
        DGV2.ColumnCount = 3
        DGV2.Columns(0).HeaderText = ""
        DGV2.Columns(0).Width = 35
        DGV2.Columns(0).Visible = False
        DGV2.Columns(1).HeaderText = ""
        DGV2.Columns(1).Width = DGV2.Width - 2
        DGV2.Columns(2).HeaderText = ""
        DGV2.Columns(2).Width = 55
        DGV2.Columns(2).Visible = False

        ' DGV4 holds one row per sign placed on the car picture. Columns 3 to 6 are hidden and
        ' carry the label's position, its sign text and its name, which AddCarSign fills and
        ' BtnMnt_Click reads.
        DGV4.ColumnCount = 7
        If LANG = 0 Then
            DGV4.Columns(0).HeaderText = "م"
            DGV4.Columns(0).Width = 35
            DGV4.Columns(0).Visible = False
            DGV4.Columns(1).HeaderText = "الصنف"
            DGV4.Columns(1).Width = 65
            DGV4.Columns(1).ReadOnly = True
            DGV4.Columns(2).HeaderText = "البيان"
            DGV4.Columns(2).Width = DGV4.Width - 70
            DGV4.Columns(2).ReadOnly = False
            DGV4.Columns(3).HeaderText = "XPos"
            DGV4.Columns(3).Width = 55
            DGV4.Columns(3).Visible = False
            DGV4.Columns(4).HeaderText = "YPos"
            DGV4.Columns(4).Width = 55
            DGV4.Columns(4).Visible = False
            DGV4.Columns(5).HeaderText = "Sign"
            DGV4.Columns(5).Width = 55
            DGV4.Columns(5).Visible = False
            DGV4.Columns(6).HeaderText = "BtnName"
            DGV4.Columns(6).Width = 55
            DGV4.Columns(6).Visible = False
        ElseIf LANG = 1 Then
            DGV4.Columns(0).HeaderText = "Ser"
            DGV4.Columns(0).Width = 35
            DGV4.Columns(0).Visible = False
            DGV4.Columns(1).HeaderText = "Item"
            DGV4.Columns(1).Width = 85
            DGV4.Columns(1).ReadOnly = True
            DGV4.Columns(2).HeaderText = "Description"
            DGV4.Columns(2).Width = DGV4.Width - 87
            DGV4.Columns(2).ReadOnly = False
            DGV4.Columns(3).HeaderText = "XPos"
            DGV4.Columns(3).Width = 55
            DGV4.Columns(3).Visible = False
            DGV4.Columns(4).HeaderText = "YPos"
            DGV4.Columns(4).Width = 55
            DGV4.Columns(4).Visible = False
            DGV4.Columns(5).HeaderText = "Sign"
            DGV4.Columns(5).Width = 55
            DGV4.Columns(5).Visible = False
            DGV4.Columns(6).HeaderText = "BtnName"
            DGV4.Columns(6).Width = 55
            DGV4.Columns(6).Visible = False
        End If
        FILL_cmbbox01("", "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '919' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "'  ", "Name", CmbEngName)
        FILL_cmbbox01("", "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '920' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "'  ", "Name", CmbTechName)

        ' Each Load appends new items to PopUp02, so the menu gets one item per qualifying Defcard
        ' row each time the form loads.
        Call AssMaintMnuItem()

        CmbReqCase.Items.Clear()
        If LANG = 0 Then
            CmbReqCase.Items.Add("جديد")
            CmbReqCase.Items.Add("استلام")
            CmbReqCase.Items.Add("تشغيل")
            CmbReqCase.Items.Add("انهاء")
            CmbReqCase.Items.Add("عوده")
        ElseIf LANG = 1 Then
            CmbReqCase.Items.Add("New")
            CmbReqCase.Items.Add("Receipt")
            CmbReqCase.Items.Add("Operation")
            CmbReqCase.Items.Add("Finish")
            CmbReqCase.Items.Add("Back")
        End If

        CmbRecImp.Items.Clear()
        ' Distinct lists each receipt DocNo once. Only RecCar rows with MntOrdRelat 0 and CODE2
        ' equal to LOC_TYPE followed by its location number are offered.
        Call FILL_cmbbox01("", "Select Distinct DocNo From RecCar" & (Trim(Brn_NO)) & " WHERE MntOrdRelat = 0 And CODE2 = '" & Trim(LOC_TYPE & GetLocNo(LOC_TYPE)) & "' ", "DocNo", CmbRecImp)

    End Sub

    ''' <summary>
    ''' Builds one PopUp02 item per Defcard row with FType 922 and non-empty DefSer and Name, in ID
    ''' order. The item name encodes DefSer, and mntMnuTSM_Click later decodes it.
    ''' </summary>
    Private Sub AssMaintMnuItem()
        Dim CDI_CONN As New OleDb.OleDbConnection
        Dim CDI_DA As New OleDb.OleDbDataAdapter

        Dim DT As New DataTable
        Dim NN As Integer

        CDI_CONN = New OleDb.OleDbConnection(SqlProviderStr)

        CDI_DA = New OleDb.OleDbDataAdapter("Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '922' And DefSer <> '" & "" & "' And Name <> '' And Pic = ? Order By ID ASC  ", CDI_CONN)
        ' OleDb binds parameters by position, not by name, so this value fills the single ? in the
        ' query.
        CDI_DA.SelectCommand.Parameters.AddWithValue("@Pic", (Trim(LOC_TYPE)) & Trim(ShRoom_NO))

        DT = New DataTable("CustTbl")
        CDI_DA.Fill(DT)
        'Count all rows and columns
        If (DT.Rows.Count > 0) Then
            For NN = 0 To DT.Rows.Count - 1
                Dim TSM As New ToolStripMenuItem
                TSM = New ToolStripMenuItem()
                ' For example, DefSer 14 gives the name "MT14". The fixed two-letter prefix is
                ' what mntMnuTSM_Click strips off.
                TSM.Name = "MT" & Trim(DT.Rows(NN)("DefSer").ToString)
                If LANG = 0 Then
                    TSM.Text = DT.Rows(NN)("Name").ToString
                ElseIf LANG = 1 Then
                    ' In English the menu text comes from NOTES2 instead of Name. When LANG is
                    ' neither 0 nor 1, the item text stays empty.
                    TSM.Text = DT.Rows(NN)("NOTES2").ToString
                End If

                ' Every item shares image 7 of ImageList2, so that list must hold at least eight
                ' images.
                TSM.Image = ImageList2.Images.Item(7)
                PopUp02.Items.Add(TSM)
                AddHandler TSM.Click, AddressOf mntMnuTSM_Click
            Next
        End If
        DT.Clear()
        CDI_DA.Dispose()
        CDI_CONN.Close()

    End Sub
    ''' <summary>
    ''' Turns a menu click into a new sign on the car picture. The sign's name and sign text are
    ''' looked up again from Defcard using the DefSer taken from the item name.
    ''' </summary>
    Private Sub mntMnuTSM_Click(sender As Object, e As EventArgs)
        ' Mid from position 3 drops the "MT" prefix: "MT14" has length 4, so Mid(name, 3, 2) gives
        ' "14" and Val gives 14. A non-numeric remainder gives 0.
        Dim QDefSer As Integer = Val(Mid(Trim(sender.name), 3, Len(Trim(sender.name)) - 2))

        Dim QMntName As String = GetGeneralString("", " DefCard" & (Trim(Brn_NO)), "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '922' And DefSer =  " & QDefSer & " And Name <> '' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "' ", "Name")
        ' Both lookups read the same row. Name becomes the DGV4 item text, and the Tel column
        ' supplies the short text shown on the label.
        Dim QMntSgn As String = GetGeneralString("", " DefCard" & (Trim(Brn_NO)), "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '922' And DefSer =  " & QDefSer & " And Name <> '' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "' ", "Tel")
        Dim TMntName As String = QMntName
        Dim TMntSgn As String = QMntSgn
        ' The label name is built from the current time to the second. Two signs added within the
        ' same second share a name, and BtnMnt_Click then selects the first matching row.
        Dim TBtnName As String = "Btn" & Trim((Date.Now).ToString("ddMMyyyyHHmmss"))
        ' Case 0 tells AddCarSign to record the new label as a DGV4 row as well.
        Dim TCase As Byte = 0

        Call AddCarSign(TMntName, TMntSgn, TBtnName, TCase)
    End Sub

    ''' <summary>
    ''' Creates a 50 by 30 label showing the sign text, adds it to GRB41 and wires its click to
    ''' BtnMnt_Click. TCase decides whether a DGV4 row is added too.
    ''' </summary>
    Private Sub AddCarSign(ByVal QMntName As String, ByVal QMntSgn As String, ByVal TBtnName As String, ByRef TCase As Byte)
        Dim tmpLable As New Label

        tmpLable.Name = TBtnName
        tmpLable.Width = 50
        tmpLable.Height = 30
        tmpLable.BackColor = Color.Transparent
        tmpLable.BorderStyle = BorderStyle.Fixed3D
        tmpLable.TextAlign = ContentAlignment.MiddleCenter
        tmpLable.Font = New Font("Times New Roman", 12, FontStyle.Bold)
        tmpLable.Text = Trim(QMntSgn)
        tmpLable.ForeColor = Color.DarkBlue

        ' The position is the popup menu's location minus the offsets of the form, TabControl1 and
        ' GRB41, with fixed adjustments of 10 and 100. For example, PopUp02.Left 500 with Me.Left
        ' 100, TabControl1.Left 10 and GRB41.Left 20 gives 500 - 140 = 360.
        tmpLable.Left = (PopUp02.Left - (Me.Left + TabControl1.Left + GRB41.Left + 10))
        tmpLable.Top = (PopUp02.Top - (Me.Top + TabControl1.Top + GRB41.Top + 100))

        GRB41.Controls.Add(tmpLable)
        AddHandler tmpLable.Click, AddressOf BtnMnt_Click

        ' Any TCase other than 0 only puts the label on the picture and adds no grid row.
        If TCase = 0 Then
            ' Row layout: serial (the row count before the add), item name, an empty description
            ' for the user to fill in, left, top, sign text and label name.
            DGV4.Rows.Add(DGV4.RowCount, Trim(QMntName), "", Val(tmpLable.Left), Val(tmpLable.Top), Trim(QMntSgn), Trim(tmpLable.Name))
        End If

    End Sub

    ''' <summary>
    ''' Finds the DGV4 row whose column 6 matches the clicked label's name, ignoring case and
    ''' surrounding spaces, and selects its item cell. Rows with an empty column 6 are skipped, and
    ''' the first match ends the search.
    ''' </summary>
    Private Sub BtnMnt_Click(sender As Object, e As EventArgs)

        Try
            Dim i As Integer
            For i = 0 To DGV4.RowCount - 1
                If Not DGV4.Rows(i).Cells(5).Value Is Nothing AndAlso Not DGV4.Rows(i).Cells(6).Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV4.Rows(i).Cells(6).Value.ToString()) AndAlso Trim(DGV4.Rows(i).Cells(6).Value).ToUpper = Trim(sender.name).ToUpper Then
                    DGV4.ClearSelection()
                    DGV4.Rows(i).Cells(1).Selected = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Errors are logged, not re-thrown. The log gets the description, the form title with
            ' the method name, the error number and the part of the stack trace after its last
            ' letter "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Lists each DGV1 column index with its ReadOnly flag, with no separator between entries: two
    ''' columns give "0 = True1 = False".
    ''' </summary>
    Private Function ASDF() As String
        Dim aa As String = ""
        Dim NN As Integer
        For NN = 0 To DGV1.ColumnCount - 1
            aa = aa & NN & " = " & DGV1.Columns(NN).ReadOnly
        Next

        Return aa
    End Function

    ''' <summary>
    ''' Reads the user's rights for this branch and location from UserValdty into the V54* flags and
    ''' disables the toolbar buttons the user may not use. Only the first matching row is used; if
    ''' no row matches, the flags and buttons are left unchanged.
    ''' </summary>
    Private Sub F54Validty()
        Try
            Dim CDI_CONN As New OleDb.OleDbConnection
            Dim CDI_DA As New OleDb.OleDbDataAdapter
            Dim DT As New DataTable
            Dim NN As Integer

            CDI_CONN = New OleDb.OleDbConnection(SqlProviderStr)

            ' The parameters are added below in the same order as the ? marks, which OleDb
            ' requires.
            CDI_DA = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code =  ? And bran = ? ", CDI_CONN)
            CDI_DA.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            CDI_DA.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            CDI_DA.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            CDI_DA.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))

            DT = New DataTable("CustTbl")
            CDI_DA.Fill(DT)

            'Count all rows and columns
            If (DT.Rows.Count > 0) Then

                ' Chk011 to Chk016 map in turn to New, Edit, Delete, Review, Save and Print. A
                ' blank field leaves that flag at its current value.
                If Trim(DT.Rows(0)("Chk011").ToString) <> "" Then V54New = DT.Rows(0)("Chk011")
                If Trim(DT.Rows(0)("Chk012").ToString) <> "" Then V54Edit = DT.Rows(0)("Chk012")
                If Trim(DT.Rows(0)("Chk013").ToString) <> "" Then V54Del = DT.Rows(0)("Chk013")
                If Trim(DT.Rows(0)("Chk014").ToString) <> "" Then V54Rev = DT.Rows(0)("Chk014")
                If Trim(DT.Rows(0)("Chk015").ToString) <> "" Then V54Sav = DT.Rows(0)("Chk015")
                If Trim(DT.Rows(0)("Chk016").ToString) <> "" Then V54Prt = DT.Rows(0)("Chk016")

                If Not V54New Then
                    BtnNew.Enabled = False
                End If
                If Not V54Edit Then
                    BtnEdit.Enabled = False
                End If
                If Not V54Del Then
                    BtnDelete.Enabled = False
                End If
                If Not V54Rev Then
                    BtnReview.Enabled = False
                End If
                If Not V54Sav Then
                    BtnSave.Enabled = False
                End If
                If Not V54Prt Then
                    Btnprint.Enabled = False
                End If
            End If
            DT.Clear()
            CDI_DA.Dispose()
            CDI_CONN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Works out which button changed from the sender's name. If that button becomes enabled
    ''' without the matching right, it is disabled again. Setting Enabled to False when it is
    ''' already False raises no further event, so this does not loop.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As Object, e As EventArgs)
        Try
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If Not V54New Then
                        BtnNew.Enabled = False
                    End If
                Case "BtnEdit"
                    If Not V54Edit Then
                        BtnEdit.Enabled = False
                    End If
                Case "BtnDelete"
                    If Not V54Del Then
                        BtnDelete.Enabled = False
                    End If
                Case "BtnReview"
                    If Not V54Rev Then
                        BtnReview.Enabled = False
                    End If
                Case "BtnSave"
                    If Not V54Sav Then
                        BtnSave.Enabled = False
                    End If
                Case "Btnprint"
                    If Not V54Prt Then
                        Btnprint.Enabled = False
                    End If
            End Select
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Because Handles Me.KeyDown is used with KeyPreview, sender is the form itself. Enter moves
    ''' focus forward through nested controls and wraps around. F5 to F10 run New, Edit, Delete,
    ''' Review, Save and Print only when the matching V54 flag allows it, and F11 exits with no
    ''' rights check.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim ctrl As Control = CType(sender, Control)
                ctrl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V54New Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V54Edit Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True

                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V54Del Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False

                    ' Delete is marked checked only while its handler runs and is cleared again
                    ' right after. The other shortcuts leave their button checked.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V54Rev Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False

                    BtnReview.Checked = True
                    Call BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V54Sav Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly rather than going through a BtnSave click
                    ' handler.
                    Call SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V54Prt Then
                    Call Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                Call BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to GotFocus in Load, so it selects all of a
    ''' masked text box's content as soon as the box gets focus.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' DirectCast throws if the sender is not a MaskedTextBox; the error is then logged by
            ' the Catch below.
            Dim txt As Object = DirectCast(sender, MaskedTextBox)
            txt.Selectall()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DGV_Coln_MaxLen()
        Try
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err().Number, Trim(Strings.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
