' Rolls depreciation amounts up an account hierarchy held in the Jet table PTDATA, in three passes
' that differ only in their DACC_TYPE0/DACC_TYPE filters and the columns they add to. Each pass
' reads leaf rows (DSECONDRY = 0) with a nonzero DepAmount. From each leaf's Dcode2 it climbs
' through summary rows (DSECONDRY = 1) whose Dcode1 matches, adding the amount at every level
' until a level has no Dcode2. Three connections are opened up front and closed at the end or in
' the catch. Progress is written to TxtPrg and PRG1 as the work runs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Reflection
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------- รับ-จ่าย-โอน
    Private Sub TotalsEffects01(ByVal DBPathName As String)
        ' Conn1 serves the leaf query and is closed and reopened between passes, Conn02 carries
        ' every UPDATE, and Connpar serves the parent lookups, so the reads and writes each run on
        ' their own connection.
        Dim Conn1 As New OleDb.OleDbConnection
        Dim Conn02 As New OleDb.OleDbConnection
        Dim Connpar As New OleDb.OleDbConnection
        Try

            ' GPNAME1 holds the code of the level being updated. It is empty whenever a new row
            ' starts, because the climb below exits only once it has become empty.
            Dim GPNAME1 As String = ""
            Dim FAMOUNT As Double = 0


            ' Records the start time in the form-level start_time field.
            start_time = Now
            Dim ds As New DataSet

            Dim dspar As New DataSet


            Dim DA As New OleDbDataAdapter
            Dim DACommand As New OleDb.OleDbCommand

            Dim DACommand02 As New OleDb.OleDbCommand

            ' Conn02 stays open through all three passes, since every level of every climb issues
            ' an UPDATE on it.
            Conn02.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            Conn02.Open()

            Dim strSQl02 As String '--------------- เชื่อมต่อกับ Table


            Dim dapar As New OleDbDataAdapter
            Dim DACommandpar As New OleDb.OleDbCommand

            Connpar.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            Connpar.Open()

            DACommandpar.Connection = Connpar


            ' Pass one selects type 4/3 leaves. Their amounts go to the debit side (DdAcc,
            ' CurrDbBalance) and are subtracted from CurrNetBalance.
            DACommand.CommandText = " Select * from PTDATA where DACC_TYPE0 = '4' And DACC_TYPE = '3' And DSECONDRY= 0 And DepAmount <> 0 "

            Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            Conn1.Open()


            DACommand.Connection = Conn1

            DA.SelectCommand = DACommand

            ' Mapping the default "Table" to "PTDATA" makes every later Fill into ds land in the
            ' same table, which is why ds is cleared between passes.
            DA.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PTDATA")})

            DA.Fill(ds)

            ' The bar's maximum equals the row count, and every row adds one whether it is skipped
            ' or not, so the bar ends full.
            PRG1.Minimum = 0
            PRG1.Maximum = ds.Tables(0).Rows.Count
            PRG1.Value = 0

            For ROWS = 0 To ds.Tables(0).Rows.Count - 1

                FAMOUNT = 0
                ' A row with a blank Dcode1 is skipped entirely, with no update and no log line.
                If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) = "" Then

                Else
                    '--------------------------------------------------------- Search Field Amount

                    If Trim(ds.Tables(0).Rows(ROWS).Item("DepAmount").ToString) = "" Then
                    Else
                        ' The SQL filter already drops zero and Null amounts, so this blank test
                        ' is a second guard. The field converts implicitly to Double under Option
                        ' Strict Off.
                        FAMOUNT = ds.Tables(0).Rows(ROWS).Item("DepAmount")
                    End If
                    '--------------------------------------------------------- Search Field Par

                    If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString) = "" Then
                    Else
                        ' The leaf's Dcode2 is the first level to update. If it is blank, GPNAME1
                        ' stays empty and the first UPDATE below runs with an empty code.
                        GPNAME1 = Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString)
                    End If

                    TxtPrg.Text = TxtPrg.Text & vbNewLine & " : Value = " & FAMOUNT & " Docde1 = " & _
                                  Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) & " Docde2 = " & _
                                  GPNAME1

                    ' The climb updates the level named by GPNAME1, then replaces GPNAME1 with
                    ' that level's own Dcode2. For example, if leaf Dcode2 = A, row A has Dcode2 =
                    ' B, and row B has a blank Dcode2, then A and B each receive the amount, and
                    ' B's lookup returns no row, which ends the loop.
                    Do
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Add Total For " & GPNAME1
                        ' The amount is written into the SQL text, while the code is bound to the
                        ' positional ? parameter. The WHERE tests DACC_TYPE0, DSECONDRY and Dcode1
                        ' but not DACC_TYPE, so every summary row matching those receives the
                        ' amount.
                        strSQl02 = " update PTDATA Set DdAcc = DdAcc + " & FAMOUNT & _
                                                         "  , CurrDbBalance = CurrDbBalance + " & FAMOUNT & _
                                                     " ,  CurrNetBalance = CurrNetBalance - " & FAMOUNT & _
                                                    "  where DACC_TYPE0 = '4' " & _
                                                 " And DSECONDRY= 1 And Dcode1 = ? "

                        ' Each level gets a fresh command on Conn02, which is disposed right after
                        ' it executes.
                        DACommand02 = New OleDb.OleDbCommand(strSQl02, Conn02)
                        DACommand02.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        DACommand02.ExecuteNonQuery()
                        DACommand02.Dispose()

                        ' This lookup finds the next level up. Only rows with a non-empty Dcode2
                        ' qualify, so a top level yields no row and ends the climb.
                        DACommandpar.CommandText = "Select * from PTDATA where DACC_TYPE0 = '4' And DACC_TYPE = '3' And DSECONDRY= 1 And Dcode1 = ? " & _
                                                   "And Dcode2 <> '' "
                        ' The same command object is reused for every level of every pass. OleDb
                        ' binds parameters by position, so without this clear an earlier value
                        ' would fill the ? instead of the current code.
                        DACommandpar.Parameters.Clear()
                        DACommandpar.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Get Par of " & GPNAME1
                        TxtPrg.Refresh()

                        dapar.SelectCommand = DACommandpar
                        ' dapar has no table mapping, so its results go into a table named
                        ' "Table", which is read back as Tables(0).
                        dapar.Fill(dspar)

                        ' Only the first matching row is used. If several summary rows share this
                        ' Dcode1, the Dcode2 values of the others are ignored.
                        If dspar.Tables(0).Rows.Count > 0 Then
                            If Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString) <> "" Then

                                GPNAME1 = Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString)

                            Else
                                GPNAME1 = ""
                            End If
                            TxtPrg.Text = TxtPrg.Text & vbNewLine & " = Has Parent "
                            TxtPrg.Refresh()
                        Else
                            GPNAME1 = ""
                            TxtPrg.Text = TxtPrg.Text & " = Not Has Parent "
                            TxtPrg.Refresh()
                        End If
                        ' Emptying dspar stops the next Fill from appending, so Rows(0) always
                        ' comes from the current lookup.
                        dspar.Clear()
                        dapar.Dispose()
                        ' An empty code ends the climb for this leaf. Otherwise the next level is
                        ' logged and the loop updates it.
                        If Trim(GPNAME1) = "" Then
                            Exit Do
                        Else
                            TxtPrg.Text = TxtPrg.Text & Trim(GPNAME1)
                            TxtPrg.Refresh()
                        End If
                    Loop

                End If

                PRG1.Value = PRG1.Value + 1
            Next
            ' Logs the finish time of pass one.
            TxtPrg.Text = TxtPrg.Text & vbNewLine & "Dep.Tolal.Calc Finish : " & Now

            ' Clearing ds keeps this pass's rows out of the next pass, which fills the same mapped
            ' table.
            ds.Clear()
            dspar.Clear()

            ' Conn1 is reopened below with the same connection string for the next pass's leaf
            ' query.
            Conn1.Close()


            ' Pass two selects type 2/3 leaves, credited to DCAcc and CurrCrBalance and added to
            ' CurrNetBalance. The climb logic is the same as in pass one.
            DACommand.CommandText = " Select * from PTDATA where DACC_TYPE0 = '2' And DACC_TYPE = '3' And DSECONDRY= 0 And DepAmount <> 0 "

            Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            Conn1.Open()


            DACommand.Connection = Conn1

            DA.SelectCommand = DACommand


            DA.Fill(ds)

            PRG1.Minimum = 0
            PRG1.Maximum = ds.Tables(0).Rows.Count
            PRG1.Value = 0

            For ROWS = 0 To ds.Tables(0).Rows.Count - 1

                FAMOUNT = 0
                If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) = "" Then

                Else
                    '--------------------------------------------------------- Search Field Amount

                    If Trim(ds.Tables(0).Rows(ROWS).Item("DepAmount").ToString) = "" Then
                    Else
                        FAMOUNT = ds.Tables(0).Rows(ROWS).Item("DepAmount")
                    End If
                    '--------------------------------------------------------- Search Field Par

                    If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString) = "" Then
                    Else
                        GPNAME1 = Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString)
                    End If

                    TxtPrg.Text = TxtPrg.Text & vbNewLine & " : Value = " & FAMOUNT & " Docde1 = " & _
                                  Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) & " Docde2 = " & _
                                  GPNAME1

                    Do
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Add Total For " & GPNAME1
                        ' On the credit side CurrNetBalance rises by the amount, the opposite of
                        ' pass one's debit update.
                        strSQl02 = " update PTDATA Set DCAcc = DCAcc + " & FAMOUNT & _
                                                         "  , CurrCrBalance = CurrCrBalance + " & FAMOUNT & _
                                                     " ,  CurrNetBalance = CurrNetBalance + " & FAMOUNT & _
                                                    "  where DACC_TYPE0 = '2' " & _
                                                 " And DSECONDRY= 1 And Dcode1 = ? "

                        DACommand02 = New OleDb.OleDbCommand(strSQl02, Conn02)
                        DACommand02.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        DACommand02.ExecuteNonQuery()
                        DACommand02.Dispose()

                        ' The parent lookup keeps the same DACC_TYPE0/DACC_TYPE pair as this
                        ' pass's leaf query.
                        DACommandpar.CommandText = "Select * from PTDATA where DACC_TYPE0 = '2' And DACC_TYPE = '3' And DSECONDRY= 1 And Dcode1 = ? " & _
                                                   "And Dcode2 <> '' "
                        DACommandpar.Parameters.Clear()
                        DACommandpar.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Get Par of " & GPNAME1
                        TxtPrg.Refresh()

                        dapar.SelectCommand = DACommandpar
                        dapar.Fill(dspar)

                        If dspar.Tables(0).Rows.Count > 0 Then
                            If Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString) <> "" Then

                                GPNAME1 = Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString)

                            Else
                                GPNAME1 = ""
                            End If
                            TxtPrg.Text = TxtPrg.Text & vbNewLine & " = Has Parent "
                            TxtPrg.Refresh()
                        Else
                            GPNAME1 = ""
                            TxtPrg.Text = TxtPrg.Text & " = Not Has Parent "
                            TxtPrg.Refresh()
                        End If
                        dspar.Clear()
                        dapar.Dispose()
                        If Trim(GPNAME1) = "" Then
                            Exit Do
                        Else
                            TxtPrg.Text = TxtPrg.Text & Trim(GPNAME1)
                            TxtPrg.Refresh()
                        End If
                    Loop

                End If

                PRG1.Value = PRG1.Value + 1
            Next
            TxtPrg.Text = TxtPrg.Text & vbNewLine & "Dep.Tolal.Calc Finish : " & Now

            ds.Clear()
            dspar.Clear()

            ' Conn1 closes before its reuse for the third pass.
            Conn1.Close()


            ' Pass three selects type 1/2 leaves and updates the credit side like pass two, with
            ' DACC_TYPE = '2' in both the leaf query and the parent lookup.
            DACommand.CommandText = " Select * from PTDATA where DACC_TYPE0 = '1' And DACC_TYPE = '2' And DSECONDRY= 0 And DepAmount <> 0 "

            Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPathName
            Conn1.Open()

            DACommand.Connection = Conn1

            DA.SelectCommand = DACommand


            DA.Fill(ds)

            PRG1.Minimum = 0
            PRG1.Maximum = ds.Tables(0).Rows.Count
            PRG1.Value = 0

            For ROWS = 0 To ds.Tables(0).Rows.Count - 1

                FAMOUNT = 0
                If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) = "" Then

                Else
                    '--------------------------------------------------------- Search Field Amount

                    If Trim(ds.Tables(0).Rows(ROWS).Item("DepAmount").ToString) = "" Then
                    Else
                        FAMOUNT = ds.Tables(0).Rows(ROWS).Item("DepAmount")
                    End If
                    '--------------------------------------------------------- Search Field Par

                    If Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString) = "" Then
                    Else
                        GPNAME1 = Trim(ds.Tables(0).Rows(ROWS).Item("Dcode2").ToString)
                    End If

                    TxtPrg.Text = TxtPrg.Text & vbNewLine & " : Value = " & FAMOUNT & " Docde1 = " & _
                                  Trim(ds.Tables(0).Rows(ROWS).Item("Dcode1").ToString) & " Docde2 = " & _
                                  GPNAME1

                    Do
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Add Total For " & GPNAME1
                        ' This has the same credit update as pass two, limited to DACC_TYPE0 = '1'
                        ' summary rows.
                        strSQl02 = " update PTDATA Set DcAcc = DcAcc + " & FAMOUNT & _
                                                         "  , CurrCrBalance = CurrCrBalance + " & FAMOUNT & _
                                                     " ,  CurrNetBalance = CurrNetBalance + " & FAMOUNT & _
                                                    "  where DACC_TYPE0 = '1' " & _
                                                 " And DSECONDRY= 1 And Dcode1 = ? "

                        DACommand02 = New OleDb.OleDbCommand(strSQl02, Conn02)
                        DACommand02.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        DACommand02.ExecuteNonQuery()
                        DACommand02.Dispose()

                        DACommandpar.CommandText = "Select * from PTDATA where DACC_TYPE0 = '1' And DACC_TYPE = '2' And DSECONDRY= 1 And Dcode1 = ? " & _
                                                   "And Dcode2 <> '' "
                        DACommandpar.Parameters.Clear()
                        DACommandpar.Parameters.AddWithValue("@Dcode1", Trim(GPNAME1))
                        TxtPrg.Text = TxtPrg.Text & vbNewLine & " Get Par of " & GPNAME1
                        TxtPrg.Refresh()

                        dapar.SelectCommand = DACommandpar
                        dapar.Fill(dspar)

                        If dspar.Tables(0).Rows.Count > 0 Then
                            If Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString) <> "" Then

                                GPNAME1 = Trim(dspar.Tables(0).Rows(0).Item("Dcode2").ToString)

                            Else
                                GPNAME1 = ""
                            End If
                            TxtPrg.Text = TxtPrg.Text & vbNewLine & " = Has Parent "
                            TxtPrg.Refresh()
                        Else
                            GPNAME1 = ""
                            TxtPrg.Text = TxtPrg.Text & " = Not Has Parent "
                            TxtPrg.Refresh()
                        End If
                        dspar.Clear()
                        dapar.Dispose()
                        If Trim(GPNAME1) = "" Then
                            Exit Do
                        Else
                            TxtPrg.Text = TxtPrg.Text & Trim(GPNAME1)
                            TxtPrg.Refresh()
                        End If
                    Loop

                End If

                PRG1.Value = PRG1.Value + 1
            Next
            TxtPrg.Text = TxtPrg.Text & vbNewLine & "Dep.Tolal.Calc Finish : " & Now

            ds.Clear()
            dspar.Clear()

            ' Releases all three connections once the last pass has finished.
            Conn1.Close()
            Conn1.Close()
            Conn02.Close()
            Connpar.Close()
        Catch ex As Exception

            ' The trace is built with file information so that its text includes source positions.
            Dim st As New StackTrace(ex, True)
            ' Reports the error through ERROR_CODE, using the form caption and the method name as
            ' the location. Err.Description and Err.Number reflect the caught exception, and the
            ' last argument is the part of the trace after its final letter "e".
            ERROR_CODE("'" & Err.Description & "'", _
            Trim(Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), _
                             "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), _
                             Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

            ' No transaction wraps the updates, so levels already updated before the failure keep
            ' their added amounts.
            Conn1.Close()
            Conn02.Close()
            Connpar.Close()
        End Try
    End Sub
End Class
