' Loads company-wide settings and checks this install against the database when the splash form
' starts. prog_information copies one Wshow row into shared globals. CheckCustNoWithWshow makes
' sure Wshow has a first row that carries this machine's GetCustId value, and shows Form35 when
' the ids differ. Timer1_Tick keeps the splash up while Form35 is visible. AddFields and
' DoesTblFieldExist add a column only when it is absent, and ReadAllCloactions fills two parallel
' location lists. Every method logs failures through ERROR_CODE instead of throwing.
Imports System.Drawing.Printing
Imports System.Reflection
Imports WINAPP.Module1
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first row whose FTYPE, BRAN and CODE are all '0'. Each global is overwritten
    ''' only when its column is non-blank, so a blank column keeps whatever value the global already
    ''' had.
    ''' </summary>
    Private Sub prog_information()

        Dim mdbcon As New OleDbConnection
        Try
            mdbcon = New OleDbConnection(SqlProviderStr)
            mdbcon.Open()
            Dim scmd As New OleDbDataAdapter
            Dim sdt As New DataTable
            scmd = New OleDbDataAdapter("SELECT * from Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0' ", mdbcon)
            sdt = New DataTable("CustSP02Tbl")
            scmd.Fill(sdt)
            If sdt.Rows.Count > 0 Then
                ' LANG 0 takes the full name and LANG 1 the short name. Any other LANG value
                ' leaves CompName unchanged.
                If LANG = 0 Then
                    If Trim(sdt.Rows(0).Item("name").ToString) <> "" Then
                        CompName = sdt.Rows(0).Item("name").ToString
                    End If
                ElseIf LANG = 1 Then
                    If Trim(sdt.Rows(0).Item("SHORTNAME").ToString) <> "" Then
                        CompName = sdt.Rows(0).Item("SHORTNAME").ToString
                    End If
                End If
                If Trim(sdt.Rows(0).Item("SHORTNAME").ToString) <> "" Then
                    CompShortName = sdt.Rows(0).Item("SHORTNAME").ToString
                End If
                If Trim(sdt.Rows(0).Item("SMSUser").ToString) <> "" Then
                    SMSUser = Trim(sdt.Rows(0).Item("SMSUser").ToString)
                End If
                If Trim(sdt.Rows(0).Item("SMSPwd").ToString) <> "" Then
                    SMSpws = Trim(sdt.Rows(0).Item("SMSPwd").ToString)
                End If
                If Trim(sdt.Rows(0).Item("SMSSender").ToString) <> "" Then
                    SMSSender = Trim(sdt.Rows(0).Item("SMSSender").ToString)
                End If
                If Trim(sdt.Rows(0).Item("SMSWebreq").ToString) <> "" Then
                    SMSWebreq = Trim(sdt.Rows(0).Item("SMSWebreq").ToString)
                End If
                If Trim(sdt.Rows(0).Item("pjvl").ToString) <> "" Then
                    SMS42 = sdt.Rows(0).Item("pjvl")
                End If
                If Trim(sdt.Rows(0).Item("ADDRESS").ToString) <> "" Then
                    Brn_Address = sdt.Rows(0).Item("ADDRESS")
                End If

                If Trim(sdt.Rows(0).Item("Windo").ToString) <> "" Then
                    WindoSizeAtOpen = sdt.Rows(0).Item("Windo")
                End If
                If Trim(sdt.Rows(0).Item("HaFPrintCase").ToString) <> "" Then
                    HaFPrintCase = sdt.Rows(0).Item("HaFPrintCase")
                End If

                ' InvQntCalc is the only setting that is reset when blank. It becomes 0 rather
                ' than keeping its earlier value.
                If Trim(sdt.Rows(0).Item("InvQntCalc").ToString) <> "" Then
                    InvQntCalc = sdt.Rows(0).Item("InvQntCalc")
                Else
                    InvQntCalc = 0
                End If

                ' Val reads leading digits, so "12abc" gives 12. The floor below runs even when
                ' the column is blank. For example, TRowsNo "3" gives 3, which becomes 5, and an
                ' earlier 0 also becomes 5.
                If Trim(sdt.Rows(0).Item("TRowsNo").ToString) <> "" Then
                    DefRowsNo = Val(sdt.Rows(0).Item("TRowsNo"))
                End If
                If DefRowsNo <= 5 Then
                    DefRowsNo = 5
                End If
                If Trim(sdt.Rows(0).Item("DocSaveChnge").ToString) <> "" Then
                    ' Any nonzero number turns the flag on. "0", or text with no leading digits,
                    ' turns it off.
                    DocSavChng = (Val(sdt.Rows(0).Item("DocSaveChnge")) <> 0)
                End If
                If Trim(sdt.Rows(0).Item("ArOmlaOneS").ToString) <> "" Then
                    GArOmlaOneS = Trim(sdt.Rows(0).Item("ArOmlaOneS"))
                End If
                If Trim(sdt.Rows(0).Item("ArOmlaOneG").ToString) <> "" Then
                    GArOmlaOneG = Trim(sdt.Rows(0).Item("ArOmlaOneG"))
                End If
                If Trim(sdt.Rows(0).Item("EnOmlaOneS").ToString) <> "" Then
                    GEnOmlaOneS = Trim(sdt.Rows(0).Item("EnOmlaOneS"))
                End If
                If Trim(sdt.Rows(0).Item("EnOmlaOneG").ToString) <> "" Then
                    GEnOmlaOneG = Trim(sdt.Rows(0).Item("EnOmlaOneG"))
                End If
                If Trim(sdt.Rows(0).Item("ArOmlaPrtS").ToString) <> "" Then
                    GArOmlaPrtS = Trim(sdt.Rows(0).Item("ArOmlaPrtS"))
                End If
                If Trim(sdt.Rows(0).Item("EnOmlaPrtS").ToString) <> "" Then
                    GEnOmlaPrtS = Trim(sdt.Rows(0).Item("EnOmlaPrtS"))
                End If
            Else
                ' With no matching row, only these four unit words get defaults. All other globals
                ' keep their current values.
                GArOmlaOneS = "ريال"
                GEnOmlaOneS = "Riyal"
                GArOmlaPrtS = "هلله"
                GEnOmlaPrtS = "Halla"
            End If
            sdt.Clear()
            scmd.Dispose()
            mdbcon.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
            ' Closing again here covers the exception path. Closing an already closed
            ' OleDbConnection does nothing.
            mdbcon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns at once while Form35 is already shown, so a mismatch screen is never raised twice.
    ''' </summary>
    Private Sub CheckCustNoWithWshow()
        Try
            If Form35.Visible = True Then
                Exit Sub
            End If
            Dim mCon As New ADODB.Connection
            mCon.Open(SqlProviderStr)
            Dim rs As New ADODB.Recordset
            With rs
                ' A keyset cursor with pessimistic locking is used so the first row can be edited
                ' and saved in place.
                .Open("SELECT * FROM Wshow", mCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                ' In an empty table, this creates the row that prog_information's FTYPE/BRAN/CODE
                ' = '0' filter matches, stamped with this machine's id.
                If .BOF And .EOF Then
                    .AddNew()
                    .Fields("Location").Value = Trim(GetCustId)
                    .Fields("FTYPE").Value = "0"
                    .Fields("BRAN").Value = "0"
                    .Fields("CODE").Value = "0"
                    .Update()
                Else
                    ' Only the first row the recordset returns is checked or filled. Other rows
                    ' are never compared.
                    .MoveFirst()
                    If Trim(.Fields("Location").Value.ToString) = "" Then
                        .Fields("Location").Value = Trim(GetCustId)
                        .Update()
                    End If
                End If
                If .BOF And .EOF Then
                Else
                    .MoveFirst()
                    If Trim(.Fields("Location").Value.ToString) <> "" Then
                        ' A stored id that differs from GetCustId shows Form35 with the current id
                        ' in red and code "111". It also disables MDIParent1, so the main window
                        ' cannot be used behind it.
                        If Trim(GetCustId) <> Trim(.Fields("Location").Value.ToString) Then
                            Form35.Txttpc.Visible = True
                            Form35.Txttpc.ForeColor = Color.Red
                            Form35.Txttpc.Text = GetCustId()
                            Form35.TxtErorNo.Text = "111"
                            Form35.Show()
                            MDIParent1.Enabled = False
                        Else

                        End If
                    Else

                    End If
                End If
            End With
            rs.Close()
            rs = Nothing
            mCon.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until the progress bar reaches 99. After that it swaps the splash for
    ''' MDIParent1 on the first tick when Form35 is not visible, so a pending mismatch keeps the
    ''' splash up.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If Prg1.Value >= 99 Then
                If Form35.Visible = False Then
                    Me.Hide()
                    MDIParent1.Show()
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Adds FieldName to TableName only when DoesTblFieldExist reports it missing. The type comes
    ''' from the ftype code, and an unknown code adds nothing. Nothing is returned, so callers get
    ''' Nothing.
    ''' </summary>
    Public Function AddFields(ByVal fileName As String, ByVal TableName As String, ByVal FieldName As String, ByVal ftype As String, ByVal fSize As Integer)
        Dim mCon As New ADODB.Connection
        Try
            Dim DoesTableExist As Boolean = False
            Dim mRs As New ADODB.Recordset
            mCon.Open(SqlProviderStr)
            DoesTableExist = DoesTblFieldExist(fileName, TableName, FieldName)
            If DoesTableExist = False Then
                If ftype = "N" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " smallint")
                End If
                If ftype = "S" Then
                    ' fSize is used only for "S". For example, ("Wshow", "TRowsNo", "S", 10) runs
                    ' "ALTER TABLE Wshow ADD TRowsNo char(10)".
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " char(" & fSize & ")")
                End If
                If ftype = "D" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " Date")
                End If
                If ftype = "Y" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " yesno")
                End If
                If ftype = "ND" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " integer")
                End If
                If ftype = "B" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " Byte")
                End If
                If ftype = "NS" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " Single")
                End If
                If ftype = "NL" Then
                    mCon.Execute("ALTER TABLE " & TableName & " ADD " & FieldName & " Long Integer")
                End If

            ElseIf DoesTableExist = True Then
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
            ' The check on State avoids calling Close on a connection that never opened, such as
            ' when Open itself threw.
            If mCon.State <> ADODB.ObjectStateEnum.adStateClosed Then mCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Learns the column names by opening the whole table and scanning Fields. Both names are
    ''' trimmed before they are compared.
    ''' </summary>
    Public Function DoesTblFieldExist(ByVal fileName As String, ByVal sTableName As String, ByVal sFieldName As String) As Boolean
        Dim mCon As New ADODB.Connection
        Try
            Dim DoesExist As Boolean = False
            mCon.Open(SqlProviderStr)
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from " & sTableName & "", mCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            For x = 0 To rs.Fields.Count - 1
                If Trim(rs.Fields(x).Name) = Trim(sFieldName) Then
                    DoesExist = True
                    Exit For
                End If
            Next
            rs.Close()
            mCon.Close()
            Return DoesExist
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
            If mCon.State <> ADODB.ObjectStateEnum.adStateClosed Then mCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Fills LocsTotNos and LocsTotNames in Dnum order, so the same index refers to the same Wshow
    ''' row in both lists.
    ''' </summary>
    Public Sub ReadAllCloactions()
        Try
            Dim mCon As New OleDbConnection
            Dim sc As New OleDbDataAdapter

            Dim dts As New DataTable
            mCon = New OleDbConnection(SqlProviderStr)
            sc = New OleDbDataAdapter("Select * From Wshow Order BY Dnum ASC ", mCon)
            dts = New DataTable("CustTbl")
            ' Fill opens and closes the connection itself, so mCon is never opened explicitly
            ' here.
            sc.Fill(dts)
            If dts.Rows.Count > 0 Then
                For x = 0 To dts.Rows.Count - 1
                    ' The key joins Bran, ftype and code with no separator. For example, "1", "2"
                    ' and "05" give "1205".
                    LocsTotNos.Add(Trim(dts.Rows(x).Item("Bran")) & Trim(dts.Rows(x).Item("ftype")) & Trim(dts.Rows(x).Item("code")))
                    ' Items are appended without clearing either list first, so each call adds
                    ' another full set of entries.
                    LocsTotNames.Add(Trim(dts.Rows(x).Item("name").ToString))
                Next
            Else

            End If
            dts.Clear()
            sc.Dispose()
            mCon.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
