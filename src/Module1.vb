' Holds shared global state for the application, Win32 locale declarations from kernel32,
' plain-text file helpers, and SQL Server helpers that work through the OLE DB sqloledb provider.
' Each SQL helper builds its own connection string from the server, database, user and password it
' is given, then opens the connection, does one action and closes it. No connection object is
' shared between calls. getLinesFromTxt and GetFinalSqlStatment both read a one-character flag
' ("Y" or "N") at the start of a line. Failures are handled in three ways: some helpers show a
' message box, some pass the error to ERROR_CODE, and some let the exception reach the caller.
Imports System.IO
Imports System.Data.OleDb

Partial Module Module1

    Public Const LOCALE_SLANGUAGE As Integer = &H2


    Public Const DATE_LONGDATE As Integer = &H2
    Public Const DATE_SHORTDATE As Integer = &H1

    Public Const HWND_BROADCAST As Integer = &HFFFF

    ''' <summary>
    ''' Returns the system default locale identifier, which can be passed as the Locale argument of
    ''' GetLocaleInfo and SetLocaleInfo.
    ''' </summary>
    Public Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer

    ''' <summary>
    ''' Uses the ANSI entry point. lpLCData is the buffer that receives the locale text and cchData
    ''' is its size in characters, so the caller must pass a string already at least that long.
    ''' </summary>
    Public Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, _
       ByVal cchData As Integer) As Integer
    ''' <summary>
    ''' Uses the ANSI entry point. It writes lpLCData as the new value of the LCType setting for the
    ''' given locale.
    ''' </summary>
    Public Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Integer
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    Public PG_DV As Single = 38.8
    Public USERNO As Integer
    Public USERNAME As String
    Public LOC_TYPE As String = ""
    Public Brn_NO As String = ""
    Public WrHouse_NO As String = ""
    Public ShRoom_NO As String = ""
    Public Brn_name As String
    Public Brn_Address As String = ""
    Public WrHouse_name As String
    Public ShRoom_name As String
    Public RoomNo As Integer
    Public DefRowsNo As Integer = 5
    Public DocSavChng As Boolean = False
    Public MaintRepcase As Integer = 0
    Public FlpPageNo As Integer
    Public TCondNo As Integer = 0
    Public Ftypes() As String
    Public Brans() As String
    Public Codes() As String
    Public GBrnName() As String
    Public DocTypeNo As String
    Public ImportItmNo As String
    Public ItmNoForUnits As String
    Public InvQntCalc As Byte
    Public Form84Case As Byte
    Public Search29Type As Byte
    Public ValdtyEnbVsbl As Boolean = False
    Public zippath As String
    Public Crpt_PasPhras As String = "<passphrase>"
    Public Crpt_SaltValue As String = "<salt>"
    Public Crpt_PswItr As Integer = 779
    Public LANG As Integer = 0
    Public TestLANG As Integer = 0
    ''' <summary>
    ''' Declared as String but set from the integer literal 2, so the stored value is the text "2".
    ''' Callers that do arithmetic with it rely on implicit conversion back to a number.
    ''' </summary>
    Public DECIMAL_NO As String = 2
    Public QS_ROWNO As String = 0
    Public QS_COLNO As String = 0
    ''' <summary>
    ''' A single list shared by every caller for the module's lifetime. Anything added stays until
    ''' someone clears it.
    ''' </summary>
    Public MSG_GENRAL As List(Of String) = New List(Of String)
    Public SYS_ENTER_OK As Integer = 0
    Public FORM23_COND1 As Integer = 0
    Public Prot_Wind As Boolean = False
    ''' <summary>
    ''' A single Form30 instance is created when the module's fields are first initialized, so every
    ''' reference to FORMZ reaches the same form object.
    ''' </summary>
    Public FORMZ As Form30 = New Form30
    Public CompName As String = ""
    Public CompShortName As String = ""
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 101 entries with indexes 0 to 100.
    ''' </summary>
    Public windno(100) As Integer
    Public AccSearchType As Integer = 0
    Public StockSearchType As Integer = 0
    Public SERIAL_NO As Integer
    Public DUPLICATE_STAT As Boolean
    Public BANK_SERACH As Integer
    Public form18list As Integer
    Public form6list As Integer
    Public form27list As Integer
    Public form2701list As String
    Public form98list As Integer
    Public form15list As Integer
    Public REPORT_NO As Integer
    Public search_no As Integer
    Public S_REPORT_NO As Integer
    Public OriDATA_PATH As String
    Public DATA_PATH As String
    Public BAk_PATH As String
    Public Img_PATH As String
    Public DES_PATH As String

    Public Temp_Path As String
    Public PHOTO_PATH As String
    Public SHEAR_PHOTO As String
    Public Sfiles_PATH As String
    Public ProgFolder_PATH As String
    Public Update_PATH As String
    Public Search27Type As Byte = 1
    Public ImpPTRepName As String = ""
    Public ImpInvRepName As String = ""
    Public WindoSizeAtOpen As Integer = 0
    Public HaFPrintCase As Integer = 0
    Public ScreenFit As Boolean = False
    Public ShpPlicyToVou As Boolean = False
    Public UsrShwCst As Boolean = False
    Public ColumnHU As Integer
    Public ColumnReNam As Integer
    Public ColReNamFile As String
    Public ColReNamTbl As String
    Public Form47Displaycase As Integer
    Public FcodeToSrchInv As String
    Public start_time As DateTime
    Public stop_time As DateTime
    Public elapsed_time As TimeSpan
    Public SMSUser As String
    Public SMSpws As String
    Public SMSSender As String
    Public SMSWebreq As String
    Public smsresult As String
    Public GArOmlaOneS As String
    Public GArOmlaOneG As String
    Public GEnOmlaOneS As String
    Public GEnOmlaOneG As String
    Public GArOmlaPrtS As String
    Public GEnOmlaPrtS As String
    Public TWOGO As String
    Public ONEGO As String
    Public THREEGO As String
    Public eresult_R As String
    Public eresult_h As String
    Public eresult_t As String
    Public ETWOGO As String
    Public EONEGO As String
    Public ETHREEGO As String
    Public ESIXGO As String
    Public result_R As String
    Public result_h As String
    Public result_t As String
    Public RIT As String
    Public RIT1 As String
    Public RIT7 As String
    Public RIT2 As String
    Public RIT8 As String
    Public RIT9 As String
    Public RIT3 As String
    Public RIT4 As String
    Public RIT10 As String
    Public OMLAA As String
    Public RY As String
    Public LA As String
    Public FKAT As String
    Public FIRST As String
    Public SECOUNDD As String
    Public RIT6 As String
    Public WAW As String
    Public WAW1 As String
    Public FIR As String
    Public SECON As String
    Public FI As String
    Public ALF As String
    Public SE As String
    Public waw2 As String
    Public MLION As String
    Private Const MAX_PATH As Int16 = 255
    Public HDateSequence As String


    '*****************************************************************
    Public Sub WriteTxt(ByVal TFullPath As String, ByVal TrgetTxt As String)
        ' Opens the file in append mode, so existing text is kept and a missing file is created.
        ' It writes the trimmed text followed by a line break. The path is trimmed first, so
        ' leading or trailing blanks in the path are ignored.
        Dim writer As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Trim(TFullPath), True)
        writer.WriteLine(TrgetTxt.Trim)
        writer.Close()
    End Sub
    '*****************************************************************
    Public Function ReadLinesFromTxt(ByVal TxtFullPath As String)
        ' Returns every line unchanged, untrimmed and in file order. The list is empty if the file
        ' does not exist. Because no return type is declared, callers receive it typed as Object.
        Dim Sentences As New List(Of String)
        Sentences.Clear()
        If System.IO.File.Exists(TxtFullPath) Then
            Dim Sentence As New StreamReader(TxtFullPath)
            Dim MysProc As New List(Of String)
            ' Peek returns -1 only at end of stream, so the loop reads until the last line,
            ' including a final line with no line break.
            While Sentence.Peek <> -1
                Sentences.Add(Sentence.ReadLine.ToString())
            End While
            Sentence.Close()
        End If
        ReadLinesFromTxt = Sentences
    End Function
    '*****************************************************************
    Public Function ReadTotStringFromTxtFile(ByVal TxtFileFullPath As String) As String
        ' Rebuilds the whole file as one string and appends Environment.NewLine after every line.
        ' A file holding "a" and "b" returns "a", newline, "b", newline. A missing file returns an
        ' empty string.
        Dim scanner As StreamReader
        Dim TotTxt As String = ""

        ' Trimming here means the existence check and the reader both use the same cleaned path.
        TxtFileFullPath = TxtFileFullPath.Trim

        If System.IO.File.Exists(TxtFileFullPath) Then
            scanner = New StreamReader(TxtFileFullPath)
            While scanner.Peek <> -1
                TotTxt = TotTxt & scanner.ReadLine & Environment.NewLine
            End While
            scanner.Close()
        End If
        ReadTotStringFromTxtFile = TotTxt
    End Function
    '*****************************************************************
    Function TestSqlConnection(ByVal LServerName As String, ByVal LDbName As String, ByVal LUser As String, ByVal LPwd As String) As Boolean
        ' Returns True only when Open succeeds. If it throws, a critical message box is shown and
        ' the function returns the default False, because the function name is never assigned on
        ' that path.
        Dim RetVal As Boolean = False
        Dim Sqlconn As OleDbConnection = New OleDbConnection
        ' Builds a SQL Server login connection string. Each value is trimmed, and none of them is
        ' quoted or escaped.
        Sqlconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(LServerName) & ";Initial Catalog=" & Trim(LDbName) & ";User Id=" & Trim(LUser) & ";Password=" & Trim(LPwd) & ";")
        Try
            Sqlconn.Open()
            RetVal = True
            Sqlconn.Close()
            TestSqlConnection = RetVal
        Catch ex As Exception
            MsgBox("خطا بالاتصال بقاعدة البيانات" & vbNewLine & "Sql Server Connection Error", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
        End Try
    End Function
    '*****************************************************************
    Function GetAllDBsInSqlServer(ByVal TServerName As String, ByVal TDbName As String, ByVal TUser As String, ByVal TPwd As String)
        ' Lists the names of all databases on the server as a List(Of String) typed as Object. The
        ' database named in the connection only needs to be one the login can open. On any
        ' exception the connection is closed, the error goes to ERROR_CODE, and the function
        ' returns Nothing.
        Dim Sqlconn As OleDbConnection = New OleDbConnection
        Try
            Dim DBsLst As New List(Of String)
            DBsLst.Clear()
            Dim odap As OleDbDataAdapter = New OleDbDataAdapter
            Sqlconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(TServerName) & ";Initial Catalog=" & Trim(TDbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";")
            Sqlconn.Open()
            Dim mytaplname As OleDbDataAdapter = New OleDbDataAdapter
            ' sys.databases has one row per database on the instance, and only its name column is
            ' read.
            mytaplname = New OleDbDataAdapter("Select Name from sys.databases", Sqlconn)
            Dim mytaplnametbl As DataTable = New DataTable
            mytaplnametbl = New DataTable("CustTbl")
            mytaplname.Fill(mytaplnametbl)
            If mytaplnametbl.Rows.Count - 1 <> 0 Then
                For i = 0 To mytaplnametbl.Rows.Count - 1
                    DBsLst.Add(mytaplnametbl.Rows(i).Item("name").ToString)
                Next
            End If
            mytaplnametbl.Clear()
            mytaplname.Dispose()
            Sqlconn.Close()
            GetAllDBsInSqlServer = DBsLst
        Catch ex As Exception
            Sqlconn.Close()
            ' Builds a stack trace with file information from the exception, so its text can be
            ' cut below.
            Dim CurMessage As Object = New System.Diagnostics.StackTrace(ex, True)
            ' Sends ERROR_CODE the error description in single quotes, "Module:" plus this
            ' method's name, an empty string, the error number, and the trimmed text after the
            ' last letter "e" in the stack-trace string.
            ERROR_CODE("'" & Err.Description & "'", "Module:" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Right(CurMessage.ToString, Len(CurMessage.ToString) - CurMessage.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    '*****************************************************************
    Function GetAllTablesInSqlDB(ByVal TServerName As String, ByVal TDbName As String, ByVal TUser As String, ByVal TPwd As String)
        ' Returns the names of all base tables in the given database, trimmed, as a List(Of
        ' String) typed as Object. On failure it closes the connection, reports through ERROR_CODE
        ' and returns Nothing.
        Dim dbconn As OleDbConnection = New OleDbConnection
        Try
            Dim SpTblsLst As New List(Of String)
            SpTblsLst.Clear()
            Dim dbconnstr As String = "Provider=sqloledb;Data Source=" & Trim(TServerName) & ";Initial Catalog=" & Trim(TDbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";"
            dbconn.ConnectionString = dbconnstr
            dbconn.Open()
            ' The fourth restriction value filters the schema rowset to TABLE_TYPE "TABLE", so
            ' views and system tables are excluded before the loop runs.
            Dim tblsschema As DataTable = dbconn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

            For row As Integer = 0 To tblsschema.Rows.Count - 1
                Dim drow1 As DataRow = tblsschema.Rows(row)
                If drow1("TABLE_TYPE").ToString = "TABLE" Then
                    SpTblsLst.Add(Trim(drow1("TABLE_NAME").ToString))
                End If
            Next row

            dbconn.Close()
            GetAllTablesInSqlDB = SpTblsLst
        Catch ex As Exception
            dbconn.Close()
            Dim CurMessage As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", "Module:" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Right(CurMessage.ToString, Len(CurMessage.ToString) - CurMessage.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    '*****************************************************************
    Function GetAllSpTblsInSqlDB(ByVal TServerName As String, ByVal TDbName As String, ByVal TTblname As String, ByVal TUser As String, ByVal TPwd As String)
        ' Returns the base tables whose trimmed name contains TTblname as a substring. The match
        ' is case-sensitive, so "Inv" matches "Inv1" and "OldInv" but not "inv1". There is no Try
        ' block, so connection or schema errors reach the caller.
        Dim SpTblsLst As New List(Of String)
        SpTblsLst.Clear()
        Dim dbconnstr As String = "Provider=sqloledb;Data Source=" & Trim(TServerName) & ";Initial Catalog=" & Trim(TDbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";"

        Dim dbconn As OleDbConnection = New OleDbConnection
        dbconn.ConnectionString = dbconnstr
        dbconn.Open()
        Dim tblsschema As DataTable = dbconn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        For row As Integer = 0 To tblsschema.Rows.Count - 1
            Dim drow1 As DataRow = tblsschema.Rows(row)
            If drow1("TABLE_TYPE").ToString = "TABLE" Then
                If Trim(drow1("TABLE_NAME").ToString).Contains(Trim(TTblname)) Then SpTblsLst.Add(Trim(drow1("TABLE_NAME").ToString))
            End If
        Next row

        dbconn.Close()
        GetAllSpTblsInSqlDB = SpTblsLst
    End Function
    '*****************************************************************
    Function GetSpTblInSqlDB01(ByVal TServerName As String, ByVal TDbName As String, ByVal TTblname As String, ByVal TUser As String, ByVal TPwd As String) As Boolean
        ' Returns True as soon as one base table name equals TTblname, ignoring case and
        ' surrounding blanks. For example, " items " matches a table named "Items". Errors are not
        ' caught here.
        Dim RetVal As Boolean = False
        Dim dbconnstr As String = "Provider=sqloledb;Data Source=" & Trim(TServerName) & ";Initial Catalog=" & Trim(TDbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";"

        Dim dbconn As OleDbConnection = New OleDbConnection
        dbconn.ConnectionString = dbconnstr
        dbconn.Open()
        Dim tblsschema As DataTable = dbconn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        For row As Integer = 0 To tblsschema.Rows.Count - 1
            Dim drow1 As DataRow = tblsschema.Rows(row)
            If drow1("TABLE_TYPE").ToString = "TABLE" Then
                ' Exit For stops the scan at the first match. The connection is still closed after
                ' the loop.
                If Trim(drow1("TABLE_NAME").ToString).ToUpper = Trim(TTblname).ToUpper Then
                    RetVal = True
                    Exit For
                End If
            End If
        Next row
        dbconn.Close()
        GetSpTblInSqlDB01 = RetVal
    End Function
    '*****************************************************************
    Function GetAllVouTblsInSqlDB(ByVal TServerName As String, ByVal TDbName As String, ByVal TUser As String, ByVal TPwd As String)
        ' Collects base tables whose name starts with "VOU" in any letter case, such as "Vou1" or
        ' "VOUCHERS". Errors reach the caller.
        Dim SpTblsLst As New List(Of String)
        SpTblsLst.Clear()
        Dim dbconnstr As String = "Provider=sqloledb;Data Source=" & Trim(TServerName) & ";Initial Catalog=" & Trim(TDbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";"

        Dim dbconn As OleDbConnection = New OleDbConnection
        dbconn.ConnectionString = dbconnstr
        dbconn.Open()
        Dim tblsschema As DataTable = dbconn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        For row As Integer = 0 To tblsschema.Rows.Count - 1
            Dim drow1 As DataRow = tblsschema.Rows(row)
            ' Mid takes the first three characters of the trimmed name. Both sides are
            ' upper-cased, so the prefix test ignores case.
            If drow1("TABLE_TYPE").ToString = "TABLE" And Mid(Trim(drow1("TABLE_NAME").ToString), 1, 3).ToUpper = "Vou".ToUpper Then
                ' A message box appears for every matching table before it is added, so the call
                ' waits for the user once per match.
                MsgBox(Trim(drow1("TABLE_NAME").ToString))
                SpTblsLst.Add(Trim(drow1("TABLE_NAME").ToString))
            End If
        Next row
        dbconn.Close()
        GetAllVouTblsInSqlDB = SpTblsLst
    End Function
    '*****************************************************************
    Function GetFinalSqlStatment(ByVal TStatment As String, ByVal TBrn_no As String) As String
        ' The first character of TStatment is a flag, and the rest is the statement text. An empty
        ' TStatment makes Substring(0, 1) throw.
        Dim retVal As String = "" : Dim ndx As Integer = 0 : Dim Realstatment As String = ""
        If Trim(TStatment.Substring(0, 1)) = "Y" Then
            ndx = TStatment.IndexOf("("c)
            ' With flag "Y", TBrn_no is inserted just before the character that precedes the first
            ' "(". Example: "YABC_(Q)" with branch "3" gives ndx 5, Substring(1, 3) = "ABC", and
            ' Mid from 1-based position 5 = "_(Q)", so the result is "ABC3_(Q)". A "(" must occur
            ' at index 2 or later, otherwise the length ndx-2 is negative and Substring throws.
            retVal = TStatment.Substring(1, ndx - 2) & TBrn_no & Mid(TStatment, ndx, Len(TStatment) - 1)
        Else
            ' Any other flag simply drops the first character. For example, "NSELECT 1" becomes
            ' "SELECT 1".
            retVal = Mid(TStatment, 2, Len(TStatment))
        End If
        GetFinalSqlStatment = retVal
    End Function
    '*****************************************************************
    Function getLinesFromTxt(ByVal TxtFullPath As String, ByVal ProcCase As Byte)
        ' Returns trimmed lines from the file, chosen by ProcCase: 0 keeps all lines, 1 keeps
        ' lines starting with "Y", and 2 keeps lines starting with "N". Any other value, or a
        ' missing file, gives an empty list. The flag test is case-sensitive.
        Dim Sentences As New List(Of String)
        Sentences.Clear()
        If System.IO.File.Exists(TxtFullPath) Then
            Dim scanner As StreamReader
            scanner = New StreamReader(TxtFullPath)
            Dim MysProc As New List(Of String)
            Dim Sentence As String = ""
            While scanner.Peek <> -1
                ' Each line is trimmed before testing, so a leading blank before the flag does not
                ' stop a match.
                Sentence = Trim(scanner.ReadLine.ToString())
                If ProcCase = 0 Then
                    Sentences.Add(Sentence)
                ElseIf ProcCase = 1 Then
                    If Trim(Mid(Sentence, 1, 1)) = "Y" Then Sentences.Add(Sentence)
                ElseIf ProcCase = 2 Then
                    If Mid(Trim(Sentence), 1, 1) = "N" Then Sentences.Add(Sentence)
                End If
            End While
            scanner.Close()
        End If
        getLinesFromTxt = Sentences
    End Function
    '*****************************************************************
    Public Sub CreateTbl(ByVal ServerName As String, ByVal DbName As String, ByVal TUser As String, ByVal TPwd As String, ByVal TStr As String)
        ' Runs TStr as one non-query statement against the named database, so it can be any DDL or
        ' DML, not only CREATE TABLE. Errors are shown in a message box and are not passed on, so
        ' the caller cannot tell success from failure.
        Dim nconn As OleDbConnection = New OleDbConnection
        Dim odap As OleDbDataAdapter = New OleDbDataAdapter
        nconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(ServerName) & ";Initial Catalog=" & Trim(DbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";")
        Try
            nconn.Open()
            Dim TQr As String = Trim(TStr)
            Dim NCommand As New OleDbCommand(TQr, nconn)
            NCommand.ExecuteNonQuery()
            NCommand.Dispose()
            nconn.Close()
        Catch ex As Exception
            nconn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    '*****************************************************************
    Public Sub CreateTblWithoutName(ByVal ServerName As String, ByVal DbName As String, ByVal TUser As String, ByVal TPwd As String, ByVal TStr As String, ByVal TblName As String)
        Dim nconn As OleDbConnection = New OleDbConnection
        Dim odap As OleDbDataAdapter = New OleDbDataAdapter
        nconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(ServerName) & ";Initial Catalog=" & Trim(DbName) & ";User Id=" & Trim(TUser) & ";Password=" & Trim(TPwd) & ";")
        Try
            nconn.Open()
            ' TblName is placed after "[dbo]." without brackets, so it must already be a valid
            ' identifier. TStr must hold the parenthesised column list, for example "(Id int, Name
            ' nvarchar(50))".
            Dim TQr As String = "CREATE TABLE [dbo]." & TblName & " " & Trim(TStr)
            Dim NCommand As New OleDbCommand(TQr, nconn)
            NCommand.ExecuteNonQuery()
            NCommand.Dispose()
            nconn.Close()
        Catch ex As Exception
            nconn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    '*****************************************************************
    Public Function CreatDatabase(ByVal DServerName As String, ByVal DDbName As String, ByVal DUser As String, ByVal DPwd As String, ByVal TPath As String) As Boolean
        ' Connects to the Master database, because the new database does not exist yet. It returns
        ' True and shows a success message only after CREATE DATABASE runs. Otherwise it shows the
        ' error and returns False.
        Dim RetVal As Boolean = False
        Dim nconn As OleDbConnection = New OleDbConnection
        Dim odap As OleDbDataAdapter = New OleDbDataAdapter
        nconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(DServerName) & ";Initial Catalog=Master;User Id=" & Trim(DUser) & ";Password=" & Trim(DPwd) & ";")
        Try
            nconn.Open()
            ' Doubling "]" keeps the name valid inside square-bracket identifiers. A name like a]b
            ' becomes [a]]b].
            Dim SafeDbName As String = Trim(DDbName).Replace("]", "]]")
            ' Doubling single quotes keeps the name and path valid inside the quoted FILENAME
            ' literals.
            Dim SafeDbFile As String = Trim(DDbName).Replace("'", "''")
            Dim SafePath As String = Trim(TPath).Replace("'", "''")
            ' The data and log files are "<path>\<name>Data.mdf" and "<path>\<name>Log.ldf". SQL
            ' Server creates them on the server's file system, not the client's. Each file starts
            ' at 100 MB, grows by 25% and stops at 250 MB.
            Dim TQr As String = "CREATE DATABASE [" & SafeDbName & "] ON PRIMARY (NAME = [" & SafeDbName & "_Data],  FILENAME = '" & SafePath & "\" & SafeDbFile & "Data.mdf',  SIZE = 100MB,  MAXSIZE = 250MB,  FILEGROWTH = 25%)  LOG ON (NAME = [" & SafeDbName & "_Log],  FILENAME = '" & SafePath & "\" & SafeDbFile & "Log.ldf',  SIZE = 100MB,  MAXSIZE = 250MB,  FILEGROWTH = 25%) "
            Dim NCommand As New OleDbCommand(TQr, nconn)
            NCommand.ExecuteNonQuery()
            NCommand.Dispose()
            nconn.Close()
            MsgBox("creat " & Trim(DDbName) & " Success ")
            RetVal = True
        Catch ex As Exception
            nconn.Close()
            MsgBox(ex.Message)
            RetVal = False
        End Try
        Return RetVal
    End Function
    '*****************************************************************
    Public Function DeleteDatabase(ByVal DServerName As String, ByVal DDbName As String, ByVal DUser As String, ByVal DPwd As String, ByVal TPath As String) As Boolean
        ' Drops the named database through a Master connection. It returns True only when DROP
        ' DATABASE succeeds. Errors, such as the database being in use, are shown and give False.
        Dim RetVal As Boolean = False
        Dim nconn As OleDbConnection = New OleDbConnection
        Dim odap As OleDbDataAdapter = New OleDbDataAdapter
        nconn = New OleDbConnection("Provider=sqloledb;Data Source=" & Trim(DServerName) & ";Initial Catalog=Master;User Id=" & Trim(DUser) & ";Password=" & Trim(DPwd) & ";")
        Try
            nconn.Open()
            ' The name is bracket-escaped the same way as in CreatDatabase, so the same names work
            ' for both create and drop.
            Dim TQr As String = "DROP DATABASE [" & Trim(DDbName).Replace("]", "]]") & "]"
            Dim NCommand As New OleDbCommand(TQr, nconn)
            NCommand.ExecuteNonQuery()
            NCommand.Dispose()
            nconn.Close()
            MsgBox("Delete " & Trim(DDbName) & " Success ")
            RetVal = True
        Catch ex As Exception
            nconn.Close()
            MsgBox(ex.Message)
            RetVal = False
        End Try
        Return RetVal
    End Function
    '****************************************************************
    Private StartDate As Object = #10/31/1883#
    '*************************************************************
    Public MenStri As List(Of ToolStripMenuItem) = New List(Of ToolStripMenuItem)
    Public mn As Integer = 0
    Public page_no As Integer = 1
    '*********************************
    Public SingleItmCost As Double = 0
    Public StokSys As Byte = 0

    Public LPAccNo As String = ""
    Public LPAccName As String = ""
    Public AccStoKRelate As Boolean = True
    Public GFrstGdsAccNo As String = ""
    Public GFrstGdsAccName As String = ""
    Public GLstGdsAccNo As String = ""
    Public GLstGdsAccName As String = ""
    Public SpcialAccCase As Boolean = False
    Public GStkAccNo As String = ""
    Public GStkAccName As String = ""
    Public GCostAccNo As String = ""
    Public GCostAccName As String = ""
    '*********************************

    Public LocsTotNos As List(Of String) = New List(Of String)
    Public LocsTotNames As List(Of String) = New List(Of String)
    ''' <summary>
    ''' One shared PrintDocument is created with the module, so every caller reuses the same
    ''' instance and its settings.
    ''' </summary>
    Public pdocCoreSample As New System.Drawing.Printing.PrintDocument
    Dim FirstDnTop As Integer = 0
    '***************************************************************
    Public FInUse As Integer = 0
    '*********************************************************************
    Public SMS42 As Boolean = False
    '******************************************************
    Public SqlConnStatus As Boolean = False
    Public SqlServer_Name As String = ""
    Public SqlDb_Name As String = ""
    Public SqlUserName As String = ""
    Public SqlPwd As String = ""
    Public SqlProviderStr As String = ""
    '******************************************************
    Public M1SC2 As Double = 0
    Public M1SC3 As Double = 0
    Public M1SC4 As Double = 0
    Public M1SC6 As Double = 0
    Public M1SC7 As Double = 0


End Module
