Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' The language values the code compares LANG with: A Arabic (0), E English (1).
    ''' </summary>
    Public Enum CLanguage
        A = 0
        E = 1
    End Enum

    ''' <summary>
    ''' The name of this user's work table for a report, "Temp" + base name + user number (the
    ''' "Temp" prefix is what DellTempFiles clears). A table left by an earlier run is dropped
    ''' first; the caller creates the table again. "" when the old table cannot be dropped.
    ''' </summary>
    Public Function KillTempFileSql(ByVal TBaseName As String) As String
        Dim TName As String = "Temp" & Trim(TBaseName) & Trim(CStr(USERNO))
        Try
            Dim Tbls As List(Of String) = GetAllTablesInSqlDB(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(SqlUserName), Trim(SqlPwd))
            If Tbls Is Nothing Then Return ""
            For Each T As String In Tbls
                If String.Equals(Trim(T), TName, StringComparison.OrdinalIgnoreCase) Then
                    GeneralOleDbCommand01("Drop Table [" & TName.Replace("]", "]]") & "]", "")
                End If
            Next
        Catch ex As Exception
            Return ""
        End Try
        Return TName
    End Function

    ''' <summary>
    ''' The file name of this user's work copy of a report file in Temp_Path, "Temp" + base name
    ''' + user number + ".mdb". A copy left by an earlier run is deleted first; the caller copies
    ''' the template again. "" when the old copy cannot be deleted (still in use).
    ''' </summary>
    Public Function KillTempFile(ByVal TBaseName As String) As String
        Dim TName As String = "Temp" & Trim(TBaseName) & Trim(CStr(USERNO)) & ".mdb"
        Try
            If File.Exists(Temp_Path & "\" & TName) Then File.Delete(Temp_Path & "\" & TName)
        Catch ex As Exception
            Return ""
        End Try
        Return TName
    End Function

    ''' <summary>
    ''' Opens a web address or file (a land's photo or map) with the system's handler.
    ''' </summary>
    Public Sub ShowUrl(ByVal TUrl As String)
        Try
            Process.Start(Trim(TUrl))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
        End Try
    End Sub

    ''' <summary>
    ''' A stored style index as a FontStyle, as Form93 maps it: 0 Regular, 1 Bold, 2 Italic.
    ''' </summary>
    Public Function fnEstiloFuente(ByVal Indice As Byte) As FontStyle
        Select Case Indice
            Case 1
                Return FontStyle.Bold
            Case 2
                Return FontStyle.Italic
            Case Else
                Return FontStyle.Regular
        End Select
    End Function

    '======== Number to words (Arabic), for six to nine integer digits; see go ========

    ''' <summary>
    ''' The words of one to three digits without the currency name; a leading "و" from
    ''' SIXDIGITS is dropped.
    ''' </summary>
    Private Function ThreeDigitWords(ByVal TDigits As String) As String
        Dim T As String = Right("000" & Trim(TDigits), 3)
        If Val(T) = 0 Then Return ""
        SIXDIGITS(T)
        Dim W As String = THREEGO
        If W.StartsWith("و") Then W = W.Substring(1)
        Return W
    End Function

    ''' <summary>
    ''' A count of thousands or millions in words with its unit: 1 the single word, 2 the dual,
    ''' 3 to 10 the plural, more the single after the count.
    ''' </summary>
    Private Function CountWithUnit(ByVal TCount As String, ByVal TOne As String, ByVal TTwo As String, ByVal TPlural As String) As String
        Dim N As Integer = CInt(Val(TCount))
        If N = 0 Then Return ""
        If N = 1 Then Return TOne
        If N = 2 Then Return TTwo
        If N <= 10 Then Return ThreeDigitWords(TCount) & TPlural
        Return ThreeDigitWords(TCount) & TOne
    End Function

    Private Function JoinWords(ByVal THead As String, ByVal TRest As String) As String
        If Trim(THead) = "" Then Return TRest
        If Trim(TRest) = "" Then Return THead
        Return THead & "و" & TRest
    End Function

    Private Sub SetResultWithCurrency(ByVal TWords As String)
        RY = ""
        If OMLAA = 0 Then
            If LANG = 0 Then RY = GArOmlaOneS.Trim
            If LANG = 1 Then RY = GEnOmlaOneS.Trim
        End If
        result_R = TWords + RY
    End Sub

    ''' <summary>
    ''' Six digits: hundreds of thousands. RIT9 keeps the words without the currency name.
    ''' </summary>
    Function NINEDIGITS(Z)
        Z = Right("000000" & Trim(Z), 6)
        Dim Thousands As String = CountWithUnit(Left(Z, 3), "الف ", "الفان ", "آلاف ")
        RIT9 = JoinWords(Thousands, ThreeDigitWords(Right(Z, 3)))
        SetResultWithCurrency(RIT9)
    End Function

    ''' <summary>
    ''' Seven to nine digits: the millions count, then the six digits below it.
    ''' </summary>
    Private Sub MillionsWords(ByVal TNum As String, ByVal TMillionDigits As Integer)
        Dim M As String = Left(Trim(TNum), TMillionDigits)
        Dim Rest As String = Mid(Trim(TNum), TMillionDigits + 1, 6)
        MLION = CountWithUnit(M, "مليون ", "مليونان ", "ملايين ")
        NINEDIGITS(Rest)
        RIT10 = JoinWords(MLION, RIT9)
        SetResultWithCurrency(RIT10)
    End Sub

    Function TENDIGITS(Z)
        MillionsWords(Z, 1)
    End Function

    Function ELEVENDIGITS(Z)
        MillionsWords(Z, 2)
    End Function

    Function twelfdigits(Z)
        MillionsWords(Z, 3)
    End Function

End Module
