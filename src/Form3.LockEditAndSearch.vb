' Switches the account boxes of the accounts tree between locked and open, moves the tree
' selection by search, and starts editing the selected account. NodSearch walks the flat list of
' nodes and remembers its last hit in EndSearchIndex. BDN and BUP continue from that hit, while
' each change to TxtSearch starts over from the first node. BtnEdit_Click sets STAT to 3, opens
' the name boxes and disables the tree. Each handler reports its failures through ERROR_CODE.
Imports ADODB
Imports System.Data.OleDb
Imports MoveResizeControl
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

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also locks the two parent boxes, which UNLOCKED leaves read-only; BtnNew fills them from the
    ''' tree.
    ''' </summary>
    Private Sub LOCKED()
        Me.Txtaccno.ReadOnly = True
        Me.Txtaccar.ReadOnly = True
        Me.Txtaccen.ReadOnly = True
        Me.Txtparaccno.ReadOnly = True
        Me.Txtparaccname.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Selects the first node, going from StartSearch toward the end (SStep 1) or toward index 0
    ''' (SStep -1), whose code (Name, when CmbSelectCase is 0) or shown text contains the trimmed
    ''' search text, case-sensitively. Selecting it raises AfterSelect, which loads the account
    ''' through NODE_DATA. With no match, the selection and EndSearchIndex stay as they were.
    ''' </summary>
    Private Sub NodSearch(StartSearch As Integer, SStep As Integer)
        Try
            If Trim(TxtSearch.Text) = "" Then Exit Sub
            Dim oNodes As List(Of TreeNode)
            oNodes = GetAllNodes()
            Dim oList As String = ""

            Dim EndI As Integer = oNodes.Count - 1

            ' Going backwards the loop ends at 0, so a start of -1 (BUP on the first node) runs no
            ' pass at all.
            If SStep = -1 Then
                EndI = 0
            End If

            For i = StartSearch To EndI Step SStep

                oList = oNodes(i).Text
                If CmbSelectCase.SelectedIndex = 0 Then
                    oList = oNodes(i).Name

                End If

                If Trim(oList).Contains(Trim(TxtSearch.Text)) Then
                    TrV1.SelectedNode = oNodes(i)
                    EndSearchIndex = i
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' ERROR_CODE gets the caption, the method name and the trace text after its last "e".
            ' For a trace ending in ":line N", that text is N.
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub BDN_Click(sender As Object, e As EventArgs) Handles BDN.Click
        Try
            ' With codes 1, 101 and 102 and the search "10", typing selects 101 (index 1). BDN
            ' then finds 102, and a further BDN starts at 3, past the end, and changes nothing.
            NodSearch(EndSearchIndex + 1, 1)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub BUP_Click(sender As Object, e As EventArgs) Handles BUP.Click
        Try

            NodSearch(EndSearchIndex - 1, -1)

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub UNLOCKED()
        Me.Txtaccno.ReadOnly = False
        Me.Txtaccar.ReadOnly = False
        Me.Txtaccen.ReadOnly = False
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Try


            STAT = 3
            UNLOCKED()
            ' The account's code stays fixed while it is edited; only the two name boxes open.
            Txtaccno.ReadOnly = True

            Dim conn As New OleDbConnection()
            conn = New OleDbConnection(SqlProviderStr)
            conn.Open()
            Dim da As New OleDbDataAdapter()
            Dim dt As New DataTable()
            ' Rows in Archives<Brn_NO> whose DCODE2 is this code decide GBR3: any such row
            ' disables it, and none enables it.
            da = New OleDbDataAdapter("SELECT DCODE2 , DSECONDRY from Archives" & Brn_NO & " WHERE DCODE2 = ? ", conn)
            da.SelectCommand.Parameters.AddWithValue("@DCODE2", Trim(Txtaccno.Text))
            dt = New DataTable("Cust5109bl")

            da.Fill(dt)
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
            If BtnNew.Enabled = True Then
                BtnNew.Enabled = False
            End If
            If BtnSave.Enabled = False Then
                BtnSave.Enabled = True
            End If

            ' The tree is disabled so the selection cannot move during the edit, as BtnRoot and
            ' BtnNew also do.
            TrV1.Enabled = False
            ' oldacc1 keeps the debit opening balance as it stood when editing began, formatted to
            ' DECIMAL_NO places.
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

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged

        Try

            NodSearch(0, 1)

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
