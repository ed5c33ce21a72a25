<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form98
    Inherits Form27

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Form98
        '
        Me.Name = "Form98"
        Me.ResumeLayout(False)

    End Sub
End Class
