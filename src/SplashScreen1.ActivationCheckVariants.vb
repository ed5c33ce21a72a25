' Two private checks read every row of the Curr table, ordered by Dnum, through OleDb into a
' DataTable. They decide from scattered single characters in fixed cells whether an activation
' matches. Row 34 supplies two selector digits. Only when the first is 1 does the second pick one
' of three recipes, which gather ten characters from fixed rows and columns into a digit string
' and compare it with an expected constant. Both return a boxed Boolean after a completed check,
' or Nothing when a selector cell is malformed or any read throws, and they differ only in an
' extra confirming test before cleanup in the first.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing
Imports ADODB
Imports System.Reflection
Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the activation state as Object: True or False after a full check, or Nothing when it
    ''' leaves through line1 or the Catch block. Reaching End Function without a Return yields the
    ''' default Object value.
    ''' </summary>
    Private Function ACCReadActivation_X01() As Object

        Try


            Dim activated As Boolean = False
            Dim productCheck As Integer = 0
            Dim activationFlag As Boolean = False
            Dim ProductCode As Integer = 0
            Dim ProductCode1 As Integer = 0
            Dim tsmd As String = ""
            Dim UserName22 As String = ""
            Dim storeConnection As New OleDb.OleDbConnection
            Dim storeAdapter As New OleDb.OleDbDataAdapter

            Dim storeTable As New DataTable
            ' Each call builds its own connection from the shared Module1.SqlProviderStr. Fill
            ' opens and closes a closed connection itself, so no explicit Open is needed.
            storeConnection = New OleDb.OleDbConnection(Module1.SqlProviderStr)
            storeAdapter = New OleDb.OleDbDataAdapter("Select * From Curr Order BY Dnum ASC ", storeConnection)
            storeTable = New DataTable("CustTbl")
            ' Rows are addressed by position, so the result depends on the Dnum ordering. A
            ' Rows(n) index at or beyond the row count throws, which ends in the Catch block.
            storeAdapter.Fill(storeTable)
            Dim limitActivation As String = ""
            ' An empty table skips every read and returns False.
            If storeTable.Rows.Count > 0 Then


                ' The first selector must be exactly three characters after trimming, and its
                ' middle character becomes ProductCode. For example, ' x1y ' trims to 'x1y' and
                ' gives 1. A non-digit middle character gives 0 through Val.
                If Trim(storeTable.Rows(34).Item("F39").ToString) <> "" Then
                    If Len(Trim(storeTable.Rows(34).Item("F39").ToString)) = 3 Then
                        ProductCode = Val(Mid(Trim(storeTable.Rows(34).Item("F39").ToString), 2, 1))
                    Else
                        tsmd = "Error : 1003"
                        ' Early exits jump straight to line1, past cleanup and the Return, so the
                        ' caller gets Nothing rather than False.
                        GoTo line1
                    End If
                Else
                    tsmd = "Error : 1002"
                    GoTo line1
                End If
                ' The second selector follows the same three-character rule and chooses the
                ' recipe. Values other than 1, 2 or 3 match no case and leave activated False.
                If Trim(storeTable.Rows(34).Item("F18").ToString) <> "" Then
                    If Len(Trim(storeTable.Rows(34).Item("F18").ToString)) = 3 Then
                        ProductCode1 = Val(Mid(Trim(storeTable.Rows(34).Item("F18").ToString), 2, 1))
                    Else
                        tsmd = "Error : 10004"
                        GoTo line1
                    End If
                Else
                    tsmd = "Error : 10005"
                    GoTo line1
                End If

                ' Any ProductCode other than 1 skips the recipes and returns False.
                If ProductCode = 1 Then
                    ' Val reads the leading number of the first three characters, and the quotient
                    ' is converted implicitly to Integer with banker's rounding. For example,
                    ' '470' gives 470 / 47 = 10, while '100' gives 2.127..., stored as 2.
                    productCheck = Val(Mid(Trim(storeTable.Rows(29).Item("F3").ToString), 1, 3)) / 47

                    Select Case ProductCode1
                        Case 1
                            ' Each step takes one character from a fixed cell by 1-based position,
                            ' turns it into a number with Val and appends its text, so each step
                            ' adds one digit. A '5' adds 5, while a letter, a blank or a cell too
                            ' short for the position adds 0.
                            UserName22 = Val(Mid(Trim(storeTable.Rows(41).Item("F2").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(41).Item("F12").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(41).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F19").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F34").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F37").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F15").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F23").ToString), 1, 1))
                            ' The ten gathered digits must equal the constant in full and in order
                            ' for this recipe to set activated.
                            If UserName22 = "0104567126" Then activated = True
                        ' Recipe 2 reads ten other cells from rows 21, 36 and 9 with the same
                        ' one-digit rule.
                        Case 2
                            UserName22 = Val(Mid(Trim(storeTable.Rows(21).Item("F12").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(21).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(21).Item("F39").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F13").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F47").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F15").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F5").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F35").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F19").ToString), 1, 1))
                            If UserName22 = "0129074181" Then activated = True
                        Case 3
                            ' Recipe 3 appends from the start instead of assigning first. This
                            ' gives the same string because UserName22 is still empty when only
                            ' one case runs.
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F33").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F17").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F45").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F19").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F41").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F6").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F16").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F39").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F44").ToString), 3, 1))
                            If UserName22 = "0573470526" Then activated = True
                    End Select
                End If
            End If

            ' This test requires activated to be True already, so it can keep a True result but
            ' never turns False into True.
            If activated = True And (UserName22 = "0104567126" Or UserName22 = "012974181" Or UserName22 = "0573470526") Then activated = True
            ' Cleanup runs only on the normal path; early exits and exceptions skip it.
            storeAdapter.Dispose()
            storeTable.Clear()
            storeConnection.Close()
            Return activated
      Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Logs through ERROR_CODE with the error text, 'form caption:method name', the error
            ' number and the tail of the stack trace after its last 'e'. With file information
            ' present, that tail is normally the line number following ':line'. Execution then
            ' falls through to line1.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
      End Try

' Reached by every early exit and after the Catch block, with no value assigned.
line1:
    End Function
    ''' <summary>
    ''' Runs the same check as ACCReadActivation_X01 with the same return contract (True, False or
    ''' Nothing), without its extra confirming test before cleanup.
    ''' </summary>
    Private Function ACCReadActivation001() As Object

        Try


            Dim activated As Boolean = False
            Dim productCheck As Integer = 0
            Dim activationFlag As Boolean = False
            Dim ProductCode As Integer = 0
            Dim ProductCode1 As Integer = 0
            Dim tsmd As String = ""
            Dim UserName22 As String = ""
            Dim storeConnection As New OleDb.OleDbConnection
            Dim storeAdapter As New OleDb.OleDbDataAdapter

            Dim storeTable As New DataTable
            storeConnection = New OleDb.OleDbConnection(Module1.SqlProviderStr)
            storeAdapter = New OleDb.OleDbDataAdapter("Select * From Curr Order BY Dnum ASC ", storeConnection)
            storeTable = New DataTable("CustTbl")
            storeAdapter.Fill(storeTable)
            Dim limitActivation As String = ""
            If storeTable.Rows.Count > 0 Then


                ' Row 34 is the first positional read, so a table with at least one but fewer than
                ' 35 rows throws here and is logged instead of returning False.
                If Trim(storeTable.Rows(34).Item("F39").ToString) <> "" Then
                    If Len(Trim(storeTable.Rows(34).Item("F39").ToString)) = 3 Then
                        ProductCode = Val(Mid(Trim(storeTable.Rows(34).Item("F39").ToString), 2, 1))
                    Else
                        tsmd = "Error : 1003"
                        GoTo line1
                    End If
                Else
                    tsmd = "Error : 1002"
                    GoTo line1
                End If
                If Trim(storeTable.Rows(34).Item("F18").ToString) <> "" Then
                    If Len(Trim(storeTable.Rows(34).Item("F18").ToString)) = 3 Then
                        ProductCode1 = Val(Mid(Trim(storeTable.Rows(34).Item("F18").ToString), 2, 1))
                    Else
                        tsmd = "Error : 10004"
                        GoTo line1
                    End If
                Else
                    tsmd = "Error : 10005"
                    GoTo line1
                End If

                ' The second selector is validated even when this gate fails, so a malformed F18
                ' still returns Nothing although ProductCode is not 1.
                If ProductCode = 1 Then
                    productCheck = Val(Mid(Trim(storeTable.Rows(29).Item("F3").ToString), 1, 3)) / 47

                    Select Case ProductCode1
                        Case 1
                            ' Recipe 1 draws from rows 41, 8 and 29. Changing a row, column or
                            ' position changes which digit lands at that place in the string.
                            UserName22 = Val(Mid(Trim(storeTable.Rows(41).Item("F2").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(41).Item("F12").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(41).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F19").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(8).Item("F34").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F37").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F15").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(29).Item("F23").ToString), 1, 1))
                            If UserName22 = "0104567126" Then activated = True
                        Case 2
                            UserName22 = Val(Mid(Trim(storeTable.Rows(21).Item("F12").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(21).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(21).Item("F39").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F13").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F47").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(36).Item("F15").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F49").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F5").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F35").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(9).Item("F19").ToString), 1, 1))
                            If UserName22 = "0129074181" Then activated = True
                        Case 3
                            ' Recipe 3 draws from rows 31, 19 and 47. Row 47 is the highest index
                            ' either function reads, so this recipe needs at least 48 rows.
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F33").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F17").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(31).Item("F45").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F19").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F41").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(19).Item("F6").ToString), 2, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F27").ToString), 3, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F16").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F39").ToString), 1, 1))
                            UserName22 = (UserName22) & Val(Mid(Trim(storeTable.Rows(47).Item("F44").ToString), 3, 1))
                            If UserName22 = "0573470526" Then activated = True
                    End Select
                End If
            End If


            ' Disposing the adapter and clearing the table release the loaded rows. Close has
            ' nothing left to do because Fill already closed the connection it opened.
            storeAdapter.Dispose()
            storeTable.Clear()
            storeConnection.Close()

            ' The Boolean is boxed into Object, so callers that test for True also have to allow
            ' for Nothing from the other exits.
            Return activated


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The method name is taken at run time, so the log names this function rather than the
            ' first.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

' Shared end for early exits and handled exceptions, returning Nothing.
line1:
    End Function
End Class
