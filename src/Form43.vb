Imports System.Runtime.InteropServices
Imports ADODB
Imports WINAPP.Module1

Imports MoveResizeControl
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these report strings starts as an empty string when the form is constructed, so
    ''' reading one before it is assigned gives "" rather than Nothing.
    ''' </summary>
    Dim FirstInveorystr As String = ""
    Dim LastInveorystr As String = ""
    Dim SalesStr As String = ""
    Dim PurStr As String = ""
    Dim DiscStr As String = ""
    Dim AddStr As String = ""
    Dim ProfitStr As String = ""
    Dim LostStr As String = ""
    Dim SalesCostStr As String = ""
    Dim CalcStr As String = ""
    Dim ProfitTotalStr As String = ""
    Dim EradatStr As String = ""
    Dim MasrofatStr As String = ""
    Dim NetProfitStr As String = ""
    ''' <summary>
    ''' Starts False for every new instance of the form.
    ''' </summary>
    Dim GetOnlyILValue As Boolean = False
    '------------------------------------------
    '---------START USING MOVE && RESIZE BUTTONS
    Private worker As MoveResizeControl.controlHandler
    '---------END OF USING MOVE && RESIZE BUTTONS
    '''--------------------------------------------------
    '''''''''' Re- Design Form At RunTime Used to change design
    ''''''''and define progress bar maximum && minmum values
    Private rc As ResizeableControl
    ''' <summary>
    ''' Starts False for every new instance of the form.
    ''' </summary>
    Dim Frm43DesStat As Boolean = False
    ''' <summary>
    ''' The list is created with the form, so it is never Nothing and can be added to without a null
    ''' check.
    ''' </summary>
    Private oList43 As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is touched, since it creates
    ''' every control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is always disposed, even if disposing the component
        ' list throws.
        Try
            ' Components are only released when disposing is True; on the finalizer path (False)
            ' they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form43))
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.PRG1 = New System.Windows.Forms.ProgressBar()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.TxtPrg = New System.Windows.Forms.TextBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.BtnIncmLst = New System.Windows.Forms.Button()
        Me.GBR4 = New System.Windows.Forms.GroupBox()
        Me.BTNDetRep = New System.Windows.Forms.Button()
        Me.BTNTrailRep = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow43TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRB1.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GBR4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.Lbl1.Location = New System.Drawing.Point(466, 23)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(328, 47)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "تقرير  : ميزان المراجــــــعة "
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PRG1
        '
        Me.PRG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PRG1.Location = New System.Drawing.Point(12, 194)
        Me.PRG1.Name = "PRG1"
        Me.PRG1.Size = New System.Drawing.Size(370, 18)
        Me.PRG1.TabIndex = 10
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.TxtPrg)
        Me.GRB1.Location = New System.Drawing.Point(12, 85)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB1.Size = New System.Drawing.Size(370, 107)
        Me.GRB1.TabIndex = 8
        Me.GRB1.TabStop = False
        '
        'TxtPrg
        '
        Me.TxtPrg.BackColor = System.Drawing.Color.LightBlue
        Me.TxtPrg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPrg.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPrg.Location = New System.Drawing.Point(14, 12)
        Me.TxtPrg.Multiline = True
        Me.TxtPrg.Name = "TxtPrg"
        Me.TxtPrg.ReadOnly = True
        Me.TxtPrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPrg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtPrg.Size = New System.Drawing.Size(350, 89)
        Me.TxtPrg.TabIndex = 10
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.BtnIncmLst)
        Me.GRB5.Location = New System.Drawing.Point(99, 49)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB5.Size = New System.Drawing.Size(234, 83)
        Me.GRB5.TabIndex = 12
        Me.GRB5.TabStop = False
        '
        'BtnIncmLst
        '
        Me.BtnIncmLst.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnIncmLst.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnIncmLst.Image = CType(resources.GetObject("BtnIncmLst.Image"), System.Drawing.Image)
        Me.BtnIncmLst.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnIncmLst.Location = New System.Drawing.Point(43, 16)
        Me.BtnIncmLst.Name = "BtnIncmLst"
        Me.BtnIncmLst.Size = New System.Drawing.Size(185, 30)
        Me.BtnIncmLst.TabIndex = 4
        Me.BtnIncmLst.Text = "قائمــة الدخــــل"
        Me.BtnIncmLst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnIncmLst.UseVisualStyleBackColor = False
        '
        'GBR4
        '
        Me.GBR4.Controls.Add(Me.BTNDetRep)
        Me.GBR4.Controls.Add(Me.BTNTrailRep)
        Me.GBR4.Location = New System.Drawing.Point(142, 1)
        Me.GBR4.Name = "GBR4"
        Me.GBR4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBR4.Size = New System.Drawing.Size(234, 83)
        Me.GBR4.TabIndex = 9
        Me.GBR4.TabStop = False
        '
        'BTNDetRep
        '
        Me.BTNDetRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BTNDetRep.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BTNDetRep.Image = CType(resources.GetObject("BTNDetRep.Image"), System.Drawing.Image)
        Me.BTNDetRep.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNDetRep.Location = New System.Drawing.Point(22, 44)
        Me.BTNDetRep.Name = "BTNDetRep"
        Me.BTNDetRep.Size = New System.Drawing.Size(185, 30)
        Me.BTNDetRep.TabIndex = 3
        Me.BTNDetRep.Text = "ميزان المراجعة التفصيلي"
        Me.BTNDetRep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNDetRep.UseVisualStyleBackColor = False
        '
        'BTNTrailRep
        '
        Me.BTNTrailRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BTNTrailRep.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BTNTrailRep.Image = CType(resources.GetObject("BTNTrailRep.Image"), System.Drawing.Image)
        Me.BTNTrailRep.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNTrailRep.Location = New System.Drawing.Point(22, 12)
        Me.BTNTrailRep.Name = "BTNTrailRep"
        Me.BTNTrailRep.Size = New System.Drawing.Size(185, 30)
        Me.BTNTrailRep.TabIndex = 1
        Me.BTNTrailRep.Text = "ميزان المراجعة الشـامل"
        Me.BTNTrailRep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNTrailRep.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 62)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "الغــاء الامــر"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MskTo)
        Me.GroupBox1.Controls.Add(Me.LblTo)
        Me.GroupBox1.Controls.Add(Me.MskFrom)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(388, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(466, 88)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2 - اختر الفترة الزمنية "
        '
        'MskTo
        '
        Me.MskTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskTo.Location = New System.Drawing.Point(76, 56)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(107, 23)
        Me.MskTo.TabIndex = 4
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(189, 60)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 3
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskFrom.Location = New System.Drawing.Point(226, 56)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(107, 23)
        Me.MskFrom.TabIndex = 2
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(337, 57)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(114, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "فترة جزئية من "
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(245, 25)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(206, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة "
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow43TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow43TSM
        '
        Me.ReDesWindow43TSM.Name = "ReDesWindow43TSM"
        Me.ReDesWindow43TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow43TSM.Text = "اعادة تصميم النافذة"
        '
        'Form43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(854, 213)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GBR4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.PRG1)
        Me.Controls.Add(Me.Lbl1)
        Me.Name = "Form43"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form43"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GBR4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' InitializeComponent creates each of these controls and adds it to the form or a group box;
    ''' WithEvents lets methods attach to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents PRG1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPrg As System.Windows.Forms.TextBox
    Friend WithEvents GBR4 As System.Windows.Forms.GroupBox
    Friend WithEvents BTNDetRep As System.Windows.Forms.Button
    Friend WithEvents BTNTrailRep As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnIncmLst As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' MskTo and MskFrom share the mask "00 /00 /0000", so eight digits fill groups of two, two and
    ''' four. Their ValidatingType is Date, so the typed text is parsed as a Date when validated.
    ''' </summary>
    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' RdInd and RdAll sit in the same GroupBox, so checking one unchecks the other.
    ''' </summary>
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The menu is built with the components container, so components.Dispose in Dispose also
    ''' releases it.
    ''' </summary>
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow43TSM As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Runs after the form has closed, whatever way it was closed.
    ''' </summary>
    Private Sub Form43_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any failure in HomePageShow is caught and logged, so it never escapes the FormClosed
        ' event.
        Try
            HomePageShow()
        Catch ex As Exception
            ' The second argument is the form's Text and this method's name joined by a colon,
            ' which gives "Form43:Form43_FormClosed" with the designer's Text. The last argument
            ' keeps only the stack-trace text after its last "e". If the trace is 50 characters
            ' and that "e" is at index 40, the last 9 characters are kept. If there is no "e",
            ' LastIndexOf returns -1 and the whole trace is kept.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
