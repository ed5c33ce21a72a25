Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' The account number of the branch account with this name (DName, or DName2 for English),
    ''' as GetAccNameFromNo01 looks the other way. TAccCase 0 reads the accounts tree Cod.
    ''' </summary>
    Public Function GET_ACCNO(ByVal TAccName As String, ByVal TAccCase As Integer) As String
        Dim Tb As DataTable = GQueryTable("SELECT DCode1 FROM Cod" & Brn_NO & " WHERE " & If(LANG = 1, "DName2", "DName") & " = ?", Trim(TAccName))
        If Tb.Rows.Count > 0 Then Return Trim(Tb.Rows(0).Item("DCode1").ToString)
        Return ""
    End Function

    ''' <summary>
    ''' The name of an account number in the current language (GetAccNameFromNo01).
    ''' </summary>
    Public Function GET_ACCNAME(ByVal TAccNo As String) As String
        Return GetAccNameFromNo01(Trim(TAccNo), LANG)
    End Function

    Public Function GET_ACCnamr(ByVal TAccNo As String) As String
        Return GET_ACCNAME(TAccNo)
    End Function

    ''' <summary>
    ''' The code of the cost centre (costCOD) with this name.
    ''' </summary>
    Public Function GET_CostNO(ByVal TCostName As String, ByVal TCostCase As Integer) As String
        Dim Tb As DataTable = GQueryTable("SELECT DCODE1 FROM costCOD WHERE " & If(LANG = 1, "DNAME2", "DNAME") & " = ?", Trim(TCostName))
        If Tb.Rows.Count > 0 Then Return Trim(Tb.Rows(0).Item("DCODE1").ToString)
        Return ""
    End Function

    ''' <summary>
    ''' True when the number is an account of the branch's tree that takes postings
    ''' (DSECONDRY = 0). With TShowMsg a refused number is also reported.
    ''' </summary>
    Public Function Check_ACCno(ByVal TAccNo As String, ByVal TShowMsg As Boolean) As Boolean
        Dim Found As Boolean = False
        If Trim(TAccNo) <> "" Then
            Found = GQueryTable("SELECT DCode1 FROM Cod" & Brn_NO & " WHERE DCode1 = ? And DSECONDRY = 0", Trim(TAccNo)).Rows.Count > 0
        End If
        If Not Found And TShowMsg Then
            MsgBox("برجاء التاكد من الحساب المختار" & vbCrLf & "Please check the selected account", MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
        End If
        Return Found
    End Function

    ''' <summary>
    ''' The user's accounts for a document (the "document accounts" options of Form22, one
    ''' UserAccFix row per user and document index TDocIdx). Each account set there is put into
    ''' its number and name controls. The result has one digit per account, "1" when the user may
    ''' not change it: "10" fixes only the first account.
    ''' </summary>
    Public Function AccUserFix(ByVal TDocIdx As Integer,
                               ByRef TFix1 As Boolean, ByVal TAcc1No As Control, ByVal TAcc1Name As Control,
                               ByRef TFix2 As Boolean, ByVal TAcc2No As Control, ByVal TAcc2Name As Control,
                               ByVal TShowMsg As Boolean) As String
        Dim RetStr As String = "00"
        Dim Tb As DataTable = GQueryTable("SELECT * FROM UserAccFix WHERE UserNo = ? And DocNo = ?", USERNO, TDocIdx)
        If Tb.Rows.Count > 0 Then
            Dim R As DataRow = Tb.Rows(0)
            If Trim(R.Item("Acc01No").ToString) <> "" Then
                TAcc1No.Text = Trim(R.Item("Acc01No").ToString)
                TAcc1Name.Text = GET_ACCNAME(TAcc1No.Text)
                TFix1 = (Val(R.Item("Acc01Fix").ToString) = 1)
            End If
            If Trim(R.Item("Acc02No").ToString) <> "" Then
                TAcc2No.Text = Trim(R.Item("Acc02No").ToString)
                TAcc2Name.Text = GET_ACCNAME(TAcc2No.Text)
                TFix2 = (Val(R.Item("Acc02Fix").ToString) = 1)
            End If
            RetStr = If(TFix1, "1", "0") & If(TFix2, "1", "0")
        End If
        Return RetStr
    End Function

    ''' <summary>
    ''' The next free document number: one above the highest ONumber of the document type at the
    ''' location, as the documents list (FIL_Import_LIST_Copy01) selects them.
    ''' </summary>
    Public Function SERIAL_VOU(ByVal TTbl As String, ByVal TOriFtype As String, ByVal TFtype As String, ByVal TLocInfo As String) As String
        Dim Tb As DataTable = GQueryTable("SELECT MAX(ONumber) AS MaxNo FROM " & Trim(TTbl) & " WHERE OriFTYPE = ? AND FTYPE = ? AND CODE2 = ?", Trim(TOriFtype), Trim(TFtype), Trim(TLocInfo))
        If Tb.Rows.Count > 0 Then Return CStr(Val(Tb.Rows(0).Item("MaxNo").ToString) + 1)
        Return "1"
    End Function

    ''' <summary>
    ''' The next general register number of the branch's vouchers.
    ''' </summary>
    Public Function SERIAL_GRegNo() As String
        Dim Tb As DataTable = GQueryTable("SELECT MAX(GRegNo) AS MaxNo FROM Vou" & Brn_NO)
        If Tb.Rows.Count > 0 Then Return CStr(Val(Tb.Rows(0).Item("MaxNo").ToString) + 1)
        Return "1"
    End Function

    ''' <summary>
    ''' True when the document number is already used for the document type at the location.
    ''' </summary>
    Public Function vou_DUPLICATE_NO(ByVal TTbl As String, ByVal TOriFtype As String, ByVal TFtype As String, ByVal TDocNo As Double, ByVal TLocInfo As String) As Boolean
        Return GQueryTable("SELECT ONumber FROM " & Trim(TTbl) & " WHERE OriFTYPE = ? AND FTYPE = ? AND ONumber = ? AND CODE2 = ?", Trim(TOriFtype), Trim(TFtype), TDocNo, Trim(TLocInfo)).Rows.Count > 0
    End Function

    ''' <summary>
    ''' True when the code is already an item number or a unit code (ItmCode2 to ItmCode5) of the
    ''' branch's items.
    ''' </summary>
    Public Function ITM_DUPLICATE_NO(ByVal TItmCode As String) As Boolean
        Dim C As String = Trim(TItmCode)
        Return GQueryTable("SELECT ItmNo FROM Itms" & Brn_NO & " WHERE ItmNo = ? Or ItmCode2 = ? Or ItmCode3 = ? Or ItmCode4 = ? Or ItmCode5 = ?", C, C, C, C, C).Rows.Count > 0
    End Function

    ''' <summary>
    ''' Adds a debit and a credit to the movement columns (DDACC, DCACC) of every parent of ACC_NO
    ''' in TTbl, following DCODE2 as ADD_DOLDACC does; the account's own row is not changed.
    ''' </summary>
    Public Function ADD_MOVMENT(ByVal ACC_NO As String, ByVal DB_AMOUNT As Double, ByVal CR_AMOUNT As Double,
                                ByVal TFile As String, ByVal TTbl As String, ByVal TPathAsno As Integer, ByVal TCase As Integer)
        Dim Tb As DataTable = GQueryTable("SELECT DCODE2 FROM " & Trim(TTbl) & " WHERE DCODE1 = ?", Trim(ACC_NO))
        If Tb.Rows.Count = 0 Then
            MsgBox(MSG_GENRAL(6), vbCritical, MSG_GENRAL(1))
            Return False
        End If
        Dim TParent As String = Trim(Tb.Rows(0).Item("DCODE2").ToString)
        Dim Visited As New List(Of String)
        Using Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Do While TParent <> "" And Not Visited.Contains(TParent)
                Visited.Add(TParent)
                Dim Cmd As New OleDbCommand("UPDATE " & Trim(TTbl) & " SET DDACC = DDACC + ? , DCACC = DCACC + ? WHERE DCODE1 = ?", Conn)
                Cmd.Parameters.AddWithValue("?", DB_AMOUNT)
                Cmd.Parameters.AddWithValue("?", CR_AMOUNT)
                Cmd.Parameters.AddWithValue("?", TParent)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
                Tb = GQueryTable("SELECT DCODE2 FROM " & Trim(TTbl) & " WHERE DCODE1 = ?", TParent)
                If Tb.Rows.Count = 0 Then Exit Do
                TParent = Trim(Tb.Rows(0).Item("DCODE2").ToString)
            Loop
            Conn.Close()
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Posts a voucher line's debit and credit to the account's own movement columns (DDACC,
    ''' DCACC) in TTbl, as RepGridBuilt02 updates the account's own row before ADD_MOVMENT, and then
    ''' to its parents (ADD_MOVMENT). The voucher saves call it with the amounts, their
    ''' reversals with the amounts negated.
    ''' </summary>
    Public Function ADD_ACC_MOVMENT(ByVal ACC_NO As String, ByVal DB_AMOUNT As Double, ByVal CR_AMOUNT As Double,
                                    ByVal TFile As String, ByVal TTbl As String, ByVal TPathAsno As Integer, ByVal TCase As Integer)
        Exe("UPDATE " & Trim(TTbl) & " SET DDACC = DDACC + ? , DCACC = DCACC + ? WHERE DCODE1 = ?", DB_AMOUNT, CR_AMOUNT, Trim(ACC_NO))
        Return ADD_MOVMENT(ACC_NO, DB_AMOUNT, CR_AMOUNT, TFile, TTbl, TPathAsno, TCase)
    End Function

    ''' <summary>
    ''' A balance for the reports: the amount with DECIMAL_NO decimals, a debit balance (below
    ''' zero, as balances are opening + credit - debit) in brackets.
    ''' </summary>
    Public Function FUN_BALNCE(ByVal TBalance As Object) As String
        Dim B As Double = If(IsNumeric(TBalance), CDbl(TBalance), 0)
        If B < 0 Then Return "(" & FormatNumber(Math.Abs(B), CInt(DECIMAL_NO)) & ")"
        Return FormatNumber(B, CInt(DECIMAL_NO))
    End Function

    ''' <summary>
    ''' The statement an account type belongs to: types 1 and 2 (assets, liabilities) the
    ''' balance sheet, 3 and 4 (revenues, expenses) the income list, as the income report keeps
    ''' only 3 and 4.
    ''' </summary>
    Public Function aCC_GorIType(ByVal TAccType As Object) As String
        Select Case CInt(Val(TAccType))
            Case 1, 2
                Return If(LANG = 1, "Balance Sheet", "الميزانية العمومية")
            Case 3, 4
                Return If(LANG = 1, "Income Statement", "قائمة الدخل")
            Case Else
                Return ""
        End Select
    End Function

End Module
