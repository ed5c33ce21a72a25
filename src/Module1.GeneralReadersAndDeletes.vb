' Shared read and delete helpers for the module. Each reader builds an OleDb connection from
' SqlProviderStr and fills a DataTable through a data adapter, which opens and closes the
' connection itself. It reads the first row or all rows, then clears the table, disposes the
' adapter and closes the connection. Several readers choose between two name columns by the global
' LANG, and many queries reach per-branch tables by appending Brn_NO to the table name.
' DGVItmOpPrepare lays out a seven-column grid whose column 1 and column 6 values
' GetItmOpenBalanceForDgv later joins into column names, so it must run first. GetStokSysVariable
' fills module-level account globals from Wshow, and DELETE_Itm uses GetGeneralBoolean to find
' rows that block an item's removal before it deletes the item.
Imports System.IO
Imports ADODB
Partial Module Module1

    ''' <summary>
    ''' Looks up the trimmed account number in the Cod table of the current Brn_NO and returns DName
    ''' when LANG is 0 or DName2 when LANG is 1. It returns "" when no row matches, when the chosen
    ''' column is blank, or when LANG has any other value. Only the first matching row is read, and
    ''' the name comes back untrimmed because only the blank test trims it.
    ''' </summary>
    Public Function GetAccNameFromNo01(ByVal TaccNo As String, ByVal AccLang As Byte) As String
        Dim TAccName As String = ""
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter("Select DName,DName2 from Cod" & Brn_NO & " Where DCode1 = ? ", mydb)
        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@DCode1", Trim(TaccNo))
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            If LANG = 0 Then
                If Trim(mydbDataTable.Rows(0).Item("DName").ToString) <> "" Then
                    TAccName = mydbDataTable.Rows(0).Item("DName").ToString
                End If
            ElseIf LANG = 1 Then
                If Trim(mydbDataTable.Rows(0).Item("DName2").ToString) <> "" Then
                    TAccName = mydbDataTable.Rows(0).Item("DName2").ToString
                End If
            End If
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return (TAccName)

    End Function
    ''' <summary>
    ''' Runs the caller's complete SqlStr and returns ReturnField from the first row as a Date. With
    ''' no rows the result is Date's default value, midnight on 1/1/0001.
    ''' </summary>
    Public Function GetGeneralDate(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String, ByVal ReturnField As String) As Date
        Dim TReturnValue As Date
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            ' ReturnField is trimmed so a padded name still finds the column, and the value is
            ' converted to Date implicitly.
            TReturnValue = mydbDataTable.Rows(0).Item(Trim(ReturnField))
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return TReturnValue
    End Function
    ''' <summary>
    ''' Returns an Object that holds a Double read from ReturnField of the first row of SqlStr. No
    ''' rows, or a blank field, leaves 0.0.
    ''' </summary>
    Public Function GetGeneralDoble(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String, ByVal ReturnField As String)
        Dim ReturnvalueMain As Double = 0.0
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            If Trim(mydbDataTable.Rows(0).Item(Trim(ReturnField)).ToString) <> "" Then
                ' The field's text is converted to Double implicitly, so "12.5" becomes 12.5.
                ReturnvalueMain = mydbDataTable.Rows(0).Item(Trim(ReturnField)).ToString
            End If
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return (ReturnvalueMain)
    End Function
    ''' <summary>
    ''' Returns how many rows SqlStr selects, as a Double boxed in an Object. For example, three
    ''' rows give 3.0 and no rows give 0.0. Every row is loaded into the table just to be counted.
    ''' </summary>
    Public Function GetAccountRecordrs(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String)
        Dim ReturnvalueMain As Double = 0.0
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            ReturnvalueMain = mydbDataTable.Rows.Count
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return (ReturnvalueMain)
    End Function
    ''' <summary>
    ''' Existence test: the result is True when SqlStr returns at least one row and False otherwise,
    ''' wrapped in an Object. DELETE_Itm relies on this to detect blocking records.
    ''' </summary>
    Public Function GetGeneralBoolean(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String)
        Dim TReturnValue As Boolean = False
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            TReturnValue = True
        End If

        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return TReturnValue
    End Function
    ''' <summary>
    ''' Same existence test as GetGeneralBoolean but typed As Boolean. TReturnValue starts False by
    ''' default, so an empty result returns False.
    ''' </summary>
    Public Function GetGeneralBoolean01(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String) As Boolean
        Dim TReturnValue As Boolean
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            TReturnValue = True
        End If

        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return TReturnValue
    End Function
    ''' <summary>
    ''' Collects the trimmed TFieldName value of every row in query order and drops blank values.
    ''' For example, rows "A ", "" and "B" give {"A", "B"}. The Object returned holds a List(Of
    ''' String), which is empty when no rows come back.
    ''' </summary>
    Public Function GFilListStrng(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String, ByVal TFieldName As String)
        Dim TList As New List(Of String)
        TList.Clear()
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTblS")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            For I As Integer = 0 To mydbDataTable.Rows.Count - 1
                If Trim(mydbDataTable.Rows(I).Item(Trim(TFieldName)).ToString) <> "" Then
                    TList.Add(Trim(mydbDataTable.Rows(I).Item(Trim(TFieldName)).ToString))
                End If
            Next
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return TList
    End Function

    Public Function GFilListStrngForMsgs(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String, ByVal TFieldNameAr As String, ByVal TFieldNameEn As String)
        Dim TList As New List(Of String)
        TList.Clear()
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter(SqlStr, mydb)
        mydbDataTable = New DataTable("CustTblS")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            For I As Integer = 0 To mydbDataTable.Rows.Count - 1
                If LANG = 0 Then
                    If Trim(mydbDataTable.Rows(I).Item(Trim(TFieldNameAr)).ToString) <> "" Then
                        TList.Add(Trim(mydbDataTable.Rows(I).Item(Trim(TFieldNameAr)).ToString))
                    Else
                        TList.Add("")
                    End If
                ElseIf LANG = 1 Then
                    If Trim(mydbDataTable.Rows(I).Item(Trim(TFieldNameEn)).ToString) <> "" Then
                        TList.Add(Trim(mydbDataTable.Rows(I).Item(Trim(TFieldNameEn)).ToString))
                    Else
                        TList.Add("")
                    End If
                End If
            Next
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
        Return TList
    End Function
    Public Sub GetStokSysVariable()
        ' Every global is reset first, so an early exit, a missing Wshow row or an untaken branch
        ' leaves known defaults instead of values from an earlier call. AccStoKRelate defaults to
        ' True, and every account number and name defaults to "".
        StokSys = 0
        LPAccNo = ""
        LPAccName = ""
        AccStoKRelate = True
        GFrstGdsAccNo = ""
        GFrstGdsAccName = ""
        GLstGdsAccNo = ""
        GLstGdsAccName = ""
        SpcialAccCase = False
        GStkAccNo = ""
        GStkAccName = ""
        GCostAccNo = ""
        GCostAccName = ""
        ' A LOC_TYPE of -1 skips the database entirely and jumps past the cleanup, because nothing
        ' was opened.
        If LOC_TYPE = -1 Then
            GoTo Ender1
        End If
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        ' C O D E S A N D   M A A M O U L A T 
        mydbAdapt = New OleDb.OleDbDataAdapter("Select * From Wshow Where FType = '0' And Bran = ? And Code = ? ", mydb)
        ' The FType '0' row is keyed by Brn_NO in both Bran and Code. If(Brn_NO, "") sends an
        ' empty string in place of Nothing.
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@Bran", If(Brn_NO, ""))
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@Code", If(Brn_NO, ""))
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            ' StkSysType decides which accounts load. With 0, StokRelate and the first and last
            ' goods accounts are read. With 1, the stock and cost accounts are read. The LstPrft
            ' account is read whenever a row exists, and any other StkSysType loads only that
            ' account.
            StokSys = mydbDataTable.Rows(0).Item("StkSysType")
            LPAccNo = (mydbDataTable.Rows(0).Item("LstPrftAccNo").ToString)
            LPAccName = (mydbDataTable.Rows(0).Item("LstPrftAccName").ToString)
            If StokSys = 0 Then
                AccStoKRelate = mydbDataTable.Rows(0).Item("StokRelate")
                GFrstGdsAccNo = (mydbDataTable.Rows(0).Item("FrstGdsAccNo").ToString)
                GFrstGdsAccName = (mydbDataTable.Rows(0).Item("FrstGdsAccName").ToString)
                GLstGdsAccNo = (mydbDataTable.Rows(0).Item("LstGdsAccNo").ToString)
                GLstGdsAccName = (mydbDataTable.Rows(0).Item("LstGdsAccName").ToString)
            ElseIf StokSys = 1 Then
                ' SpcialAccCase copies AllAccInOne. When AllAccInOne is False, the stock and cost
                ' accounts come straight from this FType '0' row.
                SpcialAccCase = mydbDataTable.Rows(0).Item("AllAccInOne")
                If mydbDataTable.Rows(0).Item("AllAccInOne") = False Then
                    GStkAccNo = (mydbDataTable.Rows(0).Item("StkAccNo").ToString)
                    GStkAccName = (mydbDataTable.Rows(0).Item("StkAccName").ToString)
                    GCostAccNo = (mydbDataTable.Rows(0).Item("CostAccNo").ToString)
                    GCostAccName = (mydbDataTable.Rows(0).Item("CostAccName").ToString)
                ElseIf mydbDataTable.Rows(0).Item("AllAccInOne") = True Then
                    ' When AllAccInOne is True, the stock and cost accounts come from the FType
                    ' '4' row whose Code is the trimmed WrHouse_NO. The table is replaced and the
                    ' adapter reassigned on the same connection.
                    mydbDataTable.Clear()
                    mydbDataTable.Dispose()
                    mydbAdapt = New OleDb.OleDbDataAdapter("Select * from Wshow Where FType = '4' And Bran = ? and Code = ? order by DNUM ASC ", mydb)
                    mydbAdapt.SelectCommand.Parameters.AddWithValue("@Bran", If(Brn_NO, ""))
                    mydbAdapt.SelectCommand.Parameters.AddWithValue("@Code", Trim(WrHouse_NO))
                    mydbDataTable = New DataTable("STkcust")
                    mydbAdapt.Fill(mydbDataTable)
                    ' If several FType '4' rows match, the first by ascending DNUM wins. If none
                    ' match, the four stock and cost globals keep their "" defaults.
                    If mydbDataTable.Rows.Count > 0 Then
                        GStkAccNo = (mydbDataTable.Rows(0).Item("StkAccNo").ToString)
                        GStkAccName = (mydbDataTable.Rows(0).Item("StkAccName").ToString)
                        GCostAccNo = (mydbDataTable.Rows(0).Item("CostAccNo").ToString)
                        GCostAccName = (mydbDataTable.Rows(0).Item("CostAccName").ToString)
                    End If
                End If
            End If
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
Ender1:

    End Sub
    ''' <summary>
    ''' Rebuilds the grid's columns and then adds one row for each FType '4' or '5' Wshow entry of
    ''' TBranNo. The column layout is shared with GetItmOpenBalanceForDgv: column 1 holds the code,
    ''' 3 the quantity, 4 the unit price, 5 the shelf and 6 the FType.
    ''' </summary>
    Public Sub DGVItmOpPrepare(ByVal DGV As DataGridView, ByVal TBranNo As String)
        DGV.Columns.Clear()
        DGV.ColumnCount = 7
        If LANG = 0 Then
            DGV.Columns(0).Width = 35
            DGV.Columns(0).HeaderText = "م"
            DGV.Columns(0).ReadOnly = True
            DGV.Columns(1).Width = 35
            DGV.Columns(1).HeaderText = "الرقم"
            DGV.Columns(1).ReadOnly = True
            DGV.Columns(2).Width = 185
            DGV.Columns(2).HeaderText = "المركز"
            DGV.Columns(2).ReadOnly = True
            DGV.Columns(3).Width = 85
            DGV.Columns(3).HeaderText = "الكمية"
            ' Only columns 3, 4 and 5 are editable, because the others are filled from Wshow.
            DGV.Columns(3).ReadOnly = False
            DGV.Columns(4).Width = 85
            DGV.Columns(4).HeaderText = "سعر مفرد"
            DGV.Columns(4).ReadOnly = False
            DGV.Columns(5).Width = 85
            DGV.Columns(5).HeaderText = "الرف"
            DGV.Columns(5).ReadOnly = False
            DGV.Columns(6).Width = 50
            DGV.Columns(6).HeaderText = "PType"
            DGV.Columns(6).ReadOnly = True
            DGV.Columns(6).Visible = True
        ElseIf LANG = 1 Then
            DGV.Columns(0).Width = 35
            DGV.Columns(0).HeaderText = "Ser"
            DGV.Columns(0).ReadOnly = True
            DGV.Columns(1).Width = 35
            DGV.Columns(1).HeaderText = "No."
            DGV.Columns(1).ReadOnly = True
            DGV.Columns(2).Width = 185
            DGV.Columns(2).HeaderText = "Center"
            DGV.Columns(2).ReadOnly = True
            DGV.Columns(3).Width = 85
            DGV.Columns(3).HeaderText = "Qnt."
            DGV.Columns(3).ReadOnly = False
            DGV.Columns(4).Width = 85
            DGV.Columns(4).HeaderText = "Unit Price"
            DGV.Columns(4).ReadOnly = False
            DGV.Columns(5).Width = 85
            DGV.Columns(5).HeaderText = "Shelf"
            DGV.Columns(5).ReadOnly = False
            DGV.Columns(6).Width = 50
            DGV.Columns(6).HeaderText = "PType"
            DGV.Columns(6).ReadOnly = True
            DGV.Columns(6).Visible = True
        End If
        ' This second LANG = 1 block runs after the one above and replaces some English headers,
        ' so "Code", "Qnt.." and "Rf" are the labels actually shown.
        If LANG = 1 Then
            DGV.Columns(0).HeaderText = "Ser"
            DGV.Columns(1).HeaderText = "Code"
            DGV.Columns(2).HeaderText = "Center"
            DGV.Columns(3).HeaderText = "Qnt.."
            DGV.Columns(4).HeaderText = "Unit Price"
            DGV.Columns(5).HeaderText = "Rf"
            DGV.Columns(6).HeaderText = "PType"
        End If
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter("SELECT ftype ,Name , Code , bran from Wshow WHERE Bran = ? And ( ftype = '4' or Ftype = '5' ) order by DNUM Asc", mydb)
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@Bran", Trim(TBranNo))

        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            ' J counts only the rows actually added, so the serials in column 0 stay consecutive
            ' when an entry with a blank bran, Code or name is skipped. For example, if the middle
            ' of three entries has no name, the rows get serials 1 and 2.
            Dim J As Integer = 0
            For I As Integer = 0 To mydbDataTable.Rows.Count - 1
                If Trim(mydbDataTable.Rows(I).Item("bran").ToString) <> "" Then
                    If Trim(mydbDataTable.Rows(I).Item("Code").ToString) <> "" Then
                        If Trim(mydbDataTable.Rows(I).Item("name").ToString) <> "" Then
                            ' Cells 3 to 5 start empty, for the user or GetItmOpenBalanceForDgv to
                            ' fill. The trimmed Ftype goes into column 6 for later column-name
                            ' building.
                            DGV.Rows.Add(J + 1, Trim(mydbDataTable.Rows(I).Item("Code")), Trim(mydbDataTable.Rows(I).Item("name")), "", "", "", Trim(mydbDataTable.Rows(I).Item("Ftype")))
                            J += 1
                        End If
                    End If
                End If
            Next
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
    End Sub
    ''' <summary>
    ''' Fills the quantity and shelf cells of a grid prepared by DGVItmOpPrepare from the item's row
    ''' in the Whs table of Brn_NO. Grid rows with a blank code or a blank type are skipped. If the
    ''' item has no row, the grid is left unchanged.
    ''' </summary>
    Public Sub GetItmOpenBalanceForDgv(ByVal DBnameFull As String, ByVal ItmNo As String, ByVal DGV As DataGridView)
        Dim mydb = New OleDb.OleDbConnection()
        Dim mydbAdapt = New OleDb.OleDbDataAdapter
        Dim mydbDataTable = New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter("Select * from Whs" & Brn_NO & " Where ItmNo = ?  ", mydb)
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(ItmNo))
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        If mydbDataTable.Rows.Count > 0 Then
            For I As Integer = 0 To DGV.RowCount - 1
                If Trim(CType(DGV.Rows(I).Cells(1).Value, String)) <> "" Then
                    If Trim(DGV.Rows(I).Cells(6).Value.ToString) <> "" Then
                        ' The column name is the prefix followed by the row's FType and then its
                        ' code. For example, type "4" with code "12" reads openQnt412 for the
                        ' quantity and RackNo412 for the shelf. Only the first Whs row found is
                        ' used.
                        DGV.Rows(I).Cells(3).Value = mydbDataTable.Rows(0).Item("openQnt" & Trim(DGV.Rows(I).Cells(6).Value.ToString) & Trim(DGV.Rows(I).Cells(1).Value.ToString))
                        DGV.Rows(I).Cells(5).Value = mydbDataTable.Rows(0).Item("RackNo" & Trim(DGV.Rows(I).Cells(6).Value.ToString) & Trim(DGV.Rows(I).Cells(1).Value.ToString))
                    End If
                End If
            Next
        End If
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()
    End Sub
    ''' <summary>
    ''' Returns, as an Object holding a Double, the item's opening quantity summed over the given
    ''' centers. When DateFound is set, it also adjusts that sum by the SalInv movements inside the
    ''' date range.
    ''' </summary>
    Public Function GetItmOpenBalanceForRep(ByVal ItmNo As String, ByVal TCenters As List(Of String), ByVal DateFound As Boolean, ByVal FirstDate As Date, ByVal LastDate As Date)

        Dim ReturnValue As Double = 0.0
        Dim TSqlStr01 As String
        ' Builds one SQL sum expression with an OPenQnt column per center. For example, {"41",
        ' "52"} gives "OPenQnt41 + OPenQnt52". TSqlStr01 starts as Nothing and Trim(Nothing) is
        ' "", so the first center starts the expression without a leading plus.
        For I As Integer = 0 To TCenters.Count - 1
            If Trim(TSqlStr01) = "" Then
                TSqlStr01 = "OPenQnt" & TCenters(I).ToString
            Else
                TSqlStr01 = TSqlStr01 & " + " & "OPenQnt" & TCenters(I).ToString
            End If
        Next
        Dim mydb As New OleDb.OleDbConnection
        Dim mydbAdapt As New OleDb.OleDbDataAdapter
        Dim mydbDataTable As New DataTable
        mydb = New OleDb.OleDbConnection(SqlProviderStr)
        mydbAdapt = New OleDb.OleDbDataAdapter("Select (" & TSqlStr01 & ") as ItmOpenSum from Whs" & Brn_NO & " Where ItmNo = ?  ", mydb)
        mydbAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(ItmNo))
        mydbDataTable = New DataTable("CustTbl")
        mydbAdapt.Fill(mydbDataTable)
        ' The sum is computed by the database and read back from the alias ItmOpenSum on the first
        ' row.
        ReturnValue = mydbDataTable.Rows(0).Item("ItmOpenSum")
        mydbDataTable.Clear()
        mydbAdapt.Dispose()
        mydb.Close()

        ' Rows with InOutCase 0 add QUAN*ItmShad to the total and rows with InOutCase 1 subtract
        ' it. For example, an opening sum of 10, InOutCase 0 rows worth 3 and 2, and an InOutCase
        ' 1 row worth 4 give 10 + 5 - 4 = 11.
        If DateFound Then
            Dim mydb01 = New OleDb.OleDbConnection()
            Dim mydbAdapt01 = New OleDb.OleDbDataAdapter
            Dim mydbDataTable01 = New DataTable
            mydb01 = New OleDb.OleDbConnection(SqlProviderStr)
            ' Both dates lose their time part through DateValue and are embedded as MM/dd/yyyy
            ' text, with both ends inclusive. The connection is never opened explicitly, so each
            ' Fill opens and closes it around its own query.
            mydbAdapt01 = New OleDb.OleDbDataAdapter("Select (QUAN*ItmShad) as ee from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase = 0 And FDATE >= '" & Format(DateValue(FirstDate), "MM/dd/yyyy") & "'  and FDATE <= '" & Format(DateValue(LastDate), "MM/dd/yyyy") & "'  ", mydb01)
            mydbAdapt01.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(ItmNo))
            mydbDataTable01 = New DataTable("CustTbl")
            mydbAdapt01.Fill(mydbDataTable01)
            For Each TRow As DataRow In mydbDataTable01.Rows
                ReturnValue += TRow.Item("ee")
            Next
            mydbDataTable01.Clear()
            mydbAdapt01.Dispose()

            mydbAdapt01 = New OleDb.OleDbDataAdapter("Select (QUAN*ItmShad) as ee from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase = 1 And FDATE >= '" & Format(DateValue(FirstDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(LastDate), "MM/dd/yyyy") & "'  ", mydb01)
            mydbAdapt01.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(ItmNo))
            mydbDataTable01 = New DataTable("CustTbl")
            mydbAdapt01.Fill(mydbDataTable01)
            For Each TRow As DataRow In mydbDataTable01.Rows
                ReturnValue -= TRow.Item("ee")
            Next
            mydbDataTable01.Clear()
            mydbAdapt01.Dispose()
            mydb01.Close()
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Deletes the rows of TblName matching CODE2, OriFTYPE, FTYPE and Onumber, but only after a
    ''' select finds at least one such row. The function returns nothing.
    ''' </summary>
    Public Function DELETE_VOU(ByVal TblName As String, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal DOCNO As Integer, ByVal LOCINFO As String)
        Dim mydb1 As New OleDb.OleDbConnection
        Dim mydbAdapt1 As New OleDb.OleDbDataAdapter
        mydb1 = New OleDb.OleDbConnection(SqlProviderStr)
        ' The connection is opened explicitly because ExecuteNonQuery needs an open connection.
        ' Fill leaves an already-open connection open, so the select and the delete share it.
        mydb1.Open()

        mydbAdapt1 = New OleDb.OleDbDataAdapter("SELECT * FROM " & TblName & " WHERE CODE2 = ? AND OriFTYPE = ? AND FTYPE = ? AND  Onumber= " & DOCNO & "", mydb1)
        mydbAdapt1.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
        mydbAdapt1.SelectCommand.Parameters.AddWithValue("@OriFTYPE", If(OriFTYPE, ""))
        mydbAdapt1.SelectCommand.Parameters.AddWithValue("@FTYPE", If(FTYPE, ""))
        Dim mydbU1DataTable1 = New DataTable
        Dim cmd As New OleDb.OleDbCommand

        mydbU1DataTable1 = New DataTable("CustM01bl")
        mydbAdapt1.Fill(mydbU1DataTable1)
        If mydbU1DataTable1.Rows.Count <= 0 Then
            ' When nothing matches, a critical box shows "1" followed by MSG_GENRAL(0) and the
            ' current time, and the jump to Ender3 skips the delete while still cleaning up.
            MsgBox("1" & MSG_GENRAL(0) & vbCrLf & Now, MsgBoxStyle.Critical, MSG_GENRAL(1))
            GoTo Ender3
        ElseIf mydbU1DataTable1.Rows.Count > 0 Then
            ' The parameters are added in the same order as the ? placeholders because OleDb binds
            ' them by position. DOCNO is an Integer, so it is placed into the text as a plain
            ' number.
            cmd = New OleDb.OleDbCommand("DELETE  FROM " & TblName & " WHERE CODE2 = ? AND OriFTYPE = ? AND FTYPE = ? AND  Onumber= " & DOCNO & " ", mydb1)
            cmd.Parameters.AddWithValue("@CODE2", If(LOCINFO, ""))
            cmd.Parameters.AddWithValue("@OriFTYPE", If(OriFTYPE, ""))
            cmd.Parameters.AddWithValue("@FTYPE", If(FTYPE, ""))
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        End If
Ender3:
        mydbU1DataTable1.Clear()
        mydbAdapt1.Dispose()
        mydb1.Close()

    End Function
    ''' <summary>
    ''' Collects every reason that blocks deleting the item into TError before deciding, so the
    ''' warning lists all of them at once. The function returns nothing.
    ''' </summary>
    Public Function DELETE_Itm(ByVal TItmNO As Integer)
        Dim Rsu As Boolean = False
        Dim TError As String = ""
        ' Opening balances are checked only when the trimmed LOC_TYPE is "4". For each warehouse
        ' from GetAllWhsInBranch the query tests the OpenQnt4 column of that warehouse number for
        ' a value above zero, and the first hit ends the loop because one warehouse is enough for
        ' that reason.
        Select Case Trim(LOC_TYPE)
            Case "4"
                Dim TGOWHsNoList As New List(Of String)
                TGOWHsNoList = GetAllWhsInBranch(Brn_NO, False)
                For I As Integer = 0 To TGOWHsNoList.Count - 1
                    Rsu = GetGeneralBoolean("", "Whs" & Brn_NO & " ", "Select * from Whs" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' And  OpenQnt4" & Trim(TGOWHsNoList(I)) & " > 0")
                    If Rsu = True Then
                        TError = "يوجد للصنف رصيد افتتاحي بواحد او اكثر من المستودعات"
                        Exit For
                    End If
                Next
        End Select
        ' Each following check appends a line when its table holds any row for the item. For
        ' example, rows in both sales and purchases add two lines. Each reason is prefixed with
        ' vbCrLf, so the list can begin with a line break.
        Rsu = GetGeneralBoolean("", "SalInv" & Brn_NO & " ", "Select * from SalInv" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' ")
        If Rsu = True Then
            TError = TError & vbCrLf & "يوجد للصنف حركة/حركات بالمبيعات"
        End If
        Rsu = GetGeneralBoolean("", "SalInv" & Brn_NO & " ", "Select * from SecSalInv" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' ")
        If Rsu = True Then
            TError = TError & vbCrLf & "يوجد للصنف حركة/حركات بعروض الاسعار/سند التسليم"
        End If

        Rsu = GetGeneralBoolean("", "PurInv" & Brn_NO & " ", "Select * from PurInv" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' ")
        If Rsu = True Then
            TError = TError & vbCrLf & "يوجد للصنف حركة/حركات بالمشتريات"
        End If
        Rsu = GetGeneralBoolean("", "PurInv" & Brn_NO & " ", "Select * from SecPurInv" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' ")
        If Rsu = True Then
            TError = TError & vbCrLf & "يوجد للصنف حركة/حركات بطلب الشراء / بيان الاستلام"
        End If

        Rsu = GetGeneralBoolean("", "ItmMov" & Brn_NO & " ", "Select * from ItmMov" & Brn_NO & " where ItmNo = '" & Trim(TItmNO) & "' ")
        If Rsu = True Then
            TError = TError & vbCrLf & "يوجد للصنف حركة/حركات بملف الحركات الاخري"
        End If


        ' If any reason was found, a warning lists them and nothing is deleted. Otherwise the item
        ' row is removed through GeneralOleDbCommand01, which is given the Itms file path for
        ' Brn_NO.
        If Trim(TError) <> "" Then
            TError = "لا يمكن الغاء هذا الصنف لواحد او اكثر من الاسباب التالية : " & vbCrLf & TError
            MessageBox.Show(TError, "رساله تنبيه ", MessageBoxButtons.OK)
        Else
            GeneralOleDbCommand01("DELETE from itms" & Brn_NO & " WHERE ItmNo = '" & TItmNO & "' ", DATA_PATH & "\Itms" & Brn_NO & ".Mdb")
        End If
    End Function
    ''' <summary>
    ''' Executes queryString as a non-query on a connection built from SqlProviderStr. TPath is
    ''' chosen by TPathAsno: 0 uses DATA_PATH, 1 DES_PATH, 2 PHOTO_PATH and 4 BAk_PATH, each
    ''' followed by TfileName and BranchNo. 3 uses Temp_Path with TfileName only, and any other
    ''' value leaves TPath as "".
    ''' </summary>
    Public Sub GeneralOleDbCommand(ByVal queryString As String, ByVal TPathAsno As Integer, ByVal TfileName As String, ByVal BranchNo As String)
        Dim TPath As String = ""
        If TPathAsno = 0 Then
            TPath = DATA_PATH & "\" & TfileName & BranchNo
        End If
        If TPathAsno = 1 Then
            TPath = DES_PATH & "\" & TfileName & BranchNo
        End If
        If TPathAsno = 2 Then
            TPath = PHOTO_PATH & "\" & TfileName & BranchNo
        End If
        If TPathAsno = 3 Then
            TPath = Temp_Path & "\" & TfileName
        End If
        If TPathAsno = 4 Then
            TPath = BAk_PATH & "\" & TfileName & BranchNo
        End If
        ' Using disposes the connection even when ExecuteNonQuery throws. The explicit Dispose and
        ' Close calls run only when the command succeeds.
        Using connection As New OleDb.OleDbConnection(SqlProviderStr)
            connection.Open()
            Dim command As New OleDb.OleDbCommand(queryString, connection)
            command.ExecuteNonQuery()
            command.Dispose()
            connection.Close()
        End Using
    End Sub

End Module
