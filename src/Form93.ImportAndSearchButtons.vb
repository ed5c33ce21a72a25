Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form27 with list code 1811.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 1811
            ' Form2701list carries this form's Tag to Form27.
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            ' The MDI parent takes no input while Form27 is open.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            ' Any failure here is passed to ERROR_CODE with the form caption and method name.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 1810 here and
            ' 1811 for import.
            Form27list = 1810
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
