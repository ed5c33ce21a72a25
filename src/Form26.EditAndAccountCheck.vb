' Lets an existing record be edited and checks a newly typed number in Txtaccno against costCOD
' before it is accepted. BtnEdit_Click moves STAT to 3, makes the two name boxes writable while
' the number stays fixed, and uses the branch's Archives table to decide whether GBR3 may be
' changed. The number box's LostFocus runs DUPLICATE_BrnNo only while STAT is 1 or 2, so a number
' already under edit is not checked again. Enter acts as Tab, and closing the form calls
' HomePageShow.
Imports ADODB
Imports System.Data.OleDb
Imports System.Diagnostics.CodeAnalysis
Imports System.IO
Imports Microsoft
Imports System
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Forms
Imports System.Math
Imports System.Security
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports MoveResizeControl

Partial Public Class Form26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the number box and the two name boxes writable; BtnEdit_Click locks the number again
    ''' straight after calling this.
    ''' </summary>
    Private Sub UNLOCKED()
        Me.Txtaccno.ReadOnly = False
        Me.Txtaccar.ReadOnly = False
        Me.Txtaccen.ReadOnly = False
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Try


            ' STAT 3 marks edit mode; Txtaccno_LostFocus skips its duplicate check in this state.
            STAT = 3
            UNLOCKED()
            ' The number is the key the other tables match on (DCODE2, DCODE1), so only the names
            ' can change in edit.
            Txtaccno.ReadOnly = True

            Dim conn As New OleDbConnection()
            conn = New OleDbConnection(SqlProviderStr)
            conn.Open()
            Dim da As New OleDbDataAdapter()
            Dim dt As New DataTable()
            ' Looks for rows in this branch's Archives table whose DCODE2 is this number; Brn_NO
            ' is appended to pick the branch's table.
            da = New OleDbDataAdapter("SELECT DCODE2 , DSECONDRY from Archives" & Brn_NO & " WHERE DCODE2 = ? ", conn)
            da.SelectCommand.Parameters.AddWithValue("@DCODE2", Trim(Txtaccno.Text))
            dt = New DataTable("Cust5109bl")

            da.Fill(dt)
            ' If the number is referenced there, GBR3 is disabled for the edit; if not, GBR3 is
            ' enabled.
            If dt.Rows.Count > 0 Then
                If GBR3.Enabled = True Then
                    GBR3.Enabled = False
                End If
            Else
                If GBR3.Enabled = False Then
                    GBR3.Enabled = True
                End If
            End If
            dt.Clear()
            da.Dispose()
            conn.Close()
            ' During an edit New is turned off and Save on, so the edit can only end by saving or
            ' by another mode button.
            If BtnNew.Enabled = True Then
                BtnNew.Enabled = False
            End If
            If BtnSave.Enabled = False Then
                BtnSave.Enabled = True
            End If

            ' The tree is disabled so a different record cannot be picked while this one is being
            ' edited.
            TrV1.Enabled = False
            ' Keeps the opening balance as it stood before the edit, rounded to DECIMAL_NO places.
            oldacc1 = FormatNumber(TxtOpBDb.Text, DECIMAL_NO)

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Whatever way the form closes, the home page is shown again.
    ''' </summary>
    Private Sub Ftree_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            HomePageShow()
       
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim CKRT As Integer
        ' Enter moves focus as Tab does; every other key is left alone.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Warns when Txtaccno's trimmed text already exists as DCODE1 in costCOD, then selects the
    ''' whole number so it can be retyped; the value in the box itself is left unchanged.
    ''' </summary>
    Private Sub DUPLICATE_BrnNo()
        Dim Baran As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        Dim cmd As New ADODB.Command
        ' The number is passed as a 255-character wide-string parameter, not pasted into the SQL
        ' text.
        cmd.CommandText = "SELECT * FROM costCOD WHERE DCODE1 = ? "
        cmd.Parameters.Append(cmd.CreateParameter("DCODE1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Txtaccno.Text)))
        With rs
            .Open(cmd, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            ' BOF and EOF both true means the recordset is empty, so the number is free and
            ' nothing happens.
            If .BOF And .EOF Then
            Else
                MsgBox(MSGS_FTRE(1), MsgBoxStyle.Critical, MSGS_FTRE(13))
                Txtaccno.SelectionStart = 0
                Txtaccno.SelectionLength = Len(Txtaccno.Text)
                Txtaccno.Select()
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub Txtaccno_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtaccno.LostFocus
        ' The check runs only in STAT 1 or 2; in the STAT 3 that BtnEdit sets, the number is
        ' read-only.
        If STAT = 2 Or STAT = 1 Then
            DUPLICATE_BrnNo()
        End If
    End Sub

End Class
