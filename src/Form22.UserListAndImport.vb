Imports System.Data.OleDb

Partial Public Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads this screen's messages: the TASK '900' rows of its design table DesEst, in IndxNO
    ''' order, so item n is the n-th message in the user's language.
    ''' </summary>
    Private Sub msges()
        Try
            MSGS_User = GFilListStrngForMsgs(DES_PATH & "\DesEst.MDB", " DesEst", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesEst WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The users (their general rows in UserValdty: ftype, code and bran '0', as the users
    ''' screen keeps them) in the user list and in the list of users to copy from; the number
    ''' is each entry's value.
    ''' </summary>
    Private Sub FIL_Users_LIST()
        Try
            Dim Sqlconn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT Distinct USERNO , USERNAME FROM UserValdty WHERE FTYPE = '0' And CODE = '0' And BRAN = '0' ORDER BY USERNO", Sqlconn)
            Dim dt As New DataTable("UsersTbl")
            da.Fill(dt)
            CmbName.DataSource = Nothing
            CmbName.DisplayMember = "USERNAME"
            CmbName.ValueMember = "USERNO"
            CmbName.DataSource = dt
            CmbName.Text = ""
            CmbImpUser.DataSource = Nothing
            CmbImpUser.DisplayMember = "USERNAME"
            CmbImpUser.ValueMember = "USERNO"
            CmbImpUser.DataSource = dt.Copy
            CmbImpUser.Text = ""
            da.Dispose() : Sqlconn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' English layout (LANG 1): every control reads left to right.
    ''' </summary>
    Private Sub EngDes()
        Try
            If LANG = 1 Then
                Dim l As List(Of Control) = FindAllChildren(Me)
                For i As Integer = 0 To l.Count - 1
                    l(i).RightToLeft = RightToLeft.No
                Next
                Me.RightToLeft = RightToLeft.No
                TabCtrl00.RightToLeftLayout = False
                TabCtr05.RightToLeftLayout = False
                TabCtrl06.RightToLeftLayout = False
                TabCtrl07.RightToLeftLayout = False
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the user's general (control) permissions on the GRB4 tabs: the UserValdty row
    ''' with ftype, code and bran '0', the row SAVEE writes for BtnSave00.
    ''' </summary>
    Private Sub ImportPData()
        LoadUserChecks(TabCtrl00, "0", "0", "0", False)
    End Sub

    ''' <summary>
    ''' Shows the user's permissions for the site chosen in the tree on its panel, keyed as SAVEE
    ''' writes them: GRB5 (accounting) ftype '0' with code and bran the branch, GRB6
    ''' (warehouses) ftype '4' and GRB7 (workshops) ftype '5' with code the site and bran the
    ''' branch.
    ''' </summary>
    Private Sub IMPORTDATA()
        If GRB5.Visible = True Then
            LoadUserChecks(TabCtr05, "0", Trim(LblBrnNo.Text), Trim(LblBrnNo.Text), True)
        ElseIf GRB6.Visible = True Then
            LoadUserChecks(TabCtrl06, "4", Trim(LblInfo05.Text), Trim(LblBrnNo.Text), True)
        ElseIf GRB7.Visible = True Then
            LoadUserChecks(TabCtrl07, "5", Trim(LblInfo05.Text), Trim(LblBrnNo.Text), True)
        End If
    End Sub

    ''' <summary>
    ''' Ticks each check box on the tab pages from its column of the user's UserValdty row; the
    ''' column is the box name without its fourth character, as SAVEE names it. With no row all
    ''' boxes are cleared. SkipQ leaves out the "ChkQ" boxes, which SAVEE does not store there.
    ''' </summary>
    Private Sub LoadUserChecks(ByVal TTab As TabControl, ByVal TFtype As String, ByVal TCode As String, ByVal TBran As String, ByVal SkipQ As Boolean)
        Try
            Dim Sqlconn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT * FROM UserValdty where userno = ? And ftype = ? And code = ? And bran = ? ", Sqlconn)
            da.SelectCommand.Parameters.AddWithValue("@userno", Trim(LblGetUserNo.Text))
            da.SelectCommand.Parameters.AddWithValue("@ftype", TFtype)
            da.SelectCommand.Parameters.AddWithValue("@code", TCode)
            da.SelectCommand.Parameters.AddWithValue("@bran", TBran)
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            For Each ctrl1 As TabPage In TTab.Controls
                For Each ctrl2 As Control In ctrl1.Controls
                    If TypeOf ctrl2 Is CheckBox Then
                        If SkipQ And Trim(Microsoft.VisualBasic.Left(ctrl2.Name, 4)) = "ChkQ" Then Continue For
                        Dim ColName As String = Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                        Dim Val1 As Boolean = False
                        If dt.Rows.Count > 0 AndAlso dt.Columns.Contains(ColName) Then
                            Val1 = (Val(dt.Rows(0).Item(ColName).ToString) <> 0 Or dt.Rows(0).Item(ColName).ToString = "True")
                        End If
                        DirectCast(ctrl2, CheckBox).Checked = Val1
                    End If
                Next
            Next
            dt.Dispose() : da.Dispose() : Sqlconn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
