Partial Module Module1

    ''' <summary>
    ''' The customer id of this machine: "C" followed by the machine id that the splash screen
    ''' builds from the processor id.
    ''' </summary>
    Public Function GetCustId() As String
        Return "C" & Trim(SplashScreen1.final_id())
    End Function

    ''' <summary>
    ''' Keeps a letter or a digit of an id and drops any other character ("" for it).
    ''' </summary>
    Public Function L_N(ByVal Chr1 As String) As String
        If Chr1 <> "" AndAlso Char.IsLetterOrDigit(Chr1, 0) Then Return Chr1
        Return ""
    End Function

End Module
