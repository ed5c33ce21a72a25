Imports System.Data.SqlClient
Imports WINAPP.Module1
Imports ADODB

Partial Module Module1


    ''' <summary>
    ''' Sums one column over the rows CWhere selects and returns a Double. CWhere goes straight
    ''' after the table name, so it must begin with its own " WHERE ..." or be empty to sum the
    ''' whole table.
    ''' </summary>
    Public Function CalcColTotal(ByVal CDbName As String, ByVal CTblName As String, ByVal CFieldname As String, ByVal CWhere As String)
        Dim CTotal As Double = 0.0
        Dim cn1 As New ADODB.Connection
        cn1.Open(SqlProviderStr)
        Try
        Dim rs1 As New ADODB.Recordset
        With rs1
            .Open("SELECT sum(" & CFieldname & ") AS DD FROM " & CTblName & CWhere & "   ", cn1, 1, 2)
            If .BOF And .EOF Then
            Else
                ' SUM over no matching rows still returns one row holding NULL, so this IsDBNull
                ' check is what keeps the total at 0.
                If Not IsDBNull(.Fields("dd").Value) Then CTotal = .Fields("dd").Value
            End If
            .Close()
        End With
        rs1 = Nothing
        Finally
        cn1.Close()
        End Try
        Return CTotal
    End Function

    Public Function Get_Cplx_Account(ByVal ACCNO As String)
        Dim C_ADDCODE As String = ""


        Dim cn As New ADODB.Connection
        cn.Open(SqlProviderStr)
        Dim rs As New ADODB.Recordset
        With rs
            .Open("SELECT DCODE1 , DCODE2 , DACC_TYPE0 , DACC_TYPE, accumulatecode FROM cod" & Brn_NO & "  where DACC_TYPE0 = '1' and DACC_TYPE = '2' and  DCODE1 = '" & Replace(ACCNO, "'", "''") & "' ", cn, 1, 2)
            If .BOF And .EOF Then

            Else
                ' ACCNO's accumulatecode comes back only for a row with DACC_TYPE0 '1', DACC_TYPE
                ' '2' and a non-blank DCODE2. Any other account, or an unknown number, gives "".
                If Trim(.Fields("DCODE2").Value.ToString) <> "" Then C_ADDCODE = .Fields("accumulatecode").Value.ToString

            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()

        Return C_ADDCODE
    End Function

    Public Function GetBalanceForAcc(ByVal TargetAccNo As String) As Object
        Dim Currentbalance As Double = 0.0
        Dim cn As New ADODB.Connection
        cn.Open(SqlProviderStr)
        Dim rs As New ADODB.Recordset
        With rs
            .Open("SELECT DCODE1 , DOLDACC, DDACC , DCACC FROM cod" & Brn_NO & "  where DCODE1 = '" & Replace(TargetAccNo, "'", "''") & "' ", cn, 1, 2)
            If .BOF And .EOF Then

            Else

                ' The balance is opening + credit − debit, the sign rule FUN_BALNCE follows when
                ' it brackets values below zero. Example: opening 100, credit 40 and debit 70 give
                ' 70. An unknown account returns 0.
                Currentbalance = .Fields("doldacc").Value + .Fields("dcacc").Value - .Fields("ddacc").Value

            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()

        Return Currentbalance
    End Function

    Public Function P_PARENT_ACCNO(ByVal ACCNO As String) As Object
        Dim R_PACCNO As String = ""
        Dim cn As New ADODB.Connection
        cn.Open(SqlProviderStr)
        Dim rs As New ADODB.Recordset
        With rs
            .Open("SELECT DCODE1 , DCODE2 FROM cod" & Brn_NO & "  where DCODE1 = '" & Replace(ACCNO, "'", "''") & "' ", cn, 1, 2)
            If .BOF And .EOF Then

            Else

                ' The parent is the trimmed DCODE2, the link ADD_MOVMENT climbs when it posts to
                ' parents. A top-level or unknown account gives "".
                If Trim(.Fields("DCODE2").Value.ToString) <> "" Then R_PACCNO = Trim(.Fields("DCODE2").Value)

            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()

        Return R_PACCNO
    End Function


End Module
