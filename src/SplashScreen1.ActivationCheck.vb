' Decides which program modules are activated by reading fixed cells of the Curr table from the
' NshWfc.dll file in the system directory through the Jet OLE DB provider. Two one-digit selectors
' taken from row 34 pick a branch and a sub-case. Each branch builds a ten-digit string from
' single characters at set rows, columns and positions and compares it with fixed codes. On a
' match, a three-digit string from other cells is mapped to a list of module names, and that list
' is returned to the caller.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.IO.File

Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without an As clause, so it returns Object: a List(Of String) at the normal end, or
    ''' Nothing when a row 34 check leaves early through Exit Function. Callers must handle Nothing
    ''' as well as an empty list.
    ''' </summary>
    Private Function ACCReadActivation(ByVal TCas As Byte)
        ' Collects the module names granted. It stays empty when the table has no rows, when Rway1
        ' is neither 1 nor 2, or when no code matches.
        Dim RetQryList As New List(Of String)
        ' Set only when the ten-digit string matches the code for the chosen sub-case, and tested
        ' again before any module name is added.
        Dim ValidCas As Boolean = False
        Dim TsmCount As Integer = 0
        If TCas = 0 Then
        End If
        Dim NewStrDef As Boolean = False
        ' Rway1 picks the outer branch (1 or 2) and Rway2 the sub-case inside it. Each is one
        ' digit read from a three-character cell in row 34.
        Dim Rway1 As Integer = 0
        Dim Rway2 As Integer = 0
        Dim Str01 As String = ""
        Dim Str02 As String = ""
        Dim Str03 As String = ""

        Dim Con1 As New OleDbConnection()
        Dim oleDBDataAdapter1 As New OleDbDataAdapter
        Dim DataTbl01 As New DataTable
        ' The file is opened as a Jet database even though it has a .dll extension. Its path is
        ' built from Form35.SystemDir().
        Con1 = New OleDbConnection("PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; " & "DATA SOURCE =" & Form35.SystemDir() & "\NshWfc.dll")
        ' Ordering by Dnum fixes which record each row index refers to, so every fixed index below
        ' (Rows(4) to Rows(48)) depends on this order and on the row count.
        oleDBDataAdapter1 = New OleDbDataAdapter("Select * From Curr Order BY Dnum ASC ", Con1)
        DataTbl01 = New DataTable("CustTbl")
        ' Fill opens and closes the connection itself, so no explicit Open is needed before this
        ' call.
        oleDBDataAdapter1.Fill(DataTbl01)

        Dim SCasNo As String = ""
        ' With zero rows every check is skipped and an empty list is returned, with only the
        ' AtvCorNO line added to ErrDetails.
        If DataTbl01.Rows.Count > 0 Then
            ' The selector cell must be non-blank after trimming and exactly three characters
            ' long. Its middle character gives Rway1, for example "x2y" gives 2. Val yields 0 when
            ' that character is not a digit.
            If Trim(DataTbl01.Rows(34).Item("F39").ToString) <> "" Then
                If Len(Trim(DataTbl01.Rows(34).Item("F39").ToString)) = 3 Then
                    Rway1 = Val(Mid(Trim(DataTbl01.Rows(34).Item("F39").ToString), 2, 1))
                Else
                    ' The two failures here use different error texts, 1003 for a wrong length and
                    ' 1002 for a blank cell, and both exit before a list is built.
                    Str01 = "Error : 1003"
                    Exit Function
                End If
            Else
                Str01 = "Error : 1002"
                Exit Function
            End If
            ' Same three-character rule as F39, applied to the F18 cell of row 34 to get Rway2.
            If Trim(DataTbl01.Rows(34).Item("F18").ToString) <> "" Then
                If Len(Trim(DataTbl01.Rows(34).Item("F18").ToString)) = 3 Then
                    Rway2 = Val(Mid(Trim(DataTbl01.Rows(34).Item("F18").ToString), 2, 1))
                Else
                    Str01 = "Error : 10004"
                    Exit Function
                End If
            Else
                Str01 = "Error : 10005"
                Exit Function
            End If

            RetQryList.Clear()
            If Rway1 = 1 Then
                ' The first three characters of the cell are read as a number and divided by 47.
                ' Assigning the Double result to an Integer rounds it, so "141" gives 3.
                TsmCount = Val(Mid(Trim(DataTbl01.Rows(29).Item("F3").ToString), 1, 3)) / 47
                ' Adds the sub-case selector to the diagnostic text, so a log shows which branch
                ' was taken.
                ErrDetails = ErrDetails + "Read-RWay2=" & Rway2
                ' Sub-cases come in groups of four values that share one cell layout and one
                ' expected code. A value outside 1 to 12 matches no case and leaves Str02 empty.
                Select Case Rway2
                    Case 1, 4, 7, 10
                        ' Each step appends one character as a digit. Mid picks the position
                        ' within the trimmed cell, and Val turns it into a number that is
                        ' concatenated as text. A cell " A7C " gives "7", and a non-digit gives
                        ' "0". Ten steps build a ten-character string.
                        Str02 = Val(Mid(Trim(DataTbl01.Rows(41).Item("F2").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(41).Item("F12").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(41).Item("F27").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(8).Item("F19").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(8).Item("F49").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(8).Item("F34").ToString), 1, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(29).Item("F37").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(29).Item("F49").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(29).Item("F15").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(29).Item("F23").ToString), 1, 1))
                        ' Only an exact ten-character match sets ValidCas and reads the
                        ' three-digit module code from row 37.
                        If Str02 = "0104567126" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(37).Item("F13").ToString), 2, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(37).Item("F19").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(37).Item("F32").ToString), 3, 1))
                        End If
                    Case 2, 5, 8, 11
                        Str02 = Val(Mid(Trim(DataTbl01.Rows(21).Item("F12").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(21).Item("F27").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(21).Item("F39").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(36).Item("F13").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(36).Item("F47").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(36).Item("F15").ToString), 1, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(9).Item("F49").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(9).Item("F5").ToString), 1, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(9).Item("F35").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(9).Item("F19").ToString), 1, 1))
                        If Str02 = "0129074181" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(28).Item("F13").ToString), 2, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(28).Item("F24").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(28).Item("F44").ToString), 3, 1))
                        End If
                    ' Str02 is still empty at this point, so starting with concatenation gives the
                    ' same result as the plain assignment used in the other cases.
                    Case 3, 6, 9, 12
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(31).Item("F33").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(31).Item("F17").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(31).Item("F45").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F19").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F41").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F6").ToString), 2, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F27").ToString), 3, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F16").ToString), 1, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F39").ToString), 1, 1))
                        Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F44").ToString), 3, 1))
                        If Str02 = "0573470526" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(19).Item("F17").ToString), 2, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F47").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F35").ToString), 3, 1))
                        End If

                End Select
                ' Because each case sets ValidCas only after its own comparison succeeds, the
                ' extra check against the three codes repeats that condition.
                If ValidCas = True And (Str02 = "0104567126" Or Str02 = "0129074181" Or Str02 = "0573470526") Then
                    ' Maps the three-digit code to module names. Some names appear under more than
                    ' one code, and an unlisted code adds nothing, so an empty list is returned.
                    If Str03 = "257" Then
                        RetQryList.Add("stock01")
                    ElseIf Str03 = "917" Then
                        RetQryList.Add("stock01")
                        RetQryList.Add("Customerse01")
                    ElseIf Str03 = "351" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("stock01")
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "671" Then
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "573" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "419" Then
                        RetQryList.Add("Accounts01")
                    ElseIf Str03 = "111" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("stock01")
                    Else

                    End If
                End If
            ElseIf Rway1 = 2 Then
                ' The same count calculation as in branch 1, but it uses row 31, column F17 and a
                ' divisor of 39. For example, "117" gives 3.
                TsmCount = Val(Mid(Trim(DataTbl01.Rows(31).Item("F17").ToString), 1, 3)) / 39
                ErrDetails = ErrDetails + "Read-RWay2=" & Rway2

                ' In branch 2 the ten-digit string is always built from the same cells in rows 18,
                ' 39 and 7, before the sub-case is chosen. Only the expected code and the row that
                ' holds the module code change with Rway2.
                Str02 = Val(Mid(Trim(DataTbl01.Rows(18).Item("F2").ToString), 1, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(18).Item("F12").ToString), 3, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(18).Item("F27").ToString), 2, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(39).Item("F19").ToString), 2, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(39).Item("F49").ToString), 3, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(39).Item("F34").ToString), 2, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(7).Item("F37").ToString), 2, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(7).Item("F49").ToString), 1, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(7).Item("F15").ToString), 3, 1))
                Str02 = Str02 & Val(Mid(Trim(DataTbl01.Rows(7).Item("F23").ToString), 2, 1))
                ' Each sub-case compares with its own code. The module code is always read from
                ' columns F37, F13 and F21, but from a different row in each sub-case.
                Select Case Rway2
                    Case 1
                        If Str02 = "0129074181" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(21).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(21).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(21).Item("F21").ToString), 3, 1))
                        End If
                    Case 2
                        If Str02 = "0591014691" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(11).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(11).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(11).Item("F21").ToString), 3, 1))
                        End If
                    Case 3, 10
                        If Str02 = "0554418812" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(47).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(47).Item("F21").ToString), 3, 1))
                        End If
                    Case 4, 11
                        If Str02 = "0573481127" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(5).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(5).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(5).Item("F21").ToString), 3, 1))
                        End If
                    Case 5, 12
                        If Str02 = "7180519882" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(19).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(19).Item("F21").ToString), 3, 1))
                        End If
                    Case 6
                        If Str02 = "4280220135" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(48).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(48).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(48).Item("F21").ToString), 3, 1))
                        End If
                    Case 7
                        If Str02 = "1041219786" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(4).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(4).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(4).Item("F21").ToString), 3, 1))
                        End If
                    Case 8
                        If Str02 = "2290819847" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(43).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(43).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(43).Item("F21").ToString), 3, 1))
                        End If
                    Case 9
                        If Str02 = "3100720109" Then
                            ValidCas = True
                            Str03 = Val(Mid(Trim(DataTbl01.Rows(17).Item("F37").ToString), 1, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(17).Item("F13").ToString), 3, 1))
                            Str03 = Str03 & Val(Mid(Trim(DataTbl01.Rows(17).Item("F21").ToString), 3, 1))
                        End If
                End Select
                ' Lists every code that branch 2 accepts. Keep it in step with the Case blocks
                ' above when a code is added or changed.
                If ValidCas = True And (Str02 = "0129074181" Or Str02 = "0591014691" Or Str02 = "0554418812" Or Str02 = "0573481127" Or Str02 = "7180519882" Or Str02 = "4280220135" Or Str02 = "1041219786" Or Str02 = "2290819847" Or Str02 = "3100720109") Then
                    ' Branch 2 uses its own set of three-digit codes. "671" means Customers in
                    ' branch 1 but Accounts01 here, so the two mapping blocks cannot be merged.
                    If Str03 = "573" Then
                        RetQryList.Add("stock01")
                    ElseIf Str03 = "194" Then
                        RetQryList.Add("stock01")
                        RetQryList.Add("Customerse01")
                    ElseIf Str03 = "734" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("stock01")
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "491" Then
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "957" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("Customers")
                    ElseIf Str03 = "671" Then
                        RetQryList.Add("Accounts01")
                    ElseIf Str03 = "715" Then
                        RetQryList.Add("Accounts01")
                        RetQryList.Add("stock01")
                    Else

                    End If
                End If
            End If
        End If
        ' Records the module code read, or an empty string when no code matched.
        ErrDetails = ErrDetails + vbCrLf + "AtvCorNO=" + Str03
        ' This cleanup runs only on the normal path. The early exits above leave before reaching
        ' it.
        oleDBDataAdapter1.Dispose()
        DataTbl01.Clear()
        Con1.Close()
        ' Returns the list, which is empty unless both the ten-digit code and the three-digit
        ' module code matched.
        Return RetQryList
    End Function
End Class
