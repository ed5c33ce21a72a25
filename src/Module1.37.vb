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

End Module
