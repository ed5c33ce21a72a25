' Partial Windows Forms class holding designer-declared controls and form-level fields; WithEvents
' lets the class handle these controls' events through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RdQnt As System.Windows.Forms.RadioButton
    Friend WithEvents BtnBarcodeItm As System.Windows.Forms.Button
    Friend WithEvents BtnRowDel As System.Windows.Forms.Button

    Dim iCol As Integer
    Dim iRow As Integer
    ''' <summary>
    ''' The list is not created in this declaration, so it stays Nothing until something assigns it.
    ''' </summary>
    Dim c1_10_MaxLen As List(Of Integer)

    Dim datafrom As String
    Dim dataInto As String
    Dim worker As MoveResizeControl.controlHandler
    Dim rc As ResizeableControl

End Class
