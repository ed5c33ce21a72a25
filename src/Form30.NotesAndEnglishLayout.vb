' Keeps a per-user notes grid and sets the form's English layout. LoadNotes reads the current
' USERNO's UserJobs rows into DGV1 with columns for registration date, description, implementation
' date and attachment path. Clicking a row opens its attachment, and Button3_Click deletes the
' selected note from both the table and the grid, matching on the description text. LoadNotes and
' the click handlers send exceptions to ERROR_CODE with the form caption and method name, while
' EngDes relabels tabs and turns off right-to-left layout when LANG is 1.
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports adodb
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.io

Imports System.Windows.Forms
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.Reflection
Imports System.Diagnostics.Process
Imports System.Net.Mail
Imports System.ComponentModel
Imports Zen.Barcode.CodeQrBarcodeDraw
Imports Zen.Barcode.Rendering
Imports System.Math


Partial Class Form30
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends one grid row per matching record and returns no value; the grid isn't cleared first,
    ''' so repeated calls add to the rows already shown.
    ''' </summary>
    Private Function LoadNotes()
        Try

            Dim REGDAT As Date
            Dim DESC As String
            Dim IMPDATE As Date
            Dim ATTACH As String
            DESC = ""
            ATTACH = ""

            Dim CONN As New OleDbConnection()
            Dim DA As New OleDbDataAdapter
            Dim DT As New DataTable
            CONN = New OleDbConnection(SqlProviderStr)
            Dim SSQL As String
            SSQL = "SELECT * FROM UserJobs Where UserNo = ? "
            DA = New OleDbDataAdapter(SSQL, CONN)
            ' OLE DB parameters are positional, so the "?" name is only a placeholder; the user
            ' number is passed as text.
            DA.SelectCommand.Parameters.AddWithValue("?", CStr(USERNO))
            DT = New DataTable("CustTbl")
            ' Fill opens and closes the connection itself because the connection starts closed.
            DA.Fill(DT)
            If DT.Rows.Count > 0 Then

                ' The description is kept across rows, so a blank description shows the previous
                ' row's value. A blank date shows Date's default value.
                For I = 0 To DT.Rows.Count - 1
                    REGDAT = Nothing
                    IMPDATE = Nothing
                    ATTACH = ""
                    If Trim(DT.Rows(I).Item("RegDate").ToString) <> "" Then
                        REGDAT = FormatDateTime(DT.Rows(I).Item("RegDate"), DateFormat.ShortDate)
                    End If
                    If Trim(DT.Rows(I).Item("JobDesc").ToString) <> "" Then
                        DESC = DT.Rows(I).Item("JobDesc")
                    End If
                    If Trim(DT.Rows(I).Item("ImpltDate").ToString) <> "" Then
                        IMPDATE = FormatDateTime(DT.Rows(I).Item("ImpltDate"), DateFormat.ShortDate)
                    End If

                    If Trim(DT.Rows(I).Item("Attach").ToString) <> "" Then
                        ATTACH = DT.Rows(I).Item("Attach")
                    End If
                    ' The click and delete handlers rely on this column order: Cells(1) holds the
                    ' description and Cells(3) the attachment path.
                    DGV1.Rows.Add(FormatDateTime(REGDAT, DateFormat.ShortDate), DESC, FormatDateTime(IMPDATE, DateFormat.ShortDate), ATTACH)
                Next
            End If
            DT.Clear()
            DA.Dispose()
            CONN.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & ERR.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", ERR.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Function
    Private Sub DGV1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try

            If (DGV1).GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                Dim DFile As String

                ' A blank path or a path to a file that doesn't exist fails File.Exists, so
                ' nothing is launched.
                DFile = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value)
                If File.Exists(DFile) = True Then
                    ' Process.Start with a file path opens the file in the program associated with
                    ' its type.
                    Process.Start(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value))
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & ERR.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", ERR.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        'delete
        Try

            ' With one row or fewer, nothing is deleted.
            If DGV1.RowCount > 1 Then
                If (DGV1).GetCellCount(DataGridViewElementStates.Selected) > 0 Then

                    ' Deletes the logged-in user's UserJobs rows whose JobDesc matches, as LoadNotes
                    ' lists only that user's notes. Single quotes are doubled so a description
                    ' containing one stays inside the SQL literal.
                    GeneralOleDbCommand("DELETE * FROM UserJobs Where UserNo = " & USERNO & " And JobDesc = '" & Replace(Trim(DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(1).Value), "'", "''") & "'", 0, "UserJobs", "")

                    ' Removes the same first selected row whose description was used in the
                    ' DELETE, so the grid and the table stay in step.
                    DGV1.Rows.Remove(DGV1.Rows(DGV1.SelectedRows(0).Index))
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & ERR.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", ERR.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Lbl2_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Only displays the shared session values and changes none of them.
            MsgBox("Data             " & DATA_PATH & vbNewLine & "UserNo        " & USERNO & vbNewLine & "UserName  " & USERNAME & vbNewLine & "InvQntCalc  " & InvQntCalc)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & ERR.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", ERR.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Acts only when LANG is 1; for any other value the layout and captions stay as designed.
    ''' </summary>
    Private Sub EngDes()
        If LANG = 1 Then
            Me.RightToLeftLayout = 0
            Dim cntL As New List(Of Control)
            cntL.Clear()
            ' RightToLeftLayout only mirrors the form, so each control returned by FindAllChildren
            ' also has its own RightToLeft set to No.
            cntL = FindAllChildren(Me)
            For I As Integer = 0 To cntL.Count - 1
                cntL(I).RightToLeft = RightToLeft.No
            Next
            TabPage6.Text = "Accounts"
            TabPage7.Text = "Transactions"
            TabPage8.Text = "Report"
            TabPage1.Text = "Establised"
            TabPage2.Text = "Tools"
            TabPage3.Text = "Help"
            TabPage12.Text = "Items"
            TabPage13.Text = "Transactions"
            TabPage14.Text = "Report"


            BtnIT.Text = "Support"
        End If
    End Sub
    Private Sub TabControl1_TabIndexChanged(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs)
    End Sub

End Class
