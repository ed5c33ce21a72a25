' Handles clicks on the form itself with an empty handler, so clicking the form triggers no
' action.
Imports System.Data.OleDb
Imports BasObj = WINAPP.BasObj
Imports BasDoc = WINAPP.BasDoc
Imports System.Drawing.Drawing2D

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    Private Sub Form79_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub
End Class
