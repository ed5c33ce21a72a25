<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls visible across the assembly, and WithEvents lets any procedure
    ''' with a Handles clause on one of them receive its events; assigning a new control to the
    ''' field moves that handling to the new control.
    ''' </summary>
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' A PowerPacks RectangleShape must be hosted by a ShapeContainer, such as ShapeContainer1, to
    ''' be drawn on the form.
    ''' </summary>
    Friend WithEvents Rect1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Btndelphoto As System.Windows.Forms.Button
    Friend WithEvents OpenD1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' The print and preview buttons form five pairs numbered 01 to 05, with one print button and
    ''' one preview button for each number.
    ''' </summary>
    Friend WithEvents BtnPrnt01 As System.Windows.Forms.Button
    Friend WithEvents BtnPrvw01 As System.Windows.Forms.Button
    Friend WithEvents BtnPrvw05 As System.Windows.Forms.Button
    Friend WithEvents BtnPrnt05 As System.Windows.Forms.Button
    Friend WithEvents BtnPrvw04 As System.Windows.Forms.Button
    Friend WithEvents BtnPrnt04 As System.Windows.Forms.Button
    Friend WithEvents BtnPrvw03 As System.Windows.Forms.Button
    Friend WithEvents BtnPrnt03 As System.Windows.Forms.Button
    Friend WithEvents BtnPrvw02 As System.Windows.Forms.Button
    Friend WithEvents BtnPrnt02 As System.Windows.Forms.Button
    Friend WithEvents PD2 As System.Windows.Forms.PrintDialog
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' An empty ComboBox reports SelectedIndex -1 and SelectedItem Nothing until an item is chosen.
    ''' </summary>
    Friend WithEvents CmbBrcList As System.Windows.Forms.ComboBox
    Friend WithEvents LblCat01ID As System.Windows.Forms.Label
    Friend WithEvents LblCat01Name As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares a Private field. The Integer fields below start at 0, the
    ''' Boolean fields at False and the object fields at Nothing until code assigns them.
    ''' </summary>
    Dim LASTROW As Integer
    Dim PREVIEWROW As Integer
    Dim searchopenstat As Boolean
    Dim worker As MoveResizeControl.controlHandler
    Dim rc93 As ResizeableControl
End Class
