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

Partial Public Class Form28
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing here raises FormClosed, so the return to the home page happens in Ftree_FormClosed
    ''' and not in this handler.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' This runs for every close of the form, whether from BtnExit or from the window itself.
    ''' </summary>
    Private Sub Ftree_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any error while returning to the home page is logged here and not rethrown, so
            ' closing the form always completes.
            Call HomePageShow()
        Catch ex As Exception
            ' Declared as Object, st is late-bound, but ToString still gives the same trace text
            ' as the typed StackTrace in the other handlers.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
