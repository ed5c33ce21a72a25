Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Text

Partial Module Module1
    ''' <summary>
    ''' Returns whatever GetGeneralBoolean01 yields for a query on the branch car table, filtered by
    ''' up to three optional criteria. Each Boolean flag decides whether its paired value joins the
    ''' filter. For example, TSer = True with DSer = "A1" and TShsiNo = True with DShsiNo = "X'9"
    ''' produce the filter DocNo = 'A1' And CarVehicleNo = 'X''9'. CarLwhano is left out because its
    ''' flag is False.
    ''' </summary>
    Public Function CheckCarData(ByVal TSer As Boolean, ByVal DSer As String, ByVal TLwahno As Boolean, ByVal DLwahno As String, ByVal TShsiNo As Boolean, ByVal DShsiNo As String) As Boolean
        CheckCarData = False
        ' Holds the WHERE conditions built so far. The empty-string test before each clause
        ' decides whether " And " is needed, so the first enabled criterion never starts with a
        ' connector. If no flag is True, the text after Where stays empty.
        Dim T_W_STR As String = ""
        If TSer = True Then
            If T_W_STR = "" Then
                ' Each value is trimmed and every single quote is doubled, so a quote inside the
                ' value stays inside the SQL string literal and does not end it.
                T_W_STR = T_W_STR + "  DocNo =  '" & Trim(DSer).Replace("'", "''") & "'  "
            Else
                T_W_STR = T_W_STR + " And  DocNo =  '" & Trim(DSer).Replace("'", "''") & "'  "
            End If
        End If
        If TLwahno = True Then
            If T_W_STR = "" Then
                T_W_STR = T_W_STR + "  CarLwhano =  '" & Trim(DLwahno).Replace("'", "''") & "'  "
            Else
                T_W_STR = T_W_STR + " And  CarLwhano =  '" & Trim(DLwahno).Replace("'", "''") & "'  "
            End If
        End If
        If TShsiNo = True Then
            If T_W_STR = "" Then
                T_W_STR = T_W_STR + "  CarVehicleNo =  '" & Trim(DShsiNo).Replace("'", "''") & "'  "
            Else
                T_W_STR = T_W_STR + " And  CarVehicleNo =  '" & Trim(DShsiNo).Replace("'", "''") & "'  "
            End If
        End If
        ' The table name is DefCars followed by the trimmed module-level Brn_NO, so each branch
        ' number points at its own table. The same name is passed to GetGeneralBoolean01 as its
        ' second argument, with a leading space.
        CheckCarData = GetGeneralBoolean01("", " DefCars" & Trim(Brn_NO), "Select * from DefCars" & Trim(Brn_NO) & " Where " & Trim(T_W_STR))

        Exit Function
    End Function
    ''' <summary>
    ''' Converts a Gregorian DateTime to a Hijri date string. It reads day, month and year from a
    ''' HijriCalendar attached to an ar-SA culture. No return type is declared, so the result comes
    ''' back as an Object holding a String.
    ''' </summary>
    Function GeoToHijri_date(ByVal GeogrionDate As DateTime)
        Dim dateDe As String
        Dim hThearab_DETA As New System.Globalization.CultureInfo("ar-SA")
        hThearab_DETA.DateTimeFormat.Calendar = New System.Globalization.HijriCalendar
        Dim Tyear As Integer = hThearab_DETA.DateTimeFormat.Calendar.GetYear(GeogrionDate)
        Dim TMonth As Integer = hThearab_DETA.DateTimeFormat.Calendar.GetMonth(GeogrionDate)
        Dim TDay As Integer = hThearab_DETA.DateTimeFormat.Calendar.GetDayOfMonth(GeogrionDate)
        ' The parts are joined as day/month/year with no zero padding. Day 5 of month 9 therefore
        ' becomes "5/9/" followed by the Hijri year, not "05/09/...". Callers that parse the
        ' result must accept one-digit parts.
        dateDe = TDay & "/" & TMonth & "/" & Tyear
        GeoToHijri_date = dateDe
        Exit Function
    End Function
    ''' <summary>
    ''' Loads rows from a Jet .MDB file into a DataSet and binds the grid to a DataView over the
    ''' first table. T_DGV is late-bound as Object, so any control with Columns.Clear and a
    ''' DataSource property can be passed. The file is given as a folder plus a file name without
    ''' extension.
    ''' </summary>
    Sub Fill_DGV(ByVal T_DGV As Object, ByVal TagrgetPath As String, ByVal TFileNAme As String, ByVal TTBLNAme As String, ByVal TFields As String, ByVal TWHereString As String)
        ' Clearing the columns first drops the columns from any earlier binding, so the grid
        ' builds new columns for the new field list.
        T_DGV.Columns.Clear()
        Dim BS As New BindingSource

        'Filling DataGrid
        Dim Daya As OleDb.OleDbDataAdapter
        Dim DsBel As DataSet
        Dim CNNOLE As OleDb.OleDbConnection
        Dim BTable As System.Data.DataTableCollection
        CNNOLE = New OleDb.OleDbConnection()
        ' The path is built as TagrgetPath\TFileNAme.MDB. TagrgetPath should therefore have no
        ' trailing backslash, and TFileNAme should have no extension.
        CNNOLE.ConnectionString = "PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & TagrgetPath & "\" & TFileNAme & ".MDB"
        DsBel = New DataSet
        BTable = DsBel.Tables
        ' The SQL is joined raw: " Select <TFields> from <TTBLNAme> <TWHereString> ". TWHereString
        ' must include its own Where keyword, or be empty to return all rows. TFields can be "*"
        ' or a comma list. The adapter opens and closes the connection itself during Fill.
        Daya = New OleDb.OleDbDataAdapter(" Select " & TFields & " from " & TTBLNAme & " " & TWHereString & " ", CNNOLE)
        Daya.Fill(DsBel, "itms")
        ' An extra Integer column TID with AutoIncrement is added to the filled table after the
        ' load. It shows in the grid as the last column, after the selected fields.
        DsBel.Tables(0).Columns.Add("TID", GetType(Integer))
        DsBel.Tables(0).Columns("TID").AutoIncrement = True

        ' The grid is bound to this DataView directly. BTable(0) is the "itms" table that Fill
        ' just created, since the DataSet started empty.
        Dim ugv As New DataView(BTable(0))
        BS.DataSource = ugv
        T_DGV.DataSource = ugv

    End Sub
    ''' <summary>
    ''' Same load-and-bind flow as Fill_DGV, but with two differences. The caller passes the
    ''' complete database file path, including the extension. No TID column is added, so the grid
    ''' shows only the selected fields.
    ''' </summary>
    Sub Fill_DGV01(ByVal T_DGV As Object, ByVal TagrgetFullPath As String, ByVal TTBLNAme As String, ByVal TFields As String, ByVal TWHereString As String)
        T_DGV.Columns.Clear()
        Dim BS As New BindingSource

        'Filling DataGrid
        Dim Daya As OleDb.OleDbDataAdapter
        Dim DsBel As DataSet
        Dim CNNOLE As OleDb.OleDbConnection
        Dim BTable As System.Data.DataTableCollection
        CNNOLE = New OleDb.OleDbConnection()
        ' TagrgetFullPath is used exactly as given as the Jet data source. Nothing is added to it.
        CNNOLE.ConnectionString = "PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & TagrgetFullPath
        DsBel = New DataSet
        BTable = DsBel.Tables
        Daya = New OleDb.OleDbDataAdapter(" Select " & TFields & " from " & TTBLNAme & " " & TWHereString & " ", CNNOLE)
        Daya.Fill(DsBel, "itms")

        Dim ugv As New DataView(BTable(0))
        BS.DataSource = ugv
        T_DGV.DataSource = ugv

    End Sub
    ''' <summary>
    ''' Returns the weekday name of gdate, formatted through an ar-sa culture that uses the Hijri
    ''' calendar. The result comes back as an Object holding a String.
    ''' </summary>
    Function GetDayNameEnAr(ByVal gdate As Date)
        Dim hThearab_Engl As New System.Globalization.CultureInfo("en-us")
        hThearab_Engl.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar
        Dim dateDe As DateTime
        dateDe = gdate
        '---------------------------------------------------------------------------
        Dim hThearab_DETA As New System.Globalization.CultureInfo("ar-sa")
        hThearab_DETA.DateTimeFormat.Calendar = New System.Globalization.HijriCalendar
        ' In .NET custom date formats, four or more "d" characters mean the full day name. The
        ' nine d's here therefore give the full weekday name in Arabic, taken from hThearab_DETA.
        GetDayNameEnAr = dateDe.ToString("ddddddddd", hThearab_DETA)

        Exit Function
    End Function
    ''' <summary>
    ''' Reports whether the menu row named menu_name has its SDIS flag set. It returns True only
    ''' when SDIS evaluates to 1. It returns False when no row matches, when SDIS is 0, or when SDIS
    ''' holds any other value. It reads the state that G_Dis_States toggles.
    ''' </summary>
    Function G_GetMenuCheckStatWithImage(ByVal GPath As String, ByVal GFileDb As String, ByVal GTbl As String, ByVal menu_name As String)
        Dim RST As Recordset

        Dim Adocn As Connection
        Adocn = New ADODB.Connection
        ' The connection comes from the module-level SqlProviderStr, not from the path and file
        ' parameters. A fresh connection is opened and closed on every call.
        Adocn.Open(SqlProviderStr)

        Dim temp As Boolean = False
        RST = New ADODB.Recordset()
        With RST
            ' The row is matched on menunameAr, with the name trimmed and quotes doubled. The
            ' cursor and lock arguments 1 and 2 are ADO's adOpenKeyset and adLockPessimistic. Only
            ' the first matching row is inspected.
            .Open("SELECT *" & " FROM " & GTbl & " WHERE" & " " & " menunameAr = " & "'" & Trim(menu_name).Replace("'", "''") & "' ", Adocn, 1, 2)
            If (.BOF = True And .EOF = True) Then
            Else
                ' Val turns the field into a number, so a text field holding "1" also counts as
                ' set. A Null or empty value evaluates to 0 and gives False.
                If Val(RST.Fields("SDIS").Value) = 0 Then
                    temp = False
                ElseIf Val(RST.Fields("SDIS").Value) = 1 Then
                    temp = True
                End If

            End If
        End With
        RST.Close()
        RST = Nothing

        Adocn.Close()
        ' temp starts as False, so False is also what comes back when the recordset is empty (BOF
        ' and EOF both True).
        G_GetMenuCheckStatWithImage = temp
        Exit Function
    End Function
    ''' <summary>
    ''' Flips the Sdis flag of the row whose menunameAr matches menu_name, from 1 to 0 or from 0 to
    ''' 1, and saves it. Nothing is assigned to the function name, so it returns Nothing. The new
    ''' state is read back through G_GetMenuCheckStatWithImage or G_PrepareDGVPopMenu.
    ''' </summary>
    Function G_Dis_States(ByVal DPath As String, ByVal DFileDb As String, ByVal DTbl As String, ByVal menu_name As String)
        Dim RST As Recordset

        Dim Adocn As Connection
        Adocn = New ADODB.Connection
        Adocn.Open(SqlProviderStr)
        RST = New ADODB.Recordset()
        With RST
            .Open("SELECT *" & " FROM " & DTbl & " WHERE" & " " & " menunameAr = " & "'" & Trim(menu_name).Replace("'", "''") & "' ", Adocn, 1, 2)
            If (.BOF = True And .EOF = True) Then
            Else
                ' Rows whose Sdis is empty after trimming are left unchanged and no Update is
                ' issued. Values other than 0 or 1 also match neither branch, but Update still
                ' runs for them without any change.
                If Not RST.Fields("Sdis").Value.ToString.Trim = "" Then
                    If RST.Fields("Sdis").Value = 1 Then
                        RST.Fields("Sdis").Value = 0
                    ElseIf RST.Fields("Sdis").Value = 0 Then
                        RST.Fields("Sdis").Value = 1
                    End If
                    ' Update writes the changed field back to the row. The keyset cursor with
                    ' pessimistic locking opened above allows this; a read-only cursor would not.
                    RST.Update()
                End If
            End If
        End With
        RST.Close()
        RST = Nothing

        Adocn.Close()
        Exit Function
    End Function
    ''' <summary>
    ''' Localizes and flags the items of a drop-down menu and a context menu from the same table.
    ''' Drop-down items are matched on TASK '102' and pop-up items on TASK '199', each by the item's
    ''' Name against menunameAr. TargetImgLst needs at least two images, because indexes 0 and 1 are
    ''' both used.
    ''' </summary>
    Function G_PrepareDGVPopMenu(ByVal TPath As String, ByVal TFile As String, ByVal TTbl As String, ByVal TargetMenu As System.Windows.Forms.ToolStripMenuItem, ByVal TargetImgLst As System.Windows.Forms.ImageList, ByVal Inte_Lang As Byte, ByVal TargerPopUp As System.Windows.Forms.ContextMenuStrip)
        Dim RST As Recordset

        Dim Adocn As Connection
        Adocn = New ADODB.Connection
        Adocn.Open(SqlProviderStr)
        RST = New ADODB.Recordset()
        With RST
            ' One Recordset object is reused for every item. It must be closed at the end of each
            ' pass (the .Close below), or the next .Open fails on an already-open recordset.
            For RH As Integer = 0 To TargetMenu.DropDownItems.Count - 1
                ' The control's Name is the lookup key, not its Text. Items with no matching row
                ' keep their text and image unchanged.
                .Open("SELECT *" & " FROM " & TTbl & " WHERE TASK = '102' and " & " menunameAr = " & "'" & TargetMenu.DropDownItems(RH).Name & "' ", Adocn, 1, 2)
                If (.BOF = True And .EOF = True) Then
                Else
                    ' Only when Inte_Lang is 0 is the item caption replaced by the heada column.
                    ' Blank heada values are skipped, so the designer text stays.
                    If Inte_Lang = 0 Then
                        If Not RST.Fields("heada").Value.ToString.Trim = "" Then
                            TargetMenu.DropDownItems(RH).Text = RST.Fields("heada").Value.ToString.Trim
                        End If
                    End If
                    ' SDIS 0 shows image 1 and SDIS 1 shows image 0. Any other value leaves the
                    ' item's current image.
                    If Val(RST.Fields("SDIS").Value) = 0 Then
                        TargetMenu.DropDownItems(RH).Image = TargetImgLst.Images(1)
                    ElseIf Val(RST.Fields("SDIS").Value) = 1 Then
                        TargetMenu.DropDownItems(RH).Image = TargetImgLst.Images(0)
                    End If
                End If
                ' The recordset is closed even when the query found nothing, so every iteration
                ' starts from a closed object.
                .Close()
            Next
            'Set the Pop Up Menu
            For RH As Integer = 0 To TargerPopUp.Items.Count - 1
                ' Same lookup as the drop-down loop, but against TASK '199' and the context menu's
                ' items. The same caption and image rules apply.
                .Open("SELECT *" & " FROM " & TTbl & " WHERE TASK = '199' and " & " menunameAr = " & "'" & TargerPopUp.Items(RH).Name.ToString & "' ", Adocn, 1, 2)
                If (.BOF = True And .EOF = True) Then
                Else
                    If Inte_Lang = 0 Then
                        If Not RST.Fields("heada").Value.ToString.Trim = "" Then
                            TargerPopUp.Items(RH).Text = RST.Fields("heada").Value.ToString.Trim
                        End If
                    End If
                    If Val(RST.Fields("SDIS").Value) = 0 Then
                        TargerPopUp.Items(RH).Image = TargetImgLst.Images(1)
                    ElseIf Val(RST.Fields("SDIS").Value) = 1 Then
                        TargerPopUp.Items(RH).Image = TargetImgLst.Images(0)
                    End If
                End If
                .Close()
            Next
        End With
        RST = Nothing

        Adocn.Close()
        Exit Function
    End Function
    ''' <summary>
    ''' Renders TheText as a Code 128 barcode bitmap, with TheText printed underneath. Each
    ''' character adds an 11-digit pattern string. The digits are then drawn as one-pixel vertical
    ''' lines: "0" draws a black line and "1" a white line. CodeLetter picks start A, B or C by
    ''' letter, in either case. For numeric Code C, TheText is expected to be the output of Toc,
    ''' whose characters carry the digit pairs.
    ''' </summary>
    Function Code128(ByVal TheText As String, ByVal CodeLetter As String) As Image
        Dim ValueString As String = ""
        Dim CheckSum As Integer
        Dim i As Integer

        ' The start character sets both the first pattern and the checksum seed: 103 for A, 104
        ' for B and 105 for C, as in the Code 128 standard. Any other letter leaves CheckSum at 0
        ' and adds no start pattern.
        If CodeLetter = "A" Or CodeLetter = "a" Then
            'Start Code128 A
            CheckSum = 103
            ValueString = "00101111011"
        End If
        If CodeLetter = "B" Or CodeLetter = "b" Then
            'Start Code128 B
            CheckSum = 104
            ValueString = "00101101111"
        End If
        If CodeLetter = "C" Or CodeLetter = "c" Then
            'Start Code128 C
            CheckSum = 105
            ValueString = "00101100011"
        End If

        For i = 1 To Len(TheText)
            ' Each symbol's value is its character code minus 32, weighted by its 1-based
            ' position. For "AB" with code B, the sum is 104 + 33*1 + 34*2 = 205. Characters
            ' outside 32 to 138 add no pattern but still change the sum.
            CheckSum = CheckSum + (Asc(Mid$(TheText, i, 1)) - 32) * i
            ' Character codes 32 to 138 map to Code 128 values 0 to 106 in order. This is the same
            ' offset of 32 that Toc adds, so digit pair "12" travels as Chr(44) and comes back as
            ' value 12.
            Select Case Asc(Mid$(TheText, i, 1))
                Case 32 ' " "
                    ValueString = ValueString & "00100110011"
                Case 33 '!
                    ValueString = ValueString & "00110010011"
                Case 34 '"
                    ValueString = ValueString & "00110011001"
                Case 35 '#
                    ValueString = ValueString & "01101100111"
                Case 36 '$
                    ValueString = ValueString & "01101110011"
                Case 37 '%
                    ValueString = ValueString & "01110110011"
                Case 38 '&
                    ValueString = ValueString & "01100110111"
                Case 39 ''
                    ValueString = ValueString & "01100111011"
                Case 40 '(
                    ValueString = ValueString & "01110011011"
                Case 41 ')
                    ValueString = ValueString & "00110110111"
                Case 42 '*
                    ValueString = ValueString & "00110111011"
                Case 43 '+
                    ValueString = ValueString & "00111011011"
                Case 44 ',
                    ValueString = ValueString & "01001100011"
                Case 45 '-
                    ValueString = ValueString & "01100100011"
                Case 46 '.
                    ValueString = ValueString & "01100110001"
                Case 47 '/
                    ValueString = ValueString & "01000110011"
                Case 48 '0
                    ValueString = ValueString & "01100010011"
                Case 49 '1
                    ValueString = ValueString & "01100011001"
                Case 50 '2
                    ValueString = ValueString & "00110001101"
                Case 51 '3
                    ValueString = ValueString & "00110100011"
                Case 52 '4
                    ValueString = ValueString & "00110110001"
                Case 53 '5
                    ValueString = ValueString & "00100011011"
                Case 54 '6
                    ValueString = ValueString & "00110001011"
                Case 55 '7
                    ValueString = ValueString & "00010010001"
                Case 56 '8
                    ValueString = ValueString & "00010110011"
                Case 57 '9
                    ValueString = ValueString & "00011010011"
                Case 58 ':
                    ValueString = ValueString & "00011011001"
                Case 59 ';
                    ValueString = ValueString & "00010011011"
                Case 60 '<
                    ValueString = ValueString & "00011001011"
                Case 61 '=
                    ValueString = ValueString & "00011001101"
                Case 62 '>
                    ValueString = ValueString & "00100100111"
                Case 63 '?
                    ValueString = ValueString & "00100111001"
                Case 64 '@
                    ValueString = ValueString & "00111001001"
                Case 65 'A
                    ValueString = ValueString & "01011100111"
                Case 66 'B
                    ValueString = ValueString & "01110100111"
                Case 67 'C
                    ValueString = ValueString & "01110111001"
                Case 68 'D
                    ValueString = ValueString & "01001110111"
                Case 69 'E
                    ValueString = ValueString & "01110010111"
                Case 70 'F
                    ValueString = ValueString & "01110011101"
                Case 71 'G
                    ValueString = ValueString & "00101110111"
                Case 72 'H
                    ValueString = ValueString & "00111010111"
                Case 73 'I
                    ValueString = ValueString & "00111011101"
                Case 74 'J
                    ValueString = ValueString & "01001000111"
                Case 75 'K
                    ValueString = ValueString & "01001110001"
                Case 76 'L
                    ValueString = ValueString & "01110010001"
                Case 77 'M
                    ValueString = ValueString & "01000100111"
                Case 78 'N
                    ValueString = ValueString & "01000111001"
                Case 79 'O
                    ValueString = ValueString & "01110001001"
                Case 80 'P
                    ValueString = ValueString & "00010001001"
                Case 81 'Q
                    ValueString = ValueString & "00101110001"
                Case 82 'R
                    ValueString = ValueString & "00111010001"
                Case 83 'S
                    ValueString = ValueString & "00100010111"
                Case 84 'T
                    ValueString = ValueString & "00100011101"
                Case 85 'U
                    ValueString = ValueString & "00100010001"
                Case 86 'V
                    ValueString = ValueString & "00010100111"
                Case 87 'W
                    ValueString = ValueString & "00010111001"
                Case 88 'X
                    ValueString = ValueString & "00011101001"
                Case 89 'Y
                    ValueString = ValueString & "00010010111"
                Case 90 'Z
                    ValueString = ValueString & "00010011101"
                Case 91 '[
                    ValueString = ValueString & "00011100101"
                Case 92 '\
                    ValueString = ValueString & "00010000101"
                Case 93 ']
                    ValueString = ValueString & "00110111101"
                Case 94 '^
                    ValueString = ValueString & "00001110101"
                Case 95 '_
                    ValueString = ValueString & "01011001111"
                Case 96 '`
                    ValueString = ValueString & "01011110011"
                Case 97 'a
                    ValueString = ValueString & "01101001111"
                Case 98 'b
                    ValueString = ValueString & "01101111001"
                Case 99 'c
                    ValueString = ValueString & "01111010011"
                Case 100 'd
                    ValueString = ValueString & "01111011001"
                Case 101 'e
                    ValueString = ValueString & "01001101111"
                Case 102 'f
                    ValueString = ValueString & "01001111011"
                Case 103 'g
                    ValueString = ValueString & "01100101111"
                Case 104 'h
                    ValueString = ValueString & "01100111101"
                Case 105 'i
                    ValueString = ValueString & "01111001011"
                Case 106 'j
                    ValueString = ValueString & "01111001101"
                Case 107 'k
                    ValueString = ValueString & "00111101101"
                Case 108 'l
                    ValueString = ValueString & "00110101111"
                Case 109 'm
                    ValueString = ValueString & "00001000101"
                Case 110 'n
                    ValueString = ValueString & "00111101011"
                Case 111 'o
                    ValueString = ValueString & "01110000101"
                Case 112 'p
                    ValueString = ValueString & "01011000011"
                Case 113 'q
                    ValueString = ValueString & "01101000011"
                Case 114 'r
                    ValueString = ValueString & "01101100001"
                Case 115 's
                    ValueString = ValueString & "01000011011"
                Case 116 't
                    ValueString = ValueString & "01100001011"
                Case 117 'u
                    ValueString = ValueString & "01100001101"
                Case 118 'v
                    ValueString = ValueString & "00001011011"
                Case 119 'w
                    ValueString = ValueString & "00001101011"
                Case 120 'x
                    ValueString = ValueString & "00001101101"
                Case 121 'y
                    ValueString = ValueString & "00100100001"
                Case 122 'z
                    ValueString = ValueString & "00100001001"
                Case 123 '{
                    ValueString = ValueString & "00001001001"
                Case 124 '|
                    ValueString = ValueString & "01010000111"
                Case 125 '}
                    ValueString = ValueString & "01011100001"
                Case 126 '~
                    ValueString = ValueString & "01110100001"
                Case 127 'del
                    ValueString = ValueString & "01000010111"
                Case 128 'Ç
                    ValueString = ValueString & "01000011101"
                Case 129 'ü
                    ValueString = ValueString & "00001010111"
                Case 130 'é
                    ValueString = ValueString & "00001011101"
                Case 131 'â
                    ValueString = ValueString & "01000100001"
                Case 132 'ä
                    ValueString = ValueString & "01000010001"
                Case 133 'à
                    ValueString = ValueString & "00010100001"
                Case 134 'å
                    ValueString = ValueString & "00001010001"
                Case 135 'ñ
                    ValueString = ValueString & "00101111011"
                Case 136 'ê
                    ValueString = ValueString & "00101101111"
                Case 137 'ë
                    ValueString = ValueString & "00101100011"
                Case 138 'Å
                    ValueString = ValueString & "0011100010100" 'Stop Code
            End Select
        Next i

        ' The Code 128 check value is the weighted sum modulo 103. For the "AB" example, 205 Mod
        ' 103 = 102, which selects the last case below.
        CheckSum = CheckSum Mod 103
        ' The check value is drawn with the same pattern the main table uses for character code
        ' CheckSum + 32. Values 0 to 102 cover every possible remainder.
        Select Case CheckSum
            Case 0
                ValueString = ValueString & "00100110011" 'Ascii code 32 -- SPACE
            Case 1
                ValueString = ValueString & "00110010011" 'Ascii code 33 -- !
            Case 2
                ValueString = ValueString & "00110011001" 'Ascii code 34 -- "
            Case 3
                ValueString = ValueString & "01101100111" 'Ascii code 35 -- #
            Case 4
                ValueString = ValueString & "01101110011" 'Ascii code 36 -- $
            Case 5
                ValueString = ValueString & "01110110011" 'Ascii code 37 -- %
            Case 6
                ValueString = ValueString & "01100110111" 'Ascii code 38 -- &
            Case 7
                ValueString = ValueString & "01100111011" 'Ascii code 39 -- '
            Case 8
                ValueString = ValueString & "01110011011" 'Ascii code 40 -- (
            Case 9
                ValueString = ValueString & "00110110111"   'Ascii code 41 -- )
            Case 10
                ValueString = ValueString & "00110111011" 'Ascii code 42 -- *
            Case 11
                ValueString = ValueString & "00111011011" 'Ascii code 43 -- +
            Case 12
                ValueString = ValueString & "01001100011" 'Ascii code 44 -- ,
            Case 13
                ValueString = ValueString & "01100100011" 'Ascii code 45 -- -
            Case 14
                ValueString = ValueString & "01100110001" 'Ascii code 46 -- .
            Case 15
                ValueString = ValueString & "01000110011" 'Ascii code 47 -- /
            Case 16
                ValueString = ValueString & "01100010011" 'Ascii code 48 -- 0
            Case 17
                ValueString = ValueString & "01100011001" 'Ascii code 49 -- 1
            Case 18
                ValueString = ValueString & "00110001101" 'Ascii code 50 -- 2
            Case 19
                ValueString = ValueString & "00110100011" 'Ascii code 51 -- 3
            Case 20
                ValueString = ValueString & "00110110001" 'Ascii code 52 -- 4
            Case 21
                ValueString = ValueString & "00100011011" 'Ascii code 53 -- 5
            Case 22
                ValueString = ValueString & "00110001011" 'Ascii code 54 -- 6
            Case 23
                ValueString = ValueString & "00010010001" 'Ascii code 55 -- 7
            Case 24
                ValueString = ValueString & "00010110011" 'Ascii code 56 -- 8
            Case 25
                ValueString = ValueString & "00011010011" 'Ascii code 57 -- 9
            Case 26
                ValueString = ValueString & "00011011001" 'Ascii code 58 -- :
            Case 27
                ValueString = ValueString & "00010011011" 'Ascii code 59 -- ;
            Case 28
                ValueString = ValueString & "00011001011" 'Ascii code 60 -- <
            Case 29
                ValueString = ValueString & "00011001101" 'Ascii code 61 -- =
            Case 30
                ValueString = ValueString & "00100100111" 'Ascii code 62 -- >
            Case 31
                ValueString = ValueString & "00100111001" 'Ascii code 63 -- ?
            Case 32
                ValueString = ValueString & "00111001001" 'Ascii code 64 -- @
            Case 33
                ValueString = ValueString & "01011100111" 'Ascii code 65 -- A
            Case 34
                ValueString = ValueString & "01110100111" 'Ascii code 66 B
            Case 35
                ValueString = ValueString & "01110111001"   'Ascii code 67 C
            Case 36
                ValueString = ValueString & "01001110111" 'Ascii code 68 D
            Case 37
                ValueString = ValueString & "01110010111" 'Ascii code 69 E
            Case 38
                ValueString = ValueString & "01110011101" 'Ascii code 70 F
            Case 39
                ValueString = ValueString & "00101110111" 'Ascii code 71 G
            Case 40
                ValueString = ValueString & "00111010111" 'Ascii code 72 H
            Case 41
                ValueString = ValueString & "00111011101" 'Ascii code 73 I
            Case 42
                ValueString = ValueString & "01001000111" 'Ascii code 74 J
            Case 43
                ValueString = ValueString & "01001110001" 'Ascii code 75 K
            Case 44
                ValueString = ValueString & "01110010001" 'Ascii code 76 L
            Case 45
                ValueString = ValueString & "01000100111" 'Ascii code 77 M
            Case 46
                ValueString = ValueString & "01000111001" 'Ascii code 78 N
            Case 47
                ValueString = ValueString & "01110001001" 'Ascii code 79 O
            Case 48
                ValueString = ValueString & "00010001001" 'Ascii code 80 P
            Case 49
                ValueString = ValueString & "00101110001"   'Ascii code 81 Q
            Case 50
                ValueString = ValueString & "00111010001" 'Ascii code 82 R
            Case 51
                ValueString = ValueString & "00100010111" 'Ascii code 83 S
            Case 52
                ValueString = ValueString & "00100011101" 'Ascii code 84 T
            Case 53
                ValueString = ValueString & "00100010001" 'Ascii code 85 U
            Case 54
                ValueString = ValueString & "00010100111" 'Ascii code 86 V
            Case 55
                ValueString = ValueString & "00010111001" 'Ascii code 87 W
            Case 56
                ValueString = ValueString & "00011101001" 'Ascii code 88 X
            Case 57
                ValueString = ValueString & "00010010111" 'Ascii code 89 Y
            Case 58
                ValueString = ValueString & "00010011101" 'Ascii code 90 Z
            Case 59
                ValueString = ValueString & "00011100101" 'Ascii code 91 [
            Case 60
                ValueString = ValueString & "00010000101" 'Ascii code 92 \
            Case 61
                ValueString = ValueString & "00110111101" 'Ascii code 93 ]
            Case 62
                ValueString = ValueString & "00001110101" 'Ascii code 94 ^
            Case 63
                ValueString = ValueString & "01011001111" 'Ascii code 95 _
            Case 64
                ValueString = ValueString & "01011110011" 'Ascii code 96 `
            Case 65
                ValueString = ValueString & "01101001111" 'Ascii code 97 a
            Case 66
                ValueString = ValueString & "01101111001" 'Ascii code 98 b
            Case 67
                ValueString = ValueString & "01111010011"   'Ascii code 99 c
            Case 68
                ValueString = ValueString & "01111011001" 'Ascii code 100 d
            Case 69
                ValueString = ValueString & "01001101111" 'Ascii code 101 e
            Case 70
                ValueString = ValueString & "01001111011" 'Ascii code 102 f
            Case 71
                ValueString = ValueString & "01100101111" 'Ascii code 103 g
            Case 72
                ValueString = ValueString & "01100111101" 'Ascii code 104 h
            Case 73
                ValueString = ValueString & "01111001011" 'Ascii code 105 i
            Case 74
                ValueString = ValueString & "01111001101" 'Ascii code 106 j
            Case 75
                ValueString = ValueString & "00111101101" 'Ascii code 107 k
            Case 76
                ValueString = ValueString & "00110101111" 'Ascii code 108 l
            Case 77
                ValueString = ValueString & "00001000101" 'Ascii code 109 m
            Case 78
                ValueString = ValueString & "00111101011" 'Ascii code 110 n
            Case 79
                ValueString = ValueString & "01110000101" 'Ascii code 111 o
            Case 80
                ValueString = ValueString & "01011000011" 'Ascii code 112 p
            Case 81
                ValueString = ValueString & "01101000011" 'Ascii code 113 q
            Case 82
                ValueString = ValueString & "01101100001" 'Ascii code 114 r
            Case 83
                ValueString = ValueString & "01000011011" 'Ascii code 115 s
            Case 84
                ValueString = ValueString & "01100001011" 'Ascii code 116 t
            Case 85
                ValueString = ValueString & "01100001101" 'Ascii code 117 u
            Case 86
                ValueString = ValueString & "00001011011" 'Ascii code 118 v
            Case 87
                ValueString = ValueString & "00001101011" 'Ascii code 119 w
            Case 88
                ValueString = ValueString & "00001101101" 'Ascii code 120 x
            Case 89
                ValueString = ValueString & "00100100001" 'Ascii code 121 y
            Case 90
                ValueString = ValueString & "00100001001" 'Ascii code 122 z
            Case 91
                ValueString = ValueString & "00001001001" 'Ascii code 123 {
            Case 92
                ValueString = ValueString & "01010000111" 'Ascii code 124 |
            Case 93
                ValueString = ValueString & "01011100001" 'Ascii code 125 }
            Case 94
                ValueString = ValueString & "01110100001" 'Ascii code 126 ~
            Case 95
                ValueString = ValueString & "01000010111" 'Ascii code 127 del
            Case 96
                ValueString = ValueString & "01000011101" 'Ascii code 128 Ç
            Case 97
                ValueString = ValueString & "00001010111" 'Ascii code 129 ü
            Case 98
                ValueString = ValueString & "00001011101" 'Ascii code 130 é
            Case 99
                ValueString = ValueString & "01000100001" 'Ascii code 131 â
            Case 100
                ValueString = ValueString & "01000010001" 'Ascii code 132 ä
            Case 101
                ValueString = ValueString & "00010100001" 'Ascii code 133 à
            Case 102
                ValueString = ValueString & "00001010001" 'Ascii code 134 å
        End Select
        ' The stop pattern has 13 digits rather than 11, and it always closes the symbol after the
        ' check character.
        ValueString = ValueString & "0011100010100" 'Stop Code

        ' The bitmap has one pixel column per pattern digit, plus column 0, which is never drawn
        ' and stays as background. It is 60 pixels tall, so bars fill rows 0 to 40 and the caption
        ' goes below them.
        Dim BufferImage As New System.Drawing.Bitmap(Len(ValueString) + 1, 60, Imaging.PixelFormat.Format24bppRgb)
        Dim GraphX As Graphics = Graphics.FromImage(BufferImage)
        Dim MyRec As New Rectangle(0, 0, BufferImage.Width, BufferImage.Height)
        Dim MyBrush As Brush

        ' A gradient brush from white to white simply paints a plain white background. This gives
        ' the "1" digits and the margins a known colour before any bars are drawn.
        MyBrush = New System.Drawing.Drawing2D.LinearGradientBrush(MyRec, Color.White, Color.White, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        GraphX.FillRectangle(MyBrush, MyRec)

        Dim y As String
        ' Digit i is drawn at x = i, so the bars start at column 1. The 24bpp format has no alpha
        ' channel, so the white lines cover the background exactly.
        For i = 1 To Len(ValueString)
            Dim Pp As Pen
            Dim P1 As Point
            Dim P2 As Point

            y = Mid(ValueString, i, 1)
            ' Every digit draws a line: black for "0", white for "1". A new pen is made for each
            ' column and disposed straight after it is used.
            If y = "0" Then
                Pp = New Pen(Color.Black, 1)
                P1 = New Point(i, 0)
                P2 = New Point(i, 40)
                GraphX.DrawLine(Pp, P1, P2)
            Else
                Pp = New Pen(Color.White, 1)
                P1 = New Point(i, 0)
                P2 = New Point(i, 40)
                GraphX.DrawLine(Pp, P1, P2)
            End If
            Pp.Dispose()
        Next i

        Dim MyFont As New Font("times new roman", 12, FontStyle.Bold)
        Dim TextBrush As New SolidBrush(Color.DarkBlue)
        ' The caption is the original TheText, not the encoded pattern, drawn from x 20, y 40 in
        ' dark blue bold. For Code C input made by Toc, this prints the encoded characters rather
        ' than the digits.
        GraphX.DrawString(TheText, MyFont, TextBrush, 20, 40)
        TextBrush.Dispose()
        MyFont.Dispose()
        MyBrush.Dispose()
        GraphX.Dispose()

        ' The bitmap is handed to the caller, who then owns it and must dispose it. All other GDI
        ' objects made here are already disposed.
        Return BufferImage
    End Function
    ''' <summary>
    ''' Packs a digit string into Code 128 C symbols for Code128. Each two-character pair is read
    ''' with Val and becomes Chr(value + 32). For example, "1234" gives Chr(44) &amp; Chr(66), which
    ''' is ",B". Passing that to Code128 with "C" gives the checksum 105 + 12*1 + 34*2 = 185, and
    ''' 185 Mod 103 = 82.
    ''' </summary>
    Function Toc(ByVal Text2CStr As String) As String
        Dim Indexx As Integer = 1
        Dim textNum As String = ""
        Dim txte1 As String = ""
        Do
            ' Each pass takes two characters. A non-numeric pair makes Val return 0 and yields
            ' Chr(32), which is value 0 in Code 128.
            txte1 = Mid(Text2CStr, Indexx, 2)
            ' Val stops at the first non-digit, so a pair such as "7x" is read as 7 and becomes
            ' Chr(39).
            textNum = textNum & Chr(CInt(Val(txte1) + 32))
            Indexx = Indexx + 2
            txte1 = Mid(Text2CStr, Indexx, 1)
            ' The loop stops once the index reaches the string length. With an odd count such as
            ' "123", the index reaches 3 after the first pair, so the trailing "3" is never
            ' encoded. Callers should pass an even number of digits.
            If Indexx >= Len(Text2CStr) Then Exit Do
            If txte1 = "" Then Exit Do
        Loop
        Toc = textNum
        Exit Function
    End Function
End Module
