' Loads the child accounts of one parent account from a chosen accounts table into Form8's grid,
' and formats dates as Hijri or Gregorian text. The three sub_acc routines share one pattern. Each
' opens its own ADODB connection and writes the table's deepest level into Form8.TXTHLEVEL. It
' then reads every row whose dcode2 equals the parent code, in dnum order, and inserts each one
' just below the parent's row in Form8.DGV1. The routines differ in which balance columns they
' read and how they lay out the cells, and each expects the parent row to already exist at
' curr_rowno. The date helpers are standalone formatters built on CultureInfo calendars.
Imports ADODB
Imports System.Globalization

Partial Module Module1
    ''' <summary>
    ''' Expands the parent row at curr_rowno with opening, debit, credit and closing balances for
    ''' each child; FILENAME is not read.
    ''' </summary>
    Public Sub sub_acc10(ByVal accno As String, ByVal curr_rowno As Integer, ByVal FILENAME As String, ByVal TABELNAME As String)
        Dim DLEVEL As Integer = 0
        Dim TRHOOD As String = ""
        Dim curr_rowno1 As Integer = 0
        Dim DCODE1 As String = ""
        Dim DCODE2 As String = ""
        Dim DNAME As String = ""
        Dim DNAME2 As String = ""
        Dim doldacc As Double = 0.0
        Dim DLEVEL1 As Integer = 0
        Dim DNUM As Integer = 0
        Dim doldacc1 As Double = 0.0
        Dim doldacc2 As Double = 0.0
        Dim ddacc As Double = 0.0
        Dim dcacc As Double = 0.0
        Dim cnnn1 As New ADODB.Connection
        Dim rs3 As New ADODB.Recordset

        ' The connection is opened before Try, so a failed open throws without running the cleanup
        ' in Finally.
        cnnn1.Open(SqlProviderStr)
        Try
        With rs3
            ' MAX runs over the whole table, not only the children, so the level box shows the
            ' deepest level anywhere in the table; on an empty table the Null result goes through
            ' Val and gives 0.
            .Open("SELECT MAX(DLEVEL) AS HL10 FROM " & TABELNAME & " ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                Form8.TXTHLEVEL.Text = Val(.Fields("HL10").Value)
            End If
        End With
        rs3.Close()
        ' Single quotes in the account number are doubled so the code stays one SQL string
        ' literal, e.g. AB'1 becomes 'AB''1'.
        rs3.Open("SELECT COUNT(*) AS FF10 , MAX(DLEVEL) AS HL FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, 2)
        With rs3
            If .BOF And .EOF Then
            Else
                If DLEVEL > 1 Then
                    DLEVEL = Val(.Fields("ff10").Value)
                Else
                    DLEVEL = 2
                End If
            End If
        End With
        rs3.Close()
        ' Ascending dnum decides the order in which the children appear under the parent.
        rs3.Open("SELECT *  FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' order by dnum asc ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
        If rs3.BOF And rs3.EOF Then
        Else
            rs3.MoveFirst()
            With rs3
                Do While Not .EOF
                    ' ToString turns a Null field into an empty string, so missing and blank text
                    ' both end up as "".
                    If Trim(.Fields("dcode1").Value.ToString) <> "" Then
                        DCODE1 = Trim(.Fields("dcode1").Value)
                    Else
                        DCODE1 = ""
                    End If
                    If Trim(.Fields("dcode2").Value.ToString) <> "" Then
                        DCODE2 = Trim(.Fields("dcode2").Value)
                    Else
                        DCODE2 = ""
                    End If
                    If Trim(.Fields("dname").Value.ToString) <> "" Then
                        DNAME = Trim(.Fields("dname").Value)
                    Else
                        DNAME = ""
                    End If
                    If Trim(.Fields("DNAME2").Value.ToString) <> "" Then
                        DNAME2 = Trim(.Fields("DNAME2").Value)
                    Else
                        DNAME2 = ""
                    End If
                    If Trim(.Fields("doldacc").Value.ToString) <> "" Then
                        ' FormatNumber rounds to DECIMAL_NO places and returns text, which is
                        ' converted back into the Double; e.g. 1234.5678 with two places becomes
                        ' 1234.57.
                        doldacc = FormatNumber(.Fields("doldacc").Value, DECIMAL_NO)
                    Else
                        doldacc = 0.0
                    End If
                    If Trim(.Fields("doldacc1").Value.ToString) <> "" Then
                        doldacc1 = FormatNumber(.Fields("doldacc1").Value, DECIMAL_NO)
                    Else
                        doldacc1 = 0.0
                    End If
                    If Trim(.Fields("doldacc2").Value.ToString) <> "" Then
                        doldacc2 = FormatNumber(.Fields("doldacc2").Value, DECIMAL_NO)
                    Else
                        doldacc2 = 0.0
                    End If
                    If Trim(.Fields("ddacc").Value.ToString) <> "" Then
                        ddacc = FormatNumber(.Fields("ddacc").Value, DECIMAL_NO)
                    Else
                        ddacc = 0.0
                    End If
                    If Trim(.Fields("dcacc").Value.ToString) <> "" Then
                        dcacc = FormatNumber(.Fields("dcacc").Value, DECIMAL_NO)
                    Else
                        dcacc = 0.0
                    End If
                    ' DLEVEL1 is not reset between rows, so a child with a blank level keeps the
                    ' previous child's level.
                    If Trim(.Fields("DLEVEL").Value.ToString) <> "" Then
                        DLEVEL1 = .Fields("DLEVEL").Value
                    End If
                    ' DNUM carries over the same way when DSECONDRY is blank.
                    If Trim(.Fields("DSECONDRY").Value.ToString) <> "" Then
                        DNUM = Val(.Fields("DSECONDRY").Value)
                    End If


                    ' The index grows with curr_rowno1, so children stack below the parent in
                    ' query order: a parent at row 4 with three children fills rows 5, 6 and 7.
                    ' The name is indented by one space per level. The closing balance is opening
                    ' minus debit plus credit, e.g. 100 - 30 + 50 = 120, and goes through
                    ' FUN_BALNCE. The later cells add debit to doldacc1 and credit to doldacc2.
                    Form8.DGV1.Rows.Insert(curr_rowno + 1 + curr_rowno1, DCODE1, Space(DLEVEL1) + DNAME, FUN_BALNCE(doldacc), ddacc, dcacc, FUN_BALNCE(doldacc - ddacc + dcacc), doldacc1, doldacc2, doldacc1 + ddacc, doldacc2 + dcacc, DLEVEL1, DNAME2, DCODE2, DNUM)
                    curr_rowno1 = curr_rowno1 + 1
                    .MoveNext()
                Loop
            End With
        End If
        rs3.Close()
        Finally
            ' The normal path has already closed rs3; checking its state avoids a second Close and
            ' still closes it when an exception left it open.
            If rs3.State <> ADODB.ObjectStateEnum.adStateClosed Then rs3.Close()
            rs3 = Nothing
            If cnnn1.State <> ADODB.ObjectStateEnum.adStateClosed Then cnnn1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same three-query pattern, but reads only CurrNetBalance and fills most of the
    ''' remaining cells with placeholder letters.
    ''' </summary>
    Public Sub sub_acc8(ByVal accno As String, ByVal curr_rowno As Integer, ByVal FILENAME As String, ByVal TABELNAME As String)
        Dim DLEVEL As Integer = 0
        Dim TRHOOD As String = ""
        Dim curr_rowno1 As Integer = 0
        Dim DCODE1 As String = ""
        Dim DNAME As String = ""
        Dim doldacc As Double = 0.0
        Dim DLEVEL1 As Integer = 0
        Dim DNUM As Integer = 0
        Dim cnnn1 As New ADODB.Connection
        With cnnn1
            .Open(SqlProviderStr)
        End With
        Dim rs3 As New ADODB.Recordset
        With rs3
            .Open("SELECT MAX(DLEVEL) AS HL FROM " & TABELNAME & " ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                Form8.TXTHLEVEL.Text = Val(.Fields("HL").Value)
            End If
        End With
        rs3.Close()
        rs3.Open("SELECT COUNT(*) AS FF , MAX(DLEVEL) AS HL FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, 2)
        With rs3
            If .BOF And .EOF Then
            Else
                DLEVEL = Val(.Fields("ff").Value)
            End If
        End With
        rs3.Close()
        ' No direction is given, so dnum sorts ascending by default, matching sub_acc10.
        rs3.Open("SELECT *  FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' order by dnum ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
        If rs3.BOF And rs3.EOF Then
        Else
            rs3.MoveFirst()
            With rs3
                Do While Not .EOF
                    If Trim(.Fields("dcode1").Value.ToString) <> "" Then
                        DCODE1 = Trim(.Fields("dcode1").Value)
                    Else
                        DCODE1 = ""
                    End If
                    If Trim(.Fields("dname").Value.ToString) <> "" Then
                        DNAME = Trim(.Fields("dname").Value)
                    Else
                        DNAME = ""
                    End If
                    ' Net balance is rounded to DECIMAL_NO places through FormatNumber, as in
                    ' sub_acc10.
                    If Trim(.Fields("CurrNetBalance").Value.ToString) <> "" Then
                        doldacc = FormatNumber(.Fields("CurrNetBalance").Value, DECIMAL_NO)
                    Else
                        doldacc = 0.0
                    End If
                    If Trim(.Fields("DLEVEL").Value.ToString) <> "" Then
                        DLEVEL1 = .Fields("DLEVEL").Value
                    End If
                    If Trim(.Fields("DSECONDRY").Value) <> "" Then
                        DNUM = .Fields("DSECONDRY").Value
                    End If

                    ' The cell order differs from sub_acc10: code, unindented name, net balance,
                    ' level, six placeholders, DNUM at index 10, then one more placeholder.
                    Form8.DGV1.Rows.Insert(curr_rowno + 1 + curr_rowno1, DCODE1, DNAME, doldacc, DLEVEL1, "X", "x", "X", "X", "X", "X", DNUM, "x")
                    curr_rowno1 = curr_rowno1 + 1
                    .MoveNext()
                Loop
                ' This runs only when at least one child was found and writes 1 into cell 12 of
                ' the parent row; with no children the parent row is left unchanged.
                Form8.DGV1.Rows(curr_rowno).Cells(12).Value = 1
            End With
        End If
        rs3.Close()
        rs3 = Nothing
        cnnn1.Close()
    End Sub
    ''' <summary>
    ''' Reads net, debit and credit balances from the CurrNetBalance, CurrDbBalance and
    ''' CurrCrBalance columns and inserts them as separate cells.
    ''' </summary>
    Public Sub sub_acc11(ByVal accno As String, ByVal curr_rowno As Integer, ByVal FILENAME As String, ByVal TABELNAME As String)
        Dim DLEVEL As Integer = 0
        Dim TRHOOD As String = ""
        Dim curr_rowno1 As Integer = 0
        Dim DCODE1 As String = ""
        Dim DNAME As String = ""
        Dim BAL As Double = 0.0
        Dim DB As Double = 0.0
        Dim CR As Double = 0.0
        Dim DLEVEL1 As Integer = 0
        Dim DNUM As Integer = 0
        Dim cnnn1 As New ADODB.Connection
        With cnnn1
            .Open(SqlProviderStr)
        End With
        Dim rs3 As New ADODB.Recordset
        With rs3
            .Open("SELECT MAX(DLEVEL) AS HL FROM " & TABELNAME & " ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                Form8.TXTHLEVEL.Text = Val(.Fields("HL").Value)
            End If
        End With
        rs3.Close()
        rs3.Open("SELECT COUNT(*) AS FF , MAX(DLEVEL) AS HL FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, 2)
        With rs3
            If .BOF And .EOF Then
            Else
                DLEVEL = Val(.Fields("ff").Value)
            End If
        End With
        rs3.Close()
        rs3.Open("SELECT *  FROM " & TABELNAME & " where dcode2 = '" & Replace(Trim(accno), "'", "''") & "' order by dnum ", cnnn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
        If rs3.BOF And rs3.EOF Then
        Else
            rs3.MoveFirst()
            With rs3
                Do While Not .EOF
                    If Trim(.Fields("dcode1").Value.ToString) <> "" Then
                        DCODE1 = Trim(.Fields("dcode1").Value)
                    Else
                        DCODE1 = ""
                    End If
                    If Trim(.Fields("dname").Value.ToString) <> "" Then
                        DNAME = Trim(.Fields("dname").Value)
                    Else
                        DNAME = ""
                    End If
                    ' Each balance is rounded to DECIMAL_NO places; a blank or Null field becomes
                    ' 0.
                    If Trim(.Fields("CurrNetBalance").Value.ToString) <> "" Then
                        BAL = FormatNumber(.Fields("CurrNetBalance").Value, DECIMAL_NO)
                    Else
                        BAL = 0.0
                    End If
                    If Trim(.Fields("CurrDbBalance").Value.ToString) <> "" Then
                        DB = FormatNumber(.Fields("CurrDbBalance").Value, DECIMAL_NO)
                    Else
                        DB = 0.0
                    End If
                    If Trim(.Fields("CurrCrBalance").Value.ToString) <> "" Then
                        CR = FormatNumber(.Fields("CurrCrBalance").Value, DECIMAL_NO)
                    Else
                        CR = 0.0
                    End If
                    If Trim(.Fields("DLEVEL").Value.ToString) <> "" Then
                        DLEVEL1 = .Fields("DLEVEL").Value
                    End If
                    If Trim(.Fields("DSECONDRY").Value) <> "" Then
                        DNUM = .Fields("DSECONDRY").Value
                    End If

                    ' Balances sit at indexes 2 to 4, the level at 5, then six empty cells, then
                    ' DNUM at index 12.
                    Form8.DGV1.Rows.Insert(curr_rowno + 1 + curr_rowno1, DCODE1, DNAME, BAL, DB, CR, DLEVEL1, "", "", "", "", "", "", DNUM)
                    curr_rowno1 = curr_rowno1 + 1
                    .MoveNext()
                Loop
                ' In this layout the parent-row flag is cell 13, and it is set only when children
                ' exist.
                Form8.DGV1.Rows(curr_rowno).Cells(13).Value = 1
            End With
        End If
        rs3.Close()
        rs3 = Nothing
        cnnn1.Close()
    End Sub
    Public Function IAIREPORT()
        Return Nothing
    End Function


    Public Function ToHijra111(ByVal gDate As Date, Optional ByVal format As String = Nothing) As String
        Return Nothing
    End Function
    ''' <summary>
    ''' Replacing the ar-sa culture's calendar with HijriCalendar makes the dd, MM and yyyy parts be
    ''' computed as Hijri day, month and year, so the text follows the day/month/year pattern in
    ''' Hijri terms.
    ''' </summary>
    Public Function ToHijra(ByVal gdate As Date)
        ' The Gregorian Calendar
        Dim cultureEn As New CultureInfo("en-us")
        cultureEn.DateTimeFormat.Calendar = New GregorianCalendar()
        Dim s As DateTime
        s = gdate
        ' The Hijri Calendar
        Dim cultureHijri As New CultureInfo("ar-sa")
        cultureHijri.DateTimeFormat.Calendar = New HijriCalendar()

        Return s.ToString("dd/MM/yyyy", cultureHijri)
    End Function
    ''' <summary>
    ''' A Date value carries no calendar of its own, so the result is that same day printed with
    ''' Gregorian en-us fields, e.g. 5 March 2021 becomes "05/03/2021".
    ''' </summary>
    Public Function ToGeoDate(ByVal Hdate As Date)

        ' The Hijri Calendar
        Dim cultureHijri As New CultureInfo("ar-sa")
        cultureHijri.DateTimeFormat.Calendar = New HijriCalendar()
        Dim s As DateTime
        s = Hdate
        ' The Gregorian Calendar
        Dim Geo As New CultureInfo("en-us")
        Geo.DateTimeFormat.Calendar = New GregorianCalendar()
        Return s.ToString("dd/MM/yyyy", Geo)
    End Function

End Module
