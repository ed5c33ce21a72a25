Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' Runs one SQL command on the main database, as GeneralOleDbCommand does. The file path is
    ''' kept for the callers written for the Access files; all tables live in the SQL database.
    ''' </summary>
    Public Sub GeneralOleDbCommand01(ByVal queryString As String, ByVal TFileFullPath As String)
        Using connection As New OleDb.OleDbConnection(SqlProviderStr)
            connection.Open()
            Dim command As New OleDb.OleDbCommand(queryString, connection)
            command.ExecuteNonQuery()
            command.Dispose()
            connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reads a query into a table. Values are passed as "?" parameters in order.
    ''' </summary>
    Private Function GQueryTable(ByVal SqlStr As String, ByVal ParamArray Vals() As Object) As DataTable
        Dim SqlCon As New OleDbConnection(SqlProviderStr)
        Dim SDB_Adapter As New OleDbDataAdapter(SqlStr, SqlCon)
        For Each V As Object In Vals
            SDB_Adapter.SelectCommand.Parameters.AddWithValue("?", If(V, ""))
        Next
        Dim SDB_Table As New DataTable("CustTbl")
        SDB_Adapter.Fill(SDB_Table)
        SDB_Adapter.Dispose()
        SqlCon.Close()
        Return SDB_Table
    End Function

    ''' <summary>
    ''' Fills ComList with the TField column of every row of TSqlStr, in the query's order, as
    ''' FIL_Import_LIST_Copy01 does for document numbers. The file name is not used.
    ''' </summary>
    Public Sub FILL_cmbbox(ByVal TFile As String, ByVal TSqlStr As String, ByVal TField As String, ByVal ComList As System.Windows.Forms.ComboBox)
        ComList.Items.Clear()
        Dim SDB_Table08 As DataTable = GQueryTable(TSqlStr)
        For cc As Integer = 0 To SDB_Table08.Rows.Count - 1
            ComList.Items.Add(Trim(SDB_Table08.Rows(cc).Item(Trim(TField)).ToString))
        Next
        ComList.Text = ""
    End Sub

    Public Sub FILL_cmbbox01(ByVal TFile As String, ByVal TSqlStr As String, ByVal TField As String, ByVal ComList As System.Windows.Forms.ComboBox)
        FILL_cmbbox(TFile, TSqlStr, TField, ComList)
    End Sub

    Public Sub GFILL_cmbbox(ByVal TFileFullPath As String, ByVal TSqlStr As String, ByVal TField As String, ByVal ComList As System.Windows.Forms.ComboBox)
        FILL_cmbbox(TFileFullPath, TSqlStr, TField, ComList)
    End Sub

    ''' <summary>
    ''' Cost centres (costCOD rows with DSECONDRY = 0) by name in the current language.
    ''' </summary>
    Public Sub FillCostCenters(ByVal ComList As System.Windows.Forms.ComboBox)
        FILL_cmbbox("", "SELECT * FROM costCOD WHERE DSECONDRY = 0 ORDER BY DCODE1", If(LANG = 1, "DNAME2", "DNAME"), ComList)
    End Sub

    ''' <summary>
    ''' Sales men of the branch: DefCard Ftype '001' with WORKTYPE 0, as Form87 lists them.
    ''' </summary>
    Public Sub FILL_SalesMan(ByVal ComList As System.Windows.Forms.ComboBox, ByVal TBrnNo As String)
        FillDefCardWorkers(ComList, TBrnNo, 0)
    End Sub

    ''' <summary>
    ''' Designers of the branch: DefCard Ftype '001' with WORKTYPE 1, as Form87 lists them.
    ''' </summary>
    Public Sub FILL_Designer(ByVal ComList As System.Windows.Forms.ComboBox, ByVal TBrnNo As String)
        FillDefCardWorkers(ComList, TBrnNo, 1)
    End Sub

    Private Sub FillDefCardWorkers(ByVal ComList As System.Windows.Forms.ComboBox, ByVal TBrnNo As String, ByVal TWorkType As Integer)
        ComList.Items.Clear()
        Dim Tb As DataTable = GQueryTable("SELECT Name FROM DefCard" & Trim(TBrnNo) & " WHERE Ftype = '001' And BrnNo = ? And WORKTYPE = ? ORDER BY Dnum", Trim(TBrnNo), TWorkType)
        For cc As Integer = 0 To Tb.Rows.Count - 1
            ComList.Items.Add(Trim(Tb.Rows(cc).Item("Name").ToString))
        Next
        ComList.Text = ""
    End Sub

    ''' <summary>
    ''' Installed printers, for choosing the printer of a design.
    ''' </summary>
    Public Sub InstListPrints(ByVal ComList As System.Windows.Forms.ComboBox)
        ComList.Items.Clear()
        For Each PrnName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ComList.Items.Add(PrnName)
        Next
    End Sub

    ''' <summary>
    ''' The number of the current location for a location type: the branch for "0", the warehouse
    ''' for "4" and the workshop for "5" (the values Form23 and Form57 set). The control session
    ''' ("-1") has location "0".
    ''' </summary>
    Public Function GetLocNo(ByVal TLocType As String) As String
        Select Case Trim(TLocType)
            Case "0"
                Return Brn_NO
            Case "4"
                Return WrHouse_NO
            Case "5"
                Return ShRoom_NO
            Case Else
                Return "0"
        End Select
    End Function

    ''' <summary>
    ''' The Code2 condition for the locations checked in TGrb, as Form16's own GetLocsCond builds
    ''' it from the check boxes' names. With TChkAll checked, or nothing checked, there is no
    ''' condition and "" is returned.
    ''' </summary>
    Public Function GetLocsCond(ByVal TChkAll As System.Windows.Forms.CheckBox, ByVal TGrb As System.Windows.Forms.Control) As String
        Dim TCond As String = ""
        If TChkAll.Checked Then Return ""
        For Each Ctrl As Control In TGrb.Controls
            If TypeOf Ctrl Is CheckBox AndAlso Not Ctrl Is TChkAll AndAlso CType(Ctrl, CheckBox).Checked Then
                If TCond = "" Then
                    TCond = " Code2 = '" & Replace(Trim(Ctrl.Name), "'", "''") & "'"
                Else
                    TCond = TCond & " Or Code2 = '" & Replace(Trim(Ctrl.Name), "'", "''") & "'"
                End If
            End If
        Next
        If TCond <> "" Then TCond = " ( " & TCond & " ) "
        Return TCond
    End Function

    ''' <summary>
    ''' The data folder kept in Path.Mdb, as Form57 reads it.
    ''' </summary>
    Public Function Get_CurrDataPath() As String
        Return GetGeneralString(ProgFolder_PATH & "\Path.Mdb", "Path", "Select DataPath From Path", "DataPath")
    End Function

    ''' <summary>
    ''' The branch number of the Wshow row (branch, warehouse or workshop) with this name.
    ''' </summary>
    Public Function Get_BranNo(ByVal TLocName As String) As String
        Dim Tb As DataTable = GQueryTable("SELECT Bran FROM Wshow WHERE Name = ? And Not (ftype = '0' And BRAN = '0' And CODE = '0')", Trim(TLocName))
        If Tb.Rows.Count > 0 Then Return Trim(Tb.Rows(0).Item("Bran").ToString)
        Return ""
    End Function

    ''' <summary>
    ''' The branch's name from its Wshow branch row (ftype '0', BRAN = CODE = the number).
    ''' </summary>
    Public Function Get_BranNameFromNo(ByVal TBrnNo As String) As String
        Return GetBranchField(TBrnNo, "Name")
    End Function

    ''' <summary>
    ''' The branch's address from the same row, for the report headers.
    ''' </summary>
    Public Function Get_BranAdress(ByVal TBrnNo As String) As String
        Return GetBranchField(TBrnNo, "Address")
    End Function

    Private Function GetBranchField(ByVal TBrnNo As String, ByVal TField As String) As String
        Dim Tb As DataTable = GQueryTable("SELECT * FROM Wshow WHERE ftype = '0' And BRAN = ? And CODE = ?", Trim(TBrnNo), Trim(TBrnNo))
        If Tb.Rows.Count > 0 Then Return Trim(Tb.Rows(0).Item(TField).ToString)
        Return ""
    End Function

    ''' <summary>
    ''' A window's title: TIconTitle of the DesDeskTop row for the menu item, as
    ''' MDIParent1.FinSettingTSM reads it.
    ''' </summary>
    Public Function GetDocTitleByMrnuName(ByVal TMnuName As String) As String
        Dim Tb As DataTable = GQueryTable("SELECT TIconTitle FROM DesDeskTop WHERE MnuName = ?", Trim(TMnuName))
        If Tb.Rows.Count > 0 Then Return Trim(Tb.Rows(0).Item("TIconTitle").ToString)
        Return ""
    End Function

    ''' <summary>
    ''' A document window's title: TIconTitle of the DesDeskTop row for the document type. The
    ''' form keeps its own title when there is none.
    ''' </summary>
    Public Function GetDocTitleByProcedure(ByVal TDocType As String, ByVal TFrm As Form) As String
        Dim Tb As DataTable = GQueryTable("SELECT TIconTitle FROM DesDeskTop WHERE DocType = ?", Trim(TDocType))
        If Tb.Rows.Count > 0 AndAlso Trim(Tb.Rows(0).Item("TIconTitle").ToString) <> "" Then Return Trim(Tb.Rows(0).Item("TIconTitle").ToString)
        Return TFrm.Text
    End Function

    ''' <summary>
    ''' The MAXLEN of each grid column from the design table's Task '102' rows in DNum order, as
    ''' Form4's DGV_Coln_MaxLen reads them.
    ''' </summary>
    Public Function DGV_Coln_MaxLen01(ByVal TFileFullPath As String, ByVal TTbl As String) As List(Of Integer)
        Dim TMaxLen As New List(Of Integer)
        Dim Data2 As DataTable = GQueryTable("SELECT * FROM " & Trim(TTbl) & " WHERE TASK = '102' ORDER BY DNum ASC")
        For i As Integer = 0 To Data2.Rows.Count - 1
            If Not Trim(Data2.Rows(i).Item("FIELD").ToString) = "" Then
                If Not Trim(Data2.Rows(i).Item("MAXLEN").ToString) = "" Then
                    TMaxLen.Add(Data2.Rows(i).Item("MAXLEN"))
                End If
            End If
        Next
        Return TMaxLen
    End Function

    ''' <summary>
    ''' Form design from the design table; GForm_DESIGN04 is the full version.
    ''' </summary>
    Public Sub GForm_DESIGN(ByVal DsnDbName As String, ByVal DsnTblName As String, ByVal TrgtForm As Form, ByVal Xtop As Integer)
        GForm_DESIGN04(DsnDbName, DsnTblName, TrgtForm, Xtop)
    End Sub

    Public Sub GForm_DESIGN05(ByVal DsnDbName As String, ByVal DsnTblName As String, ByVal TrgtForm As Form, ByVal Xtop As Integer)
        GForm_DESIGN04(DsnDbName, DsnTblName, TrgtForm, Xtop)
    End Sub

    ''' <summary>
    ''' Fills a sales or purchase document's lines grid from its stored rows (SalInv, PurInv and their
    ''' kin), one row each, cells 0 to 38 as SAVE_Itm01 stores them; the screens' IMPORTDATA use it.
    ''' </summary>
    Public Sub FillDocLines(ByVal DGV1 As DataGridView, ByVal dt As DataTable)
        For I As Integer = 0 To dt.Rows.Count - 1
            If I >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
            Dim R As DataRow = dt.Rows(I)
            Dim Row As DataGridViewRow = DGV1.Rows(I)
            If Row.Cells.Count < 39 Then Exit For
            Row.Cells(0).Value = I + 1
            Row.Cells(1).Value = Trim(R.Item("ItmNo").ToString)
            Row.Cells(2).Value = Trim(R.Item("ItmName1").ToString)
            Row.Cells(3).Value = Trim(R.Item("ItmName2").ToString)
            Row.Cells(4).Value = Trim(R.Item("ItmName3").ToString)
            Row.Cells(5).Value = Trim(R.Item("UNITName").ToString)
            Row.Cells(6).Value = FormatNumber(Val(R.Item("QUAN").ToString), DECIMAL_NO)
            Row.Cells(7).Value = FormatNumber(Val(R.Item("Price").ToString), DECIMAL_NO)
            Row.Cells(8).Value = FormatNumber(Val(R.Item("ItmDISC").ToString), DECIMAL_NO)
            Row.Cells(9).Value = FormatNumber(Val(R.Item("AMOUNT").ToString), DECIMAL_NO)
            Row.Cells(10).Value = Trim(R.Item("CostCenter").ToString)
            Row.Cells(11).Value = Trim(R.Item("CurrName").ToString)
            Row.Cells(12).Value = FormatNumber(Val(R.Item("SarfPrice").ToString), DECIMAL_NO)
            Row.Cells(13).Value = FormatNumber(Val(R.Item("AMOUNT2").ToString), DECIMAL_NO)
            Row.Cells(14).Value = Trim(R.Item("DocNotes").ToString)
            Row.Cells(15).Value = Trim(R.Item("DocRef").ToString)
            Row.Cells(16).Value = FormatNumber(Val(R.Item("Itmlength").ToString), DECIMAL_NO)
            Row.Cells(17).Value = FormatNumber(Val(R.Item("Itmwidth").ToString), DECIMAL_NO)
            Row.Cells(18).Value = FormatNumber(Val(R.Item("ItmHight").ToString), DECIMAL_NO)
            Row.Cells(19).Value = FormatNumber(Val(R.Item("Itmweight").ToString), DECIMAL_NO)
            Row.Cells(20).Value = FormatNumber(Val(R.Item("AddQuan").ToString), DECIMAL_NO)
            Row.Cells(21).Value = Trim(R.Item("ItmTxt1").ToString)
            Row.Cells(22).Value = Trim(R.Item("ItmTxt2").ToString)
            Row.Cells(23).Value = Trim(R.Item("ItmTxt3").ToString)
            Row.Cells(24).Value = Trim(R.Item("ItmTxt4").ToString)
            Row.Cells(25).Value = Trim(R.Item("OrderNo").ToString)
            Row.Cells(26).Value = FormatNumber(Val(R.Item("ItmShad").ToString), DECIMAL_NO)
            Row.Cells(29).Value = FormatNumber(Val(R.Item("totAmntBfDisc").ToString), DECIMAL_NO)
            Row.Cells(30).Value = FormatNumber(Val(R.Item("ItmDiscAmount").ToString), DECIMAL_NO)
            Row.Cells(31).Value = FormatNumber(Val(R.Item("VatPer").ToString), DECIMAL_NO)
            Row.Cells(32).Value = FormatNumber(Val(R.Item("VatAmnt").ToString), DECIMAL_NO)
            Row.Cells(33).Value = FormatNumber(Val(R.Item("TotAmntAfVat").ToString), DECIMAL_NO)
            Row.Cells(34).Value = Trim(R.Item("VatAccNo").ToString)
            Row.Cells(35).Value = Trim(R.Item("VatAccNAme").ToString)
            Row.Cells(36).Value = Trim(R.Item("VatClassNo").ToString)
            Row.Cells(37).Value = Trim(R.Item("VatClassName").ToString)
            Row.Cells(38).Value = FormatNumber(Val(R.Item("ItmCost").ToString), DECIMAL_NO)
        Next
    End Sub

End Module
