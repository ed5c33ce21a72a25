' Builds and checks a protection file, and reads a customer code from a database table, as part of
' the splash screen form. CreatProtFile writes the lines of LinesOri to PortFilePath in the order
' held in the shared UnikeyRandomNos list, so GetUn_DupplicateRandomNumbers must fill that list
' first. CheckAccActivation later reads fixed character positions of that file and rewrites a
' two-digit counter that is split across two of its lines. The ReadCustIdFromProtFile functions
' put together an eight-digit string from fixed cells of table Curr, and VouHasxRecs counts rows
' across a set of tables. Each method catches its own exceptions and passes the message, the form
' caption with the method name, the error number and the tail of the stack trace to ERROR_CODE
' instead of rethrowing.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a List(Of Integer) of distinct values drawn from 1 to SourceNoDigitsF0 - 1, since
    ''' Rnd lies in [0, 1). With a source of 10, each draw is Int(9 * Rnd() + 1), which gives 1 to
    ''' 9. A repeated value jumps back to OuterLoop to draw again without moving the loop counter.
    ''' The list is returned as soon as its count reaches TargetNoDigitsF0, so a target of zero or
    ''' less still returns one value.
    ''' </summary>
    Private Function NotDuplicateNumbers(SourceNoDigitsF0 As Integer, TargetNoDigitsF0 As Integer) 'Ver 2.0.2
        Try
            Dim RndNos As New List(Of Integer)
            Dim RndNo As Integer
            RndNos.Clear()
            For I = 0 To SourceNoDigitsF0 - 1
OuterLoop:
                Randomize()
                RndNo = Int((SourceNoDigitsF0 - 1) * Rnd() + 1)
                For K As Integer = 0 To RndNos.Count - 1
                    If RndNo = RndNos(K) Then
                        GoTo OuterLoop
                    End If
                Next
                RndNos.Add(RndNo)
                If RndNos.Count < TargetNoDigitsF0 Then
                Else
                    GoTo LastLine
                End If
            Next
            Return RndNos
LastLine:
            Return RndNos
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    Private Sub AddFieldsToNshwfcFile()
        Try
            ' Nothing is done when the file is absent, so the code never creates the database.
            If System.IO.File.Exists(Form35.SystemDir() & "\nshwfc.dll") = False Then
                Exit Sub
            End If
            ' Opens the file as a Jet database through OLE DB, whatever its extension.
            Dim SqlConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Trim(Form35.SystemDir()) & "\NshWfc.dll;")
            SqlConn.Open()

            Dim z As Integer = 0
            Dim SqlCmd As String
            Dim SqlComm As OleDbCommand
            ' Adds fifty Char(3) columns, F0 through F49, to table curr; these names cover every F
            ' column that the reads below use. If any ALTER fails, for example because the column
            ' already exists, the catch reports it and the columns after it are not attempted.
            Do
                SqlCmd = "ALTER TABLE curr ADD COLUMN F" & z & " Char(3)"
                SqlComm = New OleDbCommand(SqlCmd, SqlConn)
                SqlComm.ExecuteNonQuery()
                SqlComm.Dispose()
                z = z + 1
            Loop Until z > 49
            SqlConn.Close()
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Fills UnikeyRandomNos with values from 0 to 29 in random order by drawing from a pool and
    ''' removing each pick, so no value repeats.
    ''' </summary>
    Private Sub GetUn_DupplicateRandomNumbers()
        Try
            UnikeyRandomNos.Clear()
            Dim nums = New List(Of Integer)
            Dim picks = New List(Of Integer)
            Dim rand As New Random
            'Ver 2.0.2 Fill the unique number list from 0 to 29
            For i = 0 To 29
                nums.Add(i)
            Next
            'Ver 2.0.2 Fill the un duplicate random numbers from 0 to 29
            For i = 0 To 29
                ' On the final pass only one number is left, and Next(0, 0) returns 0, so that
                ' number is taken.
                Dim index = rand.Next(0, nums.Count - 1)
                Dim Vpick = nums(index) : picks.Add(Vpick)
                nums.Remove(Vpick)
                UnikeyRandomNos.Add(Vpick)
            Next
            ' Vmsg collects the picks, one per line, and is not used after the loop.
            Dim Vmsg As String = Nothing
            For I = 0 To UnikeyRandomNos.Count - 1
                Vmsg = Vmsg & vbCrLf & UnikeyRandomNos(I)
            Next
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when Dir finds nothing at PortFilePath, so an existing protection file is never
    ''' rewritten.
    ''' </summary>
    Private Sub CreatProtFile()
        Try
            If Dir(PortFilePath) = "" Then
                Call CreatLines()
                ' Must run after CreatLines and before the write loop, because that loop takes its
                ' line order from UnikeyRandomNos. LinesOri needs at least as many entries as the
                ' highest index drawn.
                Call GetUn_DupplicateRandomNumbers()
                ' Creates the file, or empties it, so that the appending writer below starts from
                ' a blank file.
                System.IO.File.WriteAllText(Trim(PortFilePath), "")
                Dim t As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Trim(PortFilePath), True)
                For I = 0 To UnikeyRandomNos.Count - 1
                    t.WriteLine(LinesOri(UnikeyRandomNos(I)))
                Next
                t.Close()
            End If
            Exit Sub
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CheckAccActivation()
        Try
            Dim AccYrsExpired As Boolean = False
            Dim Line() As String = System.IO.File.ReadAllLines(PortFilePath)
            If Val(Mid(Line(2).ToString, 10, 1)) = 1 Then
                If Mid(Line(18).ToString, 8, 1) = "à" Then
                    If Mid(Line(10).ToString, 38, 1) = "X" Then
                        If Mid(Line(29).ToString, 3, 1) = "5" Then
                            AccYrsExpired = True
                        End If
                    End If
                End If
            End If
            If AccYrsExpired = False Then
                Dim FY2 As Integer = Val(Mid(Line(16).ToString, 23, 1))
                Dim FY1 As Integer = Val(Mid(Line(5).ToString, 13, 1))
                ' Joins the two digits as text and adds one, so FY2 = 0 and FY1 = 4 give "04",
                ' then 4, then 5. From 99 the result is 100, formatted "100", so the digits
                ' written back are "1" and "0".
                Dim FyVal As Integer = Val(FY2 & FY1) : FyVal = FyVal + 1
                Line(16) = Mid(Line(16).ToString, 1, 22) & Mid(Format(FyVal, "00"), 1, 1) & Mid(Line(16).ToString, 24, Len(Line(16).ToString) - 24)
                Line(5) = Mid(Line(5).ToString, 1, 12) & Mid(Format(FyVal, "00"), 2, 1) & Mid(Line(5).ToString, 14, Len(Line(5).ToString) - 14)
                System.IO.File.WriteAllLines(PortFilePath, Line)
                Dim t As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(PortFilePath, True)
                t.Close()
            End If
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns "" when Curr is empty or when the selector digit, the second character of F39 in row
    ''' 34 after sorting by Dnum, is not 1 or 2. Returns Nothing after reporting an exception.
    ''' </summary>
    Private Function ReadCustIdFromProtFile()
        Try
            Dim LastFyrs As Integer = 0 : Dim ConsolidAcYn As String = ""
            Dim CustSqlConn As New OleDbConnection
            Dim CustSqlCmd As String
            Dim CustSqlDa As New OleDbDataAdapter
            Dim CustSqlDt As New DataTable

            CustSqlConn = New OleDbConnection(SqlProviderStr)
            CustSqlCmd = "Select * From Curr Order BY Dnum ASC "
            CustSqlDa = New OleDbDataAdapter(CustSqlCmd, CustSqlConn)
            CustSqlDt = New DataTable("CustTbl")
            CustSqlDa.Fill(CustSqlDt)
            ' A nonzero row count does not guarantee the fixed indexes. Case 2 reads row 43 and so
            ' needs at least 44 rows; with fewer rows the indexer throws into the catch.
            If CustSqlDt.Rows.Count > 0 Then
                If Trim(CustSqlDt.Rows(34)("F39").ToString) <> "" Then
                    LastFyrs = Val(Mid(Trim(CustSqlDt.Rows(34)("F39").ToString), 2, 1))
                End If
                Select Case LastFyrs
                    ' Each step takes one character from a fixed cell and passes it through Val,
                    ' so a non-digit or a missing character adds "0". The result is always eight
                    ' digits.
                    Case 1
                        ConsolidAcYn = Val(Mid(Trim(CustSqlDt.Rows(23)("F39").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(23)("F18").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F2").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F12").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F27").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F19").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F49").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F16").ToString), 3, 1))
                    Case 2
                        ConsolidAcYn = Val(Mid(Trim(CustSqlDt.Rows(43)("F40").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(43)("F29").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(9)("F19").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(9)("F3").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(9)("F33").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(34)("F46").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(34)("F21").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(34)("F8").ToString), 3, 1))
                End Select
            End If
            CustSqlDa.Dispose()
            CustSqlDt.Clear()
            CustSqlConn.Close()
            Return ConsolidAcYn
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Builds the same eight digits as case 1 of ReadCustIdFromProtFile, but the caller chooses the
    ''' layout through R1WayNo; any value other than 1 returns "".
    ''' </summary>
    Private Function ReadCustIdFromProtFile_X01(ByVal R1WayNo As Integer)
        Try
            Dim ConsolidAcYn As String = ""
            Dim CustSqlConn As New OleDbConnection
            Dim CustSqlCmd As String
            Dim CustSqlDa As New OleDbDataAdapter
            Dim CustSqlDt As New DataTable

            CustSqlConn = New OleDbConnection(SqlProviderStr)
            CustSqlCmd = "Select * From Curr Order BY Dnum ASC "
            CustSqlDa = New OleDbDataAdapter(CustSqlCmd, CustSqlConn)
            CustSqlDt = New DataTable("CustTbl")
            CustSqlDa.Fill(CustSqlDt)
            If CustSqlDt.Rows.Count > 0 Then
                Select Case R1WayNo
                    Case 1
                        ConsolidAcYn = Val(Mid(Trim(CustSqlDt.Rows(23)("F39").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(23)("F18").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F2").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F12").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(42)("F27").ToString), 2, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F19").ToString), 3, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F49").ToString), 1, 1))
                        ConsolidAcYn = ConsolidAcYn & Val(Mid(Trim(CustSqlDt.Rows(10)("F16").ToString), 3, 1))
                End Select
            End If
            CustSqlDa.Dispose()
            CustSqlDt.Clear()
            CustSqlConn.Close()
            Return ConsolidAcYn
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Returns True as soon as any table named by GetAllSpTblsInSqlDB holds more than AllowRecNo
    ''' rows, and stops checking the rest. It returns False when no table does or when the list is
    ''' empty. Each table is loaded in full to count its rows.
    ''' </summary>
    Private Function VouHasxRecs(ByVal AllowRecNo As Integer)
        Try
            Dim VouRecsYn As Boolean = False
            Dim CustSqlConn As New OleDbConnection
            Dim CustSqlCmd As String
            Dim CustSqlDa As New OleDbDataAdapter
            Dim CustSqlDt As New DataTable
            Dim TablesList1 As New List(Of String)
            Dim CsCnt As String = Trim(SqlServer_Name) : Dim DbCnt As String = Trim(SqlDb_Name)
            ' The filter passed in is "VOU", then the branch number Brn_NO, then a trailing space.
            TablesList1 = DirectCast(GetAllSpTblsInSqlDB(CsCnt, DbCnt, "VOU" & Brn_NO & " ",
                                     Trim(SqlUserName), Trim(SqlPwd)), List(Of String))
            For Each VouTb1 As String In TablesList1
                CustSqlConn = New OleDbConnection(SqlProviderStr)
                CustSqlCmd = "Select * From " & Trim(VouTb1.ToString)
                CustSqlDa = New OleDbDataAdapter(CustSqlCmd, CustSqlConn)
                CustSqlDt = New DataTable("CustTbl")
                CustSqlDa.Fill(CustSqlDt)
                If CustSqlDt.Rows.Count > AllowRecNo Then
                    VouRecsYn = True
                    CustSqlDt.Clear()
                    CustSqlDt.Dispose()
                    CustSqlConn.Close()
                    Exit For
                Else
                    CustSqlDt.Clear()
                    CustSqlDt.Dispose()
                    CustSqlConn.Close()
                End If
            Next
            Return VouRecsYn
        Catch ex As Exception
            Dim St As Object = New System.Diagnostics.StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(St.ToString, Len(St.ToString) - St.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
