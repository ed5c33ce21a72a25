' Rolls balance figures in an account tree up into the parent accounts by adding thirteen balance
' columns from lower rows onto higher rows. TotalsEffects and TotalsEffectsSql work level by
' level, from the deepest DLEVEL up to 2. At each level, every DSECONDRY = 1 row at level I-1
' receives the column sums of the level-I rows whose DCode2 equals its DCode1. TotalsEffects02
' instead starts at each DSECONDRY = 0 row in a Jet file and follows the DCode2 chain upward,
' adding that row's figures to every ancestor it reaches. All three add onto the stored values
' rather than overwrite them, and report progress in TxtPrg.
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DBPathName only feeds the MAX(DLEVEL) lookup. The reads and updates go to table COD &amp;
    ''' Brn_NO through SqlProviderStr.
    ''' </summary>
    Private Sub TotalsEffects(ByVal DBPathName As String)
        ' Tree depth decides where the loop below starts. With a depth of 1 or less the loop does
        ' not run and nothing changes.
        Dim MAXLEVELE As Integer = GetGeneralString(Trim(DBPathName), "Cod", "SELECT MAX(DLEVEL) AS HL FROM Cod", "HL")
        Dim ConStr As New OleDb.OleDbConnection
        Dim DaRcd As New OleDb.OleDbDataAdapter
        Dim mCommand As New OleDb.OleDbCommand
        Dim mDataSet As New DataSet
        ' ConStr serves only the parent reads. The child sums and the updates run on ConStRupd,
        ' opened below.
        ConStr = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        ConStr.Open()
        Dim CodeT As String = ""
        Dim AmntT As Double = 0
        '------------------------------------------------------------------------------------------------
        Dim ConStRupd As New OleDb.OleDbConnection
        Dim DaRUPD As New OleDb.OleDbDataAdapter
        Dim mCRupd As New OleDb.OleDbCommand
        Dim mDSupd As New System.Data.DataSet()
        ' Second connection for the per-parent SUM query and the UPDATE built from its result.
        ConStRupd = New OleDb.OleDbConnection(SqlProviderStr)
        ConStRupd.Open()
        Try
        Dim Comstr_Udp As String = ""
        Dim comstr As String = ""
        Dim cd2 As String
        Dim ad2 As Double
        '-----------------------------------------------------------------------
        Dim Dst1 As DataSet, Dst2 As DataSet, mCommand3 As OleDb.OleDbCommand
        Dim ConStr_SUB As OleDb.OleDbConnection, DaRcd_SUB As OleDb.OleDbDataAdapter, mCommand_SUB As OleDb.OleDbCommand, mDataSet_SUB As DataSet, Comstr_SUB As String
        Dim SQLConr_S As OleDb.OleDbConnection
        Dim Comstr_SQL_S As String
        Dim mCommand_UPD_SQL_S As OleDb.OleDbCommand
        Dim SqlConnection As OleDb.OleDbConnection, SqlDataA As OleDb.OleDbDataAdapter, SqlCommnd As OleDb.OleDbCommand
        ' Deepest level first, so a parent is complete before it is summed into its own parent.
        ' For example, with depth 4: I=4 adds level-4 sums into level-3 parents, I=3 carries those
        ' totals into level 2, and I=2 into level 1. Level 1 rows are never summed into anything.
        For I = MAXLEVELE To 2 Step -1
            ' Parents for this pass are the secondary (DSECONDRY = 1) rows one level above the
            ' children at level I.
            mCommand.CommandText = " select * from COD" & Brn_NO & " WHERE DLevel  = " & Val(I) - 1 & " And DSECONDRY = 1 "
            mCommand.Connection = ConStr
            DaRcd.SelectCommand = mCommand
            ' Fill adds rows to the same table on every pass. The Clear at the end of each level
            ' keeps earlier levels' parents from being processed again.
            DaRcd.Fill(mDataSet)
            If mDataSet.Tables(0).Rows.Count > 0 Then
                For M0 As Integer = 0 To mDataSet.Tables(0).Rows.Count - 1
                    ' Shows the current level and parent code while the pass runs.
                    TxtPrg.Text = CStr(I) & " - " & Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString)
                    AmntT = 0
                    If Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString) <> "" Then
                        '------------------------------------------------------------------------------------------------------------
                        mCRupd.CommandText = " select Sum(DoldAcc1) As SDoldAcc1 , Sum(DoldAcc2) As SDoldAcc2 , Sum(DoldAcc) As SDoldAcc , Sum(DbAccBfPr) As SDbAccBfPr , Sum(DcAccBfPr) As SDcAccBfPr , Sum(DoldAcc1Pr) As SDoldAcc1Pr , Sum(DoldAcc2Pr) As SDoldAcc2Pr , Sum(DoldAccPr) As SDoldAccPr , Sum(DbAccDurPr) As SDbAccDurPr , Sum(DcAccDurPr) As SDcAccDurPr , Sum(CurrDbBlnc) As SCurrDbBlnc , Sum(CurrCrBlnc) As SCurrCrBlnc , Sum(CurrNetBlnc) As SCurrNetBlnc from COD" & Brn_NO & " WHERE DLevel  = " & Val(I) & " And DCode2 = ?"
                        mCRupd.Parameters.Clear()
                        mCRupd.Parameters.AddWithValue("@DCode2", Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString))
                        mCRupd.Connection = ConStRupd
                        DaRUPD.SelectCommand = mCRupd
                        ' mDSupd is cleared after each parent, so Rows(0) is always this parent's
                        ' aggregate row.
                        DaRUPD.Fill(mDSupd)
                        ' An aggregate without GROUP BY returns one row even when no child
                        ' matches. In that case the sums are NULL, ToString gives "", and the
                        ' check below skips the update.
                        If mDSupd.Tables(0).Rows.Count > 0 Then
                            ' Only the first sum is tested for emptiness before all thirteen are
                            ' written into the statement.
                            If Trim(mDSupd.Tables(0).Rows(0).Item("SDoldAcc1").ToString) <> "" Then
                                ' Each sum is concatenated into the SQL text as a literal and
                                ' added to the parent's current value. Running the method twice on
                                ' the same data therefore adds the child totals a second time.
                                Comstr_Udp = "update COD" & Brn_NO & " Set DoldAcc1 = DoldAcc1 +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc1") & " " & " , DoldAcc2 = DoldAcc2 +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc2") & " " & " , DoldAcc = DoldAcc +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc") & " " & " , DbAccBfPr = DbAccBfPr + " & mDSupd.Tables(0).Rows(0).Item("SDbAccBfPr") & " " & " , DcAccBfPr = DcAccBfPr + " & mDSupd.Tables(0).Rows(0).Item("SDcAccBfPr") & " " & " , DoldAcc1Pr = DoldAcc1Pr + " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc1Pr") & " " & " , DoldAcc2Pr = DoldAcc2Pr + " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc2Pr") & " " & " , DoldAccPr = DoldAccPr +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAccPr") & " " & " , DbAccDurPr = DbAccDurPr +  " & mDSupd.Tables(0).Rows(0).Item("SDbAccDurPr") & " " & " , DcAccDurPr = DcAccDurPr +  " & mDSupd.Tables(0).Rows(0).Item("SDcAccDurPr") & " " & " , CurrDbBlnc = CurrDbBlnc +  " & mDSupd.Tables(0).Rows(0).Item("SCurrDbBlnc") & " " & " , CurrCrBlnc = CurrCrBlnc + " & mDSupd.Tables(0).Rows(0).Item("SCurrCrBlnc") & " " & " , CurrNetBlnc = CurrNetBlnc +  " & mDSupd.Tables(0).Rows(0).Item("SCurrNetBlnc") & " " & " Where DCode1 = ? "
                                mCRupd = New OleDb.OleDbCommand(Comstr_Udp, ConStRupd)
                                mCRupd.Parameters.AddWithValue("@DCode1", Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString))
                                mCRupd.ExecuteNonQuery()
                                mCRupd.Dispose()
                            End If
                        End If
                        ' Empties the aggregate table so the next parent's Fill starts fresh.
                        mDSupd.Clear()
                        DaRUPD.Dispose()
                        mCRupd.Dispose()
                    End If
                Next M0
            End If
            ' Drops this level's parents before the next, shallower level is read.
            mDataSet.Clear()
            DaRcd.Dispose()
            mCommand.Dispose()
        Next I
        Finally
        ' Runs even if a query throws, so both connections are closed on every exit path. The
        ' exception itself is not caught here and reaches the caller.
        ConStr.Close()
        ConStRupd.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same level-by-level roll-up as TotalsEffects, but the table name comes from SqlDBPathName.
    ''' Reads, sums and updates all share the single ConStr connection.
    ''' </summary>
    Private Sub TotalsEffectsSql(ByVal SqlDBPathName As String)
        ' The table name is passed in the second argument, with an empty first argument, unlike
        ' the call in TotalsEffects.
        Dim MAXLEVELE As Integer = GetGeneralString("", SqlDBPathName.Trim(), "SELECT MAX(DLEVEL) AS HL FROM " & SqlDBPathName.Trim(), "HL")
        Dim ConStr As New OleDb.OleDbConnection
        Dim DaRcd As New OleDb.OleDbDataAdapter
        Dim mCommand As New OleDb.OleDbCommand
        Dim mDataSet As New DataSet
        ConStr = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        ConStr.Open()
        Dim CodeT As String = ""
        Dim AmntT As Double = 0
        '------------------------------------------------------------------------------------------------
        Dim DaRUPD As New OleDb.OleDbDataAdapter
        Dim mCRupd As New OleDb.OleDbCommand
        Dim mDSupd As New System.Data.DataSet()
        Dim Comstr_Udp As String = ""
        Dim comstr As String = ""
        Try
        For I = MAXLEVELE To 2 Step -1
            ' The trimmed argument is spliced in directly as the table name for every statement in
            ' this method.
            mCommand.CommandText = " select * from " & SqlDBPathName.Trim() & " WHERE DLevel  = " & Val(I) - 1 & " And DSECONDRY = 1 "
            mCommand.Connection = ConStr
            DaRcd.SelectCommand = mCommand
            DaRcd.Fill(mDataSet)
            If mDataSet.Tables(0).Rows.Count > 0 Then
                For M0 As Integer = 0 To mDataSet.Tables(0).Rows.Count - 1
                    TxtPrg.Text = CStr(I) & " - " & Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString)
                    AmntT = 0
                    If Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString) <> "" Then
                        '------------------------------------------------------------------------------------------------------------
                        mCRupd.CommandText = " select Sum(DoldAcc1) As SDoldAcc1 , Sum(DoldAcc2) As SDoldAcc2 , Sum(DoldAcc) As SDoldAcc , Sum(DbAccBfPr) As SDbAccBfPr , Sum(DcAccBfPr) As SDcAccBfPr , Sum(DoldAcc1Pr) As SDoldAcc1Pr , Sum(DoldAcc2Pr) As SDoldAcc2Pr , Sum(DoldAccPr) As SDoldAccPr , Sum(DbAccDurPr) As SDbAccDurPr , Sum(DcAccDurPr) As SDcAccDurPr , Sum(CurrDbBlnc) As SCurrDbBlnc , Sum(CurrCrBlnc) As SCurrCrBlnc , Sum(CurrNetBlnc) As SCurrNetBlnc from " & SqlDBPathName.Trim() & " WHERE DLevel  = " & Val(I) & " And DCode2 = ?"
                        mCRupd.Parameters.Clear()
                        mCRupd.Parameters.AddWithValue("@DCode2", Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString))
                        ' Sums and updates reuse ConStr. This works because each adapter Fill has
                        ' finished reading before the update executes.
                        mCRupd.Connection = ConStr
                        DaRUPD.SelectCommand = mCRupd
                        DaRUPD.Fill(mDSupd)
                        If mDSupd.Tables(0).Rows.Count > 0 Then
                            If Trim(mDSupd.Tables(0).Rows(0).Item("SDoldAcc1").ToString) <> "" Then
                                ' Adds the thirteen child sums onto the parent whose DCode1 is
                                ' bound below, just as TotalsEffects does for COD & Brn_NO.
                                Comstr_Udp = "update " & SqlDBPathName.Trim() & " Set DoldAcc1 = DoldAcc1 +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc1") & " " & " , DoldAcc2 = DoldAcc2 +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc2") & " " & " , DoldAcc = DoldAcc +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc") & " " & " , DbAccBfPr = DbAccBfPr + " & mDSupd.Tables(0).Rows(0).Item("SDbAccBfPr") & " " & " , DcAccBfPr = DcAccBfPr + " & mDSupd.Tables(0).Rows(0).Item("SDcAccBfPr") & " " & " , DoldAcc1Pr = DoldAcc1Pr + " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc1Pr") & " " & " , DoldAcc2Pr = DoldAcc2Pr + " & mDSupd.Tables(0).Rows(0).Item("SDoldAcc2Pr") & " " & " , DoldAccPr = DoldAccPr +  " & mDSupd.Tables(0).Rows(0).Item("SDoldAccPr") & " " & " , DbAccDurPr = DbAccDurPr +  " & mDSupd.Tables(0).Rows(0).Item("SDbAccDurPr") & " " & " , DcAccDurPr = DcAccDurPr +  " & mDSupd.Tables(0).Rows(0).Item("SDcAccDurPr") & " " & " , CurrDbBlnc = CurrDbBlnc +  " & mDSupd.Tables(0).Rows(0).Item("SCurrDbBlnc") & " " & " , CurrCrBlnc = CurrCrBlnc + " & mDSupd.Tables(0).Rows(0).Item("SCurrCrBlnc") & " " & " , CurrNetBlnc = CurrNetBlnc +  " & mDSupd.Tables(0).Rows(0).Item("SCurrNetBlnc") & " " & " Where DCode1 = ? "
                                mCRupd = New OleDb.OleDbCommand(Comstr_Udp, ConStr)
                                mCRupd.Parameters.AddWithValue("@DCode1", Trim(mDataSet.Tables(0).Rows(M0).Item("DCode1").ToString))
                                mCRupd.ExecuteNonQuery()
                                mCRupd.Dispose()
                            End If
                        End If
                        mDSupd.Clear()
                        DaRUPD.Dispose()
                        mCRupd.Dispose()
                    End If
                Next M0
            End If
            ' Clears this level's parent rows so the next Fill holds only the next level's
            ' parents.
            mDataSet.Clear()
            DaRcd.Dispose()
            mCommand.Dispose()
        Next I
        Finally
        ConStr.Close()
        ConStr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Propagates each posting row's figures up its whole ancestor chain, rather than one level per
    ''' pass. Exceptions are caught and reported through ERROR_CODE with the form title and method
    ''' name.
    ''' </summary>
    Private Sub TotalsEffects02(ByVal DBPathName As String)
        Try
            Dim SecondaryCode As String = ""
            Dim TotalAmount As Double = 0

            Dim mDataSet As New DataSet
            Dim mDataSetDEF As New DataSet
            Dim ConStra As New OleDb.OleDbConnection
            Dim mCommand As New OleDb.OleDbCommand
            Dim mDataAdapterRs As New OleDb.OleDbDataAdapter

            Dim ConStr As New OleDb.OleDbConnection
            Dim Comstr_Udp As String
            Dim mCommand3 As New OleDb.OleDbCommand
            ' Three connections to the same Jet file: ConStr runs updates, ConStrCod looks up
            ' parent links, and ConStra reads the posting rows.
            ConStr.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            ConStr.Open()
            '-----------------------------------------------------
            Dim ConStrCod As New OleDb.OleDbConnection
            Dim DaRcd_CODE_2 As New OleDb.OleDbDataAdapter
            Dim mCommand_CODE_2 As New OleDb.OleDbCommand
            ConStrCod.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            ConStrCod.Open()
            mCommand_CODE_2.Connection = ConStrCod
            Try

            ' DSECONDRY = 0 selects the posting (non-summary) rows whose figures are pushed
            ' upward.
            mCommand.CommandText = " Select * from COD" & Brn_NO & " WHERE DSECONDRY= 0 "
            ConStra.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            ConStra.Open()
            mCommand.Connection = ConStra
            mDataAdapterRs.SelectCommand = mCommand
            ' Names the filled table Cod. Later code still reaches it as Tables(0).
            mDataAdapterRs.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Cod")})
            mDataAdapterRs.Fill(mDataSet)

            ' One progress step per posting row, advanced after its whole chain is walked.
            PRG1.Minimum = 0
            PRG1.Maximum = mDataSet.Tables(0).Rows.Count
            PRG1.Value = 0
            For I As Integer = 0 To mDataSet.Tables(0).Rows.Count - 1
                TotalAmount = 0
                If Trim(mDataSet.Tables(0).Rows(I).Item("Dcode1").ToString) <> "" Then
                    ' SecondaryCode is "" on entry, because each walk ends by clearing it. With a
                    ' blank Dcode2 the update targets code "" and the walk stops after one pass.
                    If Trim(mDataSet.Tables(0).Rows(I).Item("Dcode2").ToString) <> "" Then
                        SecondaryCode = Trim(mDataSet.Tables(0).Rows(I).Item("Dcode2").ToString)
                    End If
                    TxtPrg.Text = Trim(mDataSet.Tables(0).Rows(I).Item("Dcode1").ToString) & " " & "Docde2 = " & CStr(SecondaryCode)
' Re-entered once per ancestor. Each pass adds the same posting row's figures to the current
' SecondaryCode, then moves SecondaryCode to that row's parent.
L0:
                    ' Adds this posting row's thirteen values, as literals, to the secondary row
                    ' currently named by SecondaryCode.
                    Comstr_Udp = CStr(" update Cod" & Brn_NO & " Set DoldAcc1 = DoldAcc1 +  " & mDataSet.Tables(0).Rows(I).Item("DoldAcc1") & "               , DoldAcc2 = DoldAcc2 +  " & mDataSet.Tables(0).Rows(I).Item("DoldAcc2") & "               , DoldAcc  = DoldAcc +  " & mDataSet.Tables(0).Rows(I).Item("DoldAcc") & "               , DbAccBfPr = DbAccBfPr + " & mDataSet.Tables(0).Rows(I).Item("DbAccBfPr") & "               , DcAccBfPr = DcAccBfPr +  " & mDataSet.Tables(0).Rows(I).Item("DcAccBfPr") & "               , DoldAcc1Pr = DoldAcc1Pr + " & mDataSet.Tables(0).Rows(I).Item("DoldAcc1Pr") & "               , DoldAcc2Pr = DoldAcc2Pr + " & mDataSet.Tables(0).Rows(I).Item("DoldAcc2Pr") & "               , DoldAccPr = DoldAccPr + " & mDataSet.Tables(0).Rows(I).Item("DoldAccPr") & "               , DbAccDurPr = DbAccDurPr + " & mDataSet.Tables(0).Rows(I).Item("DbAccDurPr") & "               , DcAccDurPr = DcAccDurPr + " & mDataSet.Tables(0).Rows(I).Item("DcAccDurPr") & "               , CurrDbBlnc = CurrDbBlnc + " & mDataSet.Tables(0).Rows(I).Item("CurrDbBlnc") & "               , CurrCrBlnc = CurrCrBlnc +  " & mDataSet.Tables(0).Rows(I).Item("CurrCrBlnc") & "               , CurrNetBlnc = CurrNetBlnc +  " & mDataSet.Tables(0).Rows(I).Item("CurrNetBlnc") & " where  DSECONDRY= 1 And Dcode1 = ? ")
                    mCommand3 = New OleDb.OleDbCommand(Comstr_Udp, ConStr)
                    mCommand3.Parameters.AddWithValue("@Dcode1", Trim(SecondaryCode))
                    mCommand3.ExecuteNonQuery()
                    mCommand3.Dispose()

                    ' Finds the secondary row just updated, to read its Dcode2, which is the next
                    ' ancestor up.
                    mCommand_CODE_2.CommandText = "Select * from COD" & Brn_NO & " WHERE DSECONDRY= 1 And Dcode1 = ?  "
                    mCommand_CODE_2.Parameters.Clear()
                    mCommand_CODE_2.Parameters.AddWithValue("@Dcode1", Trim(SecondaryCode))
                    DaRcd_CODE_2.SelectCommand = mCommand_CODE_2
                    ' Fill appends. mDataSetDEF is cleared after each lookup so that Rows(0) is
                    ' the row just queried.
                    DaRcd_CODE_2.Fill(mDataSetDEF)
                    ' The climb ends when no secondary row has this code or when its Dcode2 is
                    ' blank. For example, posting row Dcode2 "A", A's Dcode2 "B", B's Dcode2
                    ' blank: A and B are updated, then the loop stops.
                    If mDataSetDEF.Tables(0).Rows.Count > 0 Then
                        If Trim(mDataSetDEF.Tables(0).Rows(0).Item("Dcode2").ToString) <> "" Then
                            SecondaryCode = Trim(mDataSetDEF.Tables(0).Rows(0).Item("Dcode2").ToString)
                        Else
                            SecondaryCode = ""
                        End If
                    Else
                        SecondaryCode = ""
                    End If
                    mDataSetDEF.Clear()
                    DaRcd_CODE_2.Dispose()
                    ' Loops back while a parent code remains. The figures of the same posting row
                    ' (index I) are added at every level.
                    If Trim(SecondaryCode) <> "" Then GoTo L0
                Else

                End If
                ' Advances the bar after the full chain for this row, so it reaches Maximum when
                ' all posting rows are done.
                PRG1.Value += 1
                TxtPrg.Refresh()
            Next
            mDataSet.Clear()
            mDataSetDEF.Clear()
            Finally
            ' Closes all three connections before the outer Catch reports an error, and also on
            ' normal completion.
            ConStra.Close()
            ConStr.Close()
            ConStrCod.Close()
            End Try
        Catch ex As Exception
            ' The stack trace built with file information is turned into text, and part of that
            ' text is passed to ERROR_CODE along with the error number and description.
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - (st.ToString.LastIndexOf("e") + 1))))
        End Try
    End Sub

End Class
