Imports Microsoft
Imports System
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows
Imports System.Windows.Forms
Imports System.Math
Imports System.Security
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports ADODB
Imports MoveResizeControl

Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Close raises the form's closing events, so the FormClosed handler below also runs when the
    ''' form is left by this button.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form has closed, however it was closed, and calls HomePageShow, so the home
    ''' page comes back whichever way the user leaves.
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

End Class
