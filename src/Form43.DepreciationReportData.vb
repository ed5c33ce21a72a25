Imports System.Data.OleDb

Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Depreciation of the fixed assets into the table DepData (see DepRptSql).
    ''' </summary>
    Private Sub DepRpt(ByVal TRptType As String, ByVal TCase As Integer, ByVal TDesName As String, ByVal TRepName As String, ByVal TShow As Boolean, ByVal TCond As String,
                       ByVal TToDate As Date, ByVal TCase2 As Integer, ByVal TFormNo As Integer, ByVal TPrdCase As Byte, ByVal TFromDate As Date, ByVal TBrnNo As String)
        DepRptSql(TRptType, TCase, TDesName, TRepName, TShow, TCond, TToDate, TCase2, TFormNo, TPrdCase, TFromDate, TBrnNo, "DepData")
    End Sub

    ''' <summary>
    ''' Fills the depreciation table TDepTbl (columns of SqlCreatFiles\DepData.txt) with one row
    ''' per fixed-asset account of the branch: the asset register ARFix holds each addition and
    ''' removal of an asset (amount, date FixDate, yearly rate Dep_Per), and each is written off
    ''' straight-line by its rate per year from its date, never beyond its amount. A removal
    ''' (negative amount, Form36) stops the asset's depreciation from its date at the asset's
    ''' rate. DepBal is the depreciation up to TToDate (TPrdCase 0), or only the part from
    ''' TFromDate to TToDate (TPrdCase 1). The expense account DDep_Code and the accumulated
    ''' depreciation account accumulatecode come from the asset's account in Cod; with no
    ''' accumulated account it stays null and the trial balance credits the asset itself.
    ''' </summary>
    Private Sub DepRptSql(ByVal TRptType As String, ByVal TCase As Integer, ByVal TDesName As String, ByVal TRepName As String, ByVal TShow As Boolean, ByVal TCond As String,
                          ByVal TToDate As Date, ByVal TCase2 As Integer, ByVal TFormNo As Integer, ByVal TPrdCase As Byte, ByVal TFromDate As Date, ByVal TBrnNo As String, ByVal TDepTbl As String)
        Try
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As New OleDbCommand("DELETE FROM " & TDepTbl.Trim, Conn)
            comm.ExecuteNonQuery()
            comm.Dispose()
            Dim da As New OleDbDataAdapter("SELECT A.Fix_AccNo , A.Fix_Amount , A.FixDate , A.Dep_Per , C.DNUM , C.DDEP_CODE , C.ACCUMULATECODE , C.DSECONDRY FROM ARFix" & Trim(TBrnNo) & " AS A INNER JOIN Cod" & Trim(TBrnNo) & " AS C ON C.DCODE1 = A.Fix_AccNo WHERE A.FixDate <= ? ORDER BY A.Fix_AccNo , A.FixDate", Conn)
            da.SelectCommand.Parameters.AddWithValue("?", TToDate)
            Dim dt As New DataTable("ARFixTbl")
            da.Fill(dt)
            da.Dispose()
            ' The asset's rate is the highest rate of its register rows; removals carry none.
            Dim AccRate As New Dictionary(Of String, Double)
            For Each R As DataRow In dt.Rows
                Dim AccNo As String = Trim(R.Item("Fix_AccNo").ToString)
                Dim Rate As Double = Val(R.Item("Dep_Per").ToString)
                If Not AccRate.ContainsKey(AccNo) Then AccRate.Add(AccNo, 0)
                If Rate > AccRate(AccNo) Then AccRate(AccNo) = Rate
            Next
            Dim AccDep As New Dictionary(Of String, Double)
            Dim AccRow As New Dictionary(Of String, DataRow)
            For Each R As DataRow In dt.Rows
                Dim AccNo As String = Trim(R.Item("Fix_AccNo").ToString)
                Dim Amnt As Double = Val(R.Item("Fix_Amount").ToString)
                Dim Rate As Double = Val(R.Item("Dep_Per").ToString)
                If Amnt < 0 Or Rate = 0 Then Rate = AccRate(AccNo)
                Dim FDate As Date = CDate(R.Item("FixDate")).Date
                Dim Dep As Double = DepToDate(Amnt, Rate, FDate, TToDate.Date)
                If TPrdCase = 1 Then Dep = Dep - DepToDate(Amnt, Rate, FDate, TFromDate.Date)
                If Not AccDep.ContainsKey(AccNo) Then AccDep.Add(AccNo, 0) : AccRow.Add(AccNo, R)
                AccDep(AccNo) = AccDep(AccNo) + Dep
            Next
            For Each AccNo As String In AccDep.Keys
                Dim R As DataRow = AccRow(AccNo)
                comm = New OleDbCommand("INSERT INTO " & TDepTbl.Trim & " (DNUM , DCODE1 , DDEP_CODE , ACCUMULATECODE , DEPBAL , DSECONDRY) VALUES (? , ? , ? , ? , ? , ?)", Conn)
                comm.Parameters.AddWithValue("?", Val(R.Item("DNUM").ToString))
                comm.Parameters.AddWithValue("?", AccNo)
                comm.Parameters.AddWithValue("?", Trim(R.Item("DDEP_CODE").ToString))
                If Trim(R.Item("ACCUMULATECODE").ToString) = "" Then
                    comm.Parameters.AddWithValue("?", DBNull.Value)
                Else
                    comm.Parameters.AddWithValue("?", Trim(R.Item("ACCUMULATECODE").ToString))
                End If
                comm.Parameters.AddWithValue("?", Math.Round(AccDep(AccNo), CInt(Val(DECIMAL_NO))))
                comm.Parameters.AddWithValue("?", R.Item("DSECONDRY"))
                comm.ExecuteNonQuery()
                comm.Dispose()
            Next
            Conn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Straight-line depreciation of an amount at a yearly rate (percent) from its date to a
    ''' date, by days, no more than the amount itself: 12000 at 10% over 730 days gives 2400.
    ''' </summary>
    Private Function DepToDate(ByVal TAmount As Double, ByVal TRate As Double, ByVal TFrom As Date, ByVal TTo As Date) As Double
        If TTo <= TFrom Then Return 0
        Dim Dep As Double = TAmount * TRate / 100 * (TTo - TFrom).TotalDays / 365
        If Math.Abs(Dep) > Math.Abs(TAmount) Then Dep = TAmount
        Return Dep
    End Function

End Class
