' Lets the user restyle, move, hide and re-show controls on another open form, then store their
' layout and styles as rows in a database table. The target form and control are typed by name
' into TxtTFormName and TxtTControlName. GetControl or GetE_rr_variable resolves them through
' Application.OpenForms and Controls.Find into the shared field rr, and each formatting handler
' reads rr straight after that lookup. Saving writes one row per control into the table named in
' TxtDsnTbl, matched on FIELD = control name. ChkEnglishFace chooses between the Arabic (LEFTA,
' XTOP, Width, Height) and English (…E) layout columns. On load, the two grids list rows with Task
' '101' and Sdis = 0, and double-clicking a row makes that control visible again.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging
Imports MoveResizeControl

Public Class Form85
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal _
     hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ' window positions:
    Private Const SWP_NOMOVE As Short = 2
    Private Const SWP_NOSIZE As Short = 1
    Private Const HWND_TOPMOST As Short = -1
    Private Const HWND_NOTOPMOST As Short = -2

    Private selectForFirstTime As Boolean = True


    Private worker As controlHandler
    Private PicNo As Integer = 0
    Private Const MF_BYPOSITION As Integer = 1024
    ''' <summary>
    ''' fd1 lives as long as this form and keeps its Font between clicks, so the dialog reopens on
    ''' the last chosen font.
    ''' </summary>
    Dim fd1 As New FontDialog
    Dim f2 As Form
    ''' <summary>
    ''' Holds the target control as Object, so Font, TextAlign, BackColor and the other members bind
    ''' late at run time. A control without the requested member throws at that point, and the
    ''' handler's Catch reports it. BtnDsnSave_Click, BtnDsnSave_Click01Copy, Label3_DoubleClick and
    ''' ChkSaveNewControl_Click each declare a local rr that hides this field, so their loops never
    ''' change the shared target.
    ''' </summary>
    Private rr As Object
    ''' <summary>
    ''' Declared as Control, so unlike rr its members bind early. AddControl is the only method that
    ''' uses it.
    ''' </summary>
    Private rr1 As Control

    <DllImport("user32.dll", EntryPoint:="GetSystemMenu", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="GetMenuItemCount")>
    Public Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="RemoveMenu")>
    Public Shared Function RemoveMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    End Function

    Private Sub Form85_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing does nothing beyond calling HomePageShow. If that call throws, the Catch
            ' below reports it.
            Call HomePageShow()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Form85_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' LANG 0 sets the Arabic tooltips and LANG 1 the English ones. Any other value leaves
            ' the buttons without tooltips.
            If LANG = 0 Then
                Call TTP1.SetToolTip(BtnFont, "تشكيل نوع الخط للهدف")
                Call TTP1.SetToolTip(BtnFocolor, "تشكيل لون الخط للهدف")
                Call TTP1.SetToolTip(BtnBackColor, "تشكيل لون الخلفية للهدف")
                Call TTP1.SetToolTip(BtnRight, "محاذاة نص الهدف يمين")
                Call TTP1.SetToolTip(BtnCenter, "محاذاة نص الهدف وسط")
                Call TTP1.SetToolTip(BtnLeft, "محاذاة نص الهدف شمال")
            ElseIf LANG = 1 Then
                Call TTP1.SetToolTip(BtnFont, "Font type formation for target")
                Call TTP1.SetToolTip(BtnFocolor, "Form the Font color of the target")
                Call TTP1.SetToolTip(BtnBackColor, "Shaping the background color of the target")
                Call TTP1.SetToolTip(BtnRight, "Align target text right")
                Call TTP1.SetToolTip(BtnCenter, "Align the target text center")
                Call TTP1.SetToolTip(BtnLeft, "Align the target text north")
            End If
            ' Both grids are rebuilt from scratch with two columns. Column 0 holds the shown text
            ' and fills the grid width less 2 pixels. The hidden column 1 holds the control name
            ' that DGV1_CellContentClick later looks up.
            DGV1.Columns.Clear()
            DGV1.ColumnCount = 2
            DGV1.Columns(0).Width = (DGV1.Width) - 2
            DGV1.Columns(1).Visible = False

            DGV2.Columns.Clear()
            DGV2.ColumnCount = 2
            DGV2.Columns(0).Width = (DGV2.Width) - 2
            DGV2.Columns(1).Visible = False

            Dim con_String As OleDbConnection = New OleDbConnection
            Dim Da_Ta As OleDbDataAdapter = New OleDbDataAdapter
            Dim DT_Table As DataTable = New DataTable

            ' The connection is never opened here because Fill opens a closed connection itself
            ' and closes it again when done.
            con_String = New OleDbConnection(SqlProviderStr)
            ' Only rows for Task '101' whose Sdis is 0 are listed, in Dnum order. BtnObjDel_Click
            ' writes SDis = 0 when it hides a control, so hidden controls show up here the next
            ' time the form loads.
            Da_Ta = New OleDbDataAdapter("SELECT * from " & QuoteName(TxtDsnTbl.Text) & " WHERE Task = '101' And Sdis = 0 ORDER BY Dnum ASC", con_String)
            DT_Table = New DataTable("CustTbl")
            Da_Ta.Fill(DT_Table)

            If DT_Table.Rows.Count > 0 Then
                For I = 0 To (DT_Table.Rows.Count) - 1
                    ' Rows with a blank Field are skipped, since a blank name could not be found
                    ' on the target form later.
                    If Trim(DT_Table.Rows(I).Item("Field").ToString) <> "" Then
                        ' A row with a HeadA caption goes to DGV1 and shows that caption. A row
                        ' without one goes to DGV2 and shows the field name. In both cases column
                        ' 1 holds the field name.
                        If Trim(DT_Table.Rows(I).Item("HeadA").ToString) <> "" Then
                            DGV1.Rows.Add(Trim(DT_Table.Rows(I).Item("HeadA").ToString), Trim(DT_Table.Rows(I).Item("Field").ToString))
                        Else
                            DGV2.Rows.Add(Trim(DT_Table.Rows(I).Item("Field").ToString), Trim(DT_Table.Rows(I).Item("Field").ToString))
                        End If
                    End If
                Next
            End If

            ' Releases the table rows and the adapter. Close is safe to call on a connection that
            ' Fill has already closed.
            DT_Table.Clear()
            Da_Ta.Dispose()
            con_String.Close()

            ' With the English interface active, saves default to the English layout columns.
            If LANG = 1 Then ChkEnglishFace.Checked = True

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Takes the first open form whose Name matches and searches all nested controls for the
    ''' target. Find returns an empty array when no control has the name, so indexing (0) throws,
    ''' and the Catch below reports it. rr is cleared first, so when no form matches or the
    ''' lookup fails it stays Nothing.
    ''' </summary>
    Private Sub GetControl()
        Try
            rr = Nothing
            For Each frm As Form In Application.OpenForms
                If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                    rr = frm.Controls.Find(Trim(TxtTControlName.Text), True)(0)
                    Exit For
                End If
            Next

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Although named Button10_Click, this handler is wired to BtnBackColor. It re-resolves the
    ''' target on every click, so a target changed in the text boxes takes effect at once.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBackColor.Click
        Try

            GetControl()
            ' GetControl leaves rr as Nothing when no open form has the typed name or the control
            ' lookup fails. This stops the color dialog from opening with no target.
            If rr Is Nothing Then
                ' 16 is the critical-icon message style. The same bilingual alert appears in every
                ' handler that finds no target.
                MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Any result other than Cancel applies the chosen color, so closing the dialog without
            ' choosing leaves the control unchanged.
            If CD1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                rr.BackColor = CD1.Color
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup-then-dialog order as the back-color handler, but the color goes to ForeColor.
    ''' </summary>
    Private Sub BtnFocolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFocolor.Click
        Try

            GetControl()
            If rr Is Nothing Then
                MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If CD1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                rr.ForeColor = CD1.Color
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFont.Click
        Try

            GetControl()
            If rr Is Nothing Then
                MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Only the font is copied, not the dialog's color. The caption then shows the pick;
            ' for example, a 10-point bold font gives "name  - 10 - True".
            If fd1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                rr.Font = fd1.Font
                Me.Text = fd1.Font.Name & "  - " & fd1.Font.Size & " - " & fd1.Font.Bold

            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Hides the target and records it as hidden in the design table. There is no Catch, so a
    ''' failing update propagates out of the handler after Finally has closed the connection.
    ''' </summary>
    Private Sub BtnObjDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnObjDel.Click
        ' Blank rows are cleared from DGV1 before the lookup. This runs even when the lookup then
        ' fails.
        DGV1_Refresh()
        GetControl()
        If rr Is Nothing Then
            MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
            Exit Sub
        End If
        Me.Invalidate()
        ' The control is hidden at once. The seven fixed button names below are still hidden, but
        ' no row is written for them.
        rr.Visible = False

        '------------------------------
        Dim CON_STR As New OleDbConnection
        ' The connection is opened before Try, so Finally closes only a connection that opened
        ' successfully.
        CON_STR = New OleDbConnection(SqlProviderStr)
        CON_STR.Open()
        Try
        Dim Upd As String  ' sql Command
        Dim CmD_Upd As New OleDbCommand
        Dim I As Byte = 0

        Upd = ""

        If Trim(rr.Name) <> "" Then
            ' These seven button names are never written to the table. The same exclusion list
            ' appears in each save loop.
            If Not (Trim(rr.Name) = "BtnNew" Or Trim(rr.Name) = "BtnEdit" Or Trim(rr.Name) = "BtnDelete" Or Trim(rr.Name) = "BtnReview" Or Trim(rr.Name) = "BtnSave" Or Trim(rr.Name) = "Btnprint" Or Trim(rr.Name) = "BtnExit") Then
                ' Visible is now False. Val of a Boolean gives -1 or 0 and Abs turns that into 1
                ' or 0, so SDis becomes 0 here. Quotes in the name are doubled, so Btn'X is
                ' matched as 'Btn''X'.
                Upd = "Update " & QuoteName(TxtDsnTbl.Text) & " Set SDis = " & Math.Abs(Val(rr.Visible)) & " Where FIELD = '" & Replace(Trim(rr.Name.ToString), "'", "''") & "'  "
                If Upd <> "" And Trim(rr.Name.ToString) <> "" Then
                    CmD_Upd = New OleDbCommand(Upd, CON_STR)
                    CmD_Upd.ExecuteNonQuery()
                    CmD_Upd.Dispose()
                End If
            End If
        End If

        Finally
            CON_STR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the trimmed table name in brackets and doubles any closing bracket inside it. For
    ''' example, " Dsn]Tbl " becomes "[Dsn]]Tbl]", so a bracket in the name cannot end the
    ''' identifier early.
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & Trim(name).Replace("]", "]]") & "]"
    End Function

    Private Sub DGV1_Refresh()
        Try
            Dim I As Integer

            ' Starting at RowCount - 2 leaves out the last row. With AllowUserToAddRows at its
            ' default, that row is the uncommitted new row, and it cannot be removed.
            For I = (DGV1.RowCount) - 2 To 0 Step -1
                ' The loop walks backwards so that removing a row does not shift the lower rows it
                ' has still to check. An empty or Nothing cell trims to "" and is removed.
                If Trim(DGV1.Rows(I).Cells(0).Value) = "" Then DGV1.Rows.RemoveAt(I)
                DGV1.Refresh()
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first name of the form Pho0, Pho1, … that no direct child of this form uses.
    ''' Nested controls are not checked. If an exception occurs, the function returns Nothing after
    ''' the report.
    ''' </summary>
    Private Function GetPhotoName()
        Try
            Me.Refresh()
            Dim Nx As String = ""
            Dim i As Integer = 0
L1:
            ' Whenever a match is found, i grows and the scan restarts from the first control, so
            ' the control order does not matter. With Pho1 placed before Pho0, the first pass
            ' finds Pho0 and i becomes 1. The restart then finds Pho1, and a last clean pass
            ' returns Pho2.
            For Each cc As Control In Me.Controls
                If Trim(cc.Name) = "Pho" & i Then
                    i = i + 1
                    GoTo L1
                End If
            Next

            Nx = "Pho" & i

            GetPhotoName = Nx

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Writes the current size, position, colors and font of the target form's controls into
    ''' existing rows, matched by FIELD. UPDATE never adds rows, so controls that have no row are
    ''' silently left out.
    ''' </summary>
    Private Sub BtnDsnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDsnSave.Click
        Dim CON_STR As New OleDbConnection
        CON_STR = New OleDbConnection(SqlProviderStr)
        CON_STR.Open()
        Try
        Dim Upd As String  ' sql Command
        Dim rr As Object
        Dim dsnda As New OleDbDataAdapter
        Dim dsndt As New DataTable
        Dim CmD_Upd As New OleDbCommand
        Dim conl As New List(Of Control)
        conl.Clear()
        Dim Tform As New Form
        ' There is no Exit For, so if several open forms share the name, the last one wins. If
        ' none matches, Tform stays a new empty form and no rows are updated.
        For Each frm As Form In Application.OpenForms
            If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                Tform = frm
            End If
        Next

        Dim I As Byte = 0
        conl = FindAllChildren(Tform)
        Dim X, Y, W, H As String
        X = "" : Y = "" : W = "" : H = ""
        ' The checkbox decides which layout column set gets the values. The colors and font
        ' columns are shared by both sets.
        If ChkEnglishFace.Checked Then
            X = "LeftE" : Y = "XTOPE" : W = "WidthE" : H = "HeightE"
        ElseIf Not ChkEnglishFace.Checked Then
            X = "LEFTA" : Y = "XTOP" : W = "Width" : H = "Height"
        End If
        For J = 0 To conl.Count - 1
            Upd = ""
            If Trim(conl.Item(J).Name) <> "" Then
                If Not (Trim(conl.Item(J).Name) = "BtnNew" Or Trim(conl.Item(J).Name) = "BtnEdit" Or Trim(conl.Item(J).Name) = "BtnDelete" Or Trim(conl.Item(J).Name) = "BtnReview" Or Trim(conl.Item(J).Name) = "BtnSave" Or Trim(conl.Item(J).Name) = "Btnprint" Or Trim(conl.Item(J).Name) = "BtnExit") Then
                    ' The first control of that name anywhere under Tform is used, even when a
                    ' nested duplicate name belongs to a different control than conl(J).
                    rr = Tform.Controls.Find(Trim(conl.Item(J).Name), True)(0)
                    ' Bold is stored as 1 or 0 in FontBold.
                    If (rr.font.Bold = True) Then
                        I = 1
                    Else
                        I = 0
                    End If
                    ' Containers, lists, grids and similar types get a shorter statement without
                    ' TXTALIN and FontBold. Other controls must expose TextAlign, or the
                    ' late-bound read throws and ends the loop.
                    If TypeOf (conl(J)) Is GroupBox Or
                        TypeOf (conl(J)) Is ComboBox Or
                    TypeOf (conl(J)) Is FlowLayoutPanel Or
                    TypeOf (conl(J)) Is DataGridView Or
                    TypeOf (conl(J)) Is DateTimePicker Or
                         TypeOf (conl(J)) Is ProgressBar Or
                         TypeOf (conl(J)) Is Panel Or
                         TypeOf (conl(J)) Is TabControl Or
                         TypeOf (conl(J)) Is PictureBox Or
                         TypeOf (conl(J)) Is ContainerControl Or
                         TypeOf (conl(J)) Is TreeView Or
                         TypeOf (conl(J)) Is ListBox Then
                        ' The invariant culture keeps the decimal point as ".", so 8.25 is written
                        ' as 8.25 and not 8,25. A comma would split the value into two items in
                        ' the SET list.
                        Upd = "Update " & QuoteName(TxtDsnTbl.Text) & " Set " & W & " = " & rr.Width & " , " & Y & " = " & rr.Top & " , " & X & " = " & rr.Left & " , " & H & " = " & rr.Height & " , BAKCOLOR = " & rr.BackColor.ToArgb & " , FORCOLOR = " & rr.forecolor.ToArgb & " , TFONTNAME = '" & Replace(rr.Font.Name, "'", "''") & "' , FONTZ = " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & "  Where FIELD = '" & Replace(Trim(conl(J).Name), "'", "''") & "'  "
                    Else
                        Upd = "Update " & QuoteName(TxtDsnTbl.Text) & " Set " & W & " = " & rr.Width & " , " & Y & " = " & rr.Top & " , " & X & " = " & rr.Left & " , " & H & " = " & rr.Height & " , BAKCOLOR = " & rr.BackColor.ToArgb & " , FORCOLOR = " & rr.forecolor.ToArgb & " , TFONTNAME = '" & Replace(rr.Font.Name, "'", "''") & "' , FONTZ = " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , TXTALIN = " & rr.TextAlign & " , FontBold = " & I & "  Where FIELD = '" & Replace(Trim(conl(J).Name), "'", "''") & "'  "
                    End If
                    If Upd <> "" And Trim(conl(J).Name) <> "" Then
                        CmD_Upd = New OleDbCommand(Upd, CON_STR)
                        CmD_Upd.ExecuteNonQuery()
                        CmD_Upd.Dispose()
                    End If
                End If
            End If
        Next
        Finally
            CON_STR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads each control's row first, then updates it when the row exists. When it does not exist
    ''' and ChkSaveNewControl is checked, it inserts one instead. The adapter and table are released
    ''' at the end of each pass.
    ''' </summary>
    Private Sub BtnDsnSave_Click01Copy(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CON_STR As New OleDbConnection
        CON_STR = New OleDbConnection(SqlProviderStr)
        CON_STR.Open()
        Dim Upd As String  ' sql Command
        Dim rr As Object
        Dim dsnda As New OleDbDataAdapter
        Dim dsndt As New DataTable
        Dim CmD_Upd As New OleDbCommand
        Dim conl As New List(Of Control)
        conl.Clear()
        Dim Tform As New Form
        For Each frm As Form In Application.OpenForms
            If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                Tform = frm
            End If
        Next
        Dim I As Byte = 0
        conl = FindAllChildren(Tform)
        Dim X, Y As String
        X = "" : Y = ""
        If ChkEnglishFace.Checked Then
            X = "LEFTE" : Y = "XTOP"
        ElseIf Not ChkEnglishFace.Checked Then
            X = "LEFTA" : Y = "XTOPE"
        End If
        For J = 0 To conl.Count - 1
            Upd = ""
            If Trim(conl.Item(J).Name) <> "" Then
                If Not (Trim(conl.Item(J).Name) = "BtnNew" Or Trim(conl.Item(J).Name) = "BtnEdit" Or Trim(conl.Item(J).Name) = "BtnDelete" Or Trim(conl.Item(J).Name) = "BtnReview" Or Trim(conl.Item(J).Name) = "BtnSave" Or Trim(conl.Item(J).Name) = "Btnprint" Or Trim(conl.Item(J).Name) = "BtnExit") Then
                    rr = Tform.Controls.Find(Trim(conl.Item(J).Name), True)(0)
                    If (rr.font.Bold = True) Then
                        I = 1
                    Else
                        I = 0
                    End If

                    ' One SELECT runs per control, so the number of queries grows with the number
                    ' of controls on the form.
                    dsnda = New OleDbDataAdapter("Select * From " & QuoteName(TxtDsnTbl.Text) & " Where FIELD = '" & Replace(Trim(conl.Item(J).Name), "'", "''") & "' ", CON_STR)
                    dsndt = New DataTable("DsnCust")
                    dsnda.Fill(dsndt)
                    If dsndt.Rows.Count > 0 Then
                        If TypeOf (conl(J)) Is GroupBox Or
                          TypeOf (conl(J)) Is ComboBox Or
                          TypeOf (conl(J)) Is FlowLayoutPanel Or
                          TypeOf (conl(J)) Is DataGridView Or
                          TypeOf (conl(J)) Is DateTimePicker Then
                            Upd = "Update " & QuoteName(TxtDsnTbl.Text) & " Set Width = " & rr.Width & " , " & Y & " = " & rr.Top & " , " & X & " = " & rr.Left & " , HEIGHT = " & rr.Height & " , BAKCOLOR = " & rr.BackColor.ToArgb & " , FORCOLOR = " & rr.forecolor.ToArgb & " , TFONTNAME = '" & Replace(rr.Font.Name, "'", "''") & "' , FONTZ = " & rr.Font.Size & "  Where FIELD = '" & Replace(Trim(conl(J).Name), "'", "''") & "'  "
                        Else
                            Upd = "Update " & QuoteName(TxtDsnTbl.Text) & " Set Width = " & rr.Width & " , " & Y & " = " & rr.Top & " , " & X & " = " & rr.Left & " , HEIGHT = " & rr.Height & " , BAKCOLOR = " & rr.BackColor.ToArgb & " , FORCOLOR = " & rr.forecolor.ToArgb & " , TFONTNAME = '" & Replace(rr.Font.Name, "'", "''") & "' , FONTZ = " & rr.Font.Size & " , TXTALIN = " & rr.TextAlign & " , FontBold = " & I & " , SDis = " & rr.Visible & "   Where FIELD = '" & Replace(Trim(conl(J).Name), "'", "''") & "'  "
                        End If
                        If Upd <> "" And Trim(conl(J).Name) <> "" Then
                            CmD_Upd = New OleDbCommand(Upd, CON_STR)
                            CmD_Upd.ExecuteNonQuery()
                            CmD_Upd.Dispose()
                            If Trim(conl(J).Name) = "CmbSalesMan" Then
                                MsgBox(conl(J).Left & vbNewLine & conl(J).Top & vbNewLine & Upd)
                            End If
                        End If
                    Else
                        ' The new row starts without Task and FIELD values here.
                        If ChkSaveNewControl.Checked Then
                            If TypeOf (conl(J)) Is GroupBox Or
                                TypeOf (conl(J)) Is ComboBox Or
                                TypeOf (conl(J)) Is FlowLayoutPanel Or
                                TypeOf (conl(J)) Is DataGridView Or
                                TypeOf (conl(J)) Is DateTimePicker Then
                                Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  ( Width,XTOP," & X & ",HEIGHT,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ) Values (" & rr.Width & " , " & rr.Top & " , " & rr.Left & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.forecolor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & rr.Font.Size & " ) "
                            Else
                                Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  (Width,XTOP," & X & ",HEIGHT,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ,TXTALIN,FontBold,SDis) Values ( " & rr.Width & " , " & rr.Top & " , " & rr.Left & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.forecolor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & rr.Font.Size & " , " & rr.TextAlign & " , " & I & " , " & rr.Visible & " ) "
                            End If
                            If Upd <> "" And Trim(conl(J).Name) <> "" Then
                                CmD_Upd = New OleDbCommand(Upd, CON_STR)
                                CmD_Upd.ExecuteNonQuery()
                                CmD_Upd.Dispose()
                            End If

                        End If
                    End If
                    dsndt.Clear()
                    dsnda.Dispose()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the design rows from a control list. It first deletes every Task '101' row, then
    ''' inserts one row per named, visible control in ContsLst.
    ''' </summary>
    Private Sub AddControl(ByVal ContsLst As List(Of Control), ByVal TForm As Form)
        Dim Fieldvalue As String
        Dim Fieldname As String
        Dim Nx As String
        Try

            ' The delete targets the table named in TxtDsnFile, in the MDB file under DES_PATH of
            ' the same name. The inserts below use SqlProviderStr instead.
            GeneralOleDbCommand01("Delete  * from " & QuoteName(TxtDsnFile.Text) & " Where Task = '101'   ", DES_PATH & "\" & Trim(TxtDsnFile.Text) & ".MDB")

            Dim CON_STR As New OleDbConnection
            CON_STR = New OleDbConnection(SqlProviderStr)
            CON_STR.Open()
            Dim i As Integer
            For i = 0 To ContsLst.Count - 1
                If Trim(ContsLst(i).Name.ToString) <> "" Then
                    ' Hidden controls get no row, so they are missing after the rebuild rather
                    ' than stored with Sdis set.
                    If ContsLst(i).Visible = True Then
                        ' Each control is fetched again by name from f2, so a name missing there
                        ' makes the indexer throw, and the Catch ends the whole rebuild.
                        rr1 = f2.Controls.Find(ContsLst(i).Name, True)(0)
                        ' The values must stay in the same order as Fieldname below. TASK is the
                        ' string '101', the back color is quoted ARGB text, the fore color is its
                        ' Color name, and Enabled, Bold and Visible are written as Boolean text.
                        Fieldvalue = "  '" & "101" & "' , " &
                            "'" & Replace(rr1.Name, "'", "''") & "' , " &
                            rr1.Left & " , " &
                            rr1.Width & " , " &
                            rr1.Height & "  , " &
                            rr1.Top & " , " &
                            "'" & Replace(rr1.Text, "'", "''") & "'  ," &
                            rr1.Enabled & " , " &
                            rr1.RightToLeft & ",   " &
                            "'" & rr1.BackColor.ToArgb & "' ,   " &
                            "'" & rr1.ForeColor.Name & "' , " &
                            "'" & Replace(rr1.Font.Name, "'", "''") & "' , " &
                            rr1.Font.Size & ", " &
                            rr1.Font.Bold & "  , " &
                            rr1.Visible & " "

                        Fieldname = "  TASK  , FIELD                          ,        LEFTA           ,  WIDTH                    ,      HEIGHT                ,    XTOP                ,   HEADA                 , ENABLE                      , RTLA                                 , BAKCOLOR                                       , FORCOLOR                                     ,       TFONTNAME                 ,             FONTZ              ,     FontBold                 ,   Sdis                          "
                        If ContsLst(i).GetType() Is GetType(Windows.Forms.TextBox) Then 'FOR MULTILINE
                        End If

                        ' The table name comes from TxtDsnFile and not from TxtDsnTbl, which the
                        ' other save paths use.
                        Nx = "INSERT INTO " & QuoteName(TxtDsnFile.Text) & " (" & Fieldname & ") values (" & Fieldvalue & ") "
                        Dim CmD As New OleDbCommand
                        CmD = New OleDbCommand(Nx, CON_STR)
                        CmD.ExecuteNonQuery()
                        CmD.Dispose()
                    End If
                End If
            Next i
            CON_STR.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try

            ' Closing raises FormClosed, which then calls HomePageShow.
            Me.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Unlike GetControl, this does not set rr to Nothing first. If no open form matches the typed
    ''' name, rr keeps whatever target the last lookup found, and the callers act on that control.
    ''' </summary>
    Private Sub GetE_rr_variable()
        If Trim(TxtTControlName.Text = "") Then
            MsgBox("برجاء اعادة اختيار الهدف")
            Return
        End If
        ' Same lookup as GetControl but with no Try. An unknown control name throws to the caller:
        ' BtnLeft_Click and BtnUp_Click catch it.
        For Each frm As Form In Application.OpenForms
            If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                rr = frm.Controls.Find(Trim(TxtTControlName.Text), True)(0)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' One handler serves four buttons and tells them apart by the sender's name. Each click moves
    ''' the target by one pixel, up, down, right or left.
    ''' </summary>
    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click, BtnR.Click, BtnL.Click, BtnDn.Click
        Try
        ' With no target form typed, nothing happens and no alert is shown.
        If Trim(Trim(TxtTFormName.Text)) = "" Then Exit Sub
        GetE_rr_variable()
        If rr Is Nothing Then
            MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
            Exit Sub
        End If
        If sender.name = "BtnUp" Then
            rr.Top -= 1
        ElseIf sender.name = "BtnDn" Then
            rr.Top += 1
        ElseIf sender.name = "BtnR" Then
            rr.Left += 1
        ElseIf sender.name = "BtnL" Then

            rr.Left -= 1
        End If
        ' The text boxes and labels are refreshed from the control after the move, so they show
        ' its actual position even when a layout adjusts the new value.
        TxtTopDist.Text = rr.top
        TxtLeftDist.Text = rr.left
        LblLeft.Text = rr.left & " * " & rr.top
        LblHeight.Text = rr.width & " * " & rr.height
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three buttons and sets a middle-row alignment. The lookup throws for an
    ''' unknown control name, and the Catch below reports it.
    ''' </summary>
    Private Sub BtnLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLeft.Click, BtnRight.Click, BtnCenter.Click
        Try
            GetE_rr_variable()
            If rr Is Nothing Then
                MsgBox("برجاء اعادة اختيار الهدف" & vbNewLine & "Please re-select the target", 16 + 0 + 0 + 0, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Select Case sender.name
                Case "BtnLeft"
                    ' Labels and buttons use ContentAlignment for TextAlign, while text boxes use
                    ' HorizontalAlignment. Testing the type of the current value picks the
                    ' matching enum. A control with no TextAlign throws on this read.
                    If TypeOf rr.TextAlign Is ContentAlignment Then
                        rr.TextAlign = ContentAlignment.MiddleLeft
                    Else
                        rr.TextAlign = HorizontalAlignment.Left
                    End If
                Case "BtnRight"
                    If TypeOf rr.TextAlign Is ContentAlignment Then
                        rr.TextAlign = ContentAlignment.MiddleRight
                    Else
                        rr.TextAlign = HorizontalAlignment.Right
                    End If
                Case "BtnCenter"
                    If TypeOf rr.TextAlign Is ContentAlignment Then
                        rr.TextAlign = ContentAlignment.MiddleCenter
                    Else
                        rr.TextAlign = HorizontalAlignment.Center
                    End If
            End Select
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a row in either grid shows the listed control again and removes the row, so
    ''' each hidden control can be restored only once per load.
    ''' </summary>
    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick, DGV2.CellDoubleClick
        ' This only acts when the target form is Form60. The form is fetched from OpenForms by
        ' name.
        If Trim(TxtTFormName.Text) = "Form60" Then
            Dim CC As Form60
            CC = Application.OpenForms("Form60")
            Select Case Trim(sender.name)
                Case "DGV1"
                    ' A row with no value in its hidden column, such as the grid's new row, is
                    ' ignored.
                    If DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value Is Nothing Then Exit Sub
                    ' Find searches nested controls, and the first match becomes rr. An unknown
                    ' name makes the (0) index throw, and with no Catch here the exception leaves
                    ' the handler.
                    rr = CC.Controls.Find(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString), True)(0)
                    rr.Visible = True
                    DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                Case "DGV2"
                    If DGV2.Rows(DGV2.CurrentRow.Index).Cells(1).Value Is Nothing Then Exit Sub
                    rr = CC.Controls.Find(Trim(DGV2.Rows(DGV2.CurrentRow.Index).Cells(1).Value.ToString), True)(0)
                    rr.Visible = True
                    DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Inserts rows for target-form controls that have no row yet, but only when the input box gets
    ''' the expected code. Any other input, including Cancel, returns before the database is opened.
    ''' </summary>
    Private Sub Label3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.DoubleClick
        Dim config As String = InputBox("هل تريد بالتاكيد اضافة الادوات الغير محفوظة" & vbNewLine & "Are you sure you want to add unsaved tools", "رسالة تاكيد .. Alert Message", "")
        If config = "ADMIN_CODE_PLACEHOLDER" Then
        Else
            Return
        End If
        Dim CON_STR As New OleDbConnection
        CON_STR = New OleDbConnection(SqlProviderStr)
        CON_STR.Open()
        Try
        Dim Upd As String  ' sql Command
        Dim rr As Object
        Dim CmD_Upd As New OleDbCommand
        Dim conl As New List(Of Control)
        conl.Clear()
        Dim Tform As New Form
        For Each frm As Form In Application.OpenForms
            If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                Tform = frm
            End If
        Next

        Dim I As Byte = 0
        conl = FindAllChildren(Tform)
        Dim X, Y As String
        X = "" : Y = ""
        If ChkEnglishFace.Checked Then
            X = "LEFTE" : Y = "XTOP"
        ElseIf Not ChkEnglishFace.Checked Then
            X = "LEFTA" : Y = "XTOPE"
        End If
        ' SkipLoop is reset for each control, so one control's result never carries over to the
        ' next.
        Dim SkipLoop As Boolean : SkipLoop = False
        For J = 0 To conl.Count - 1
            Upd = ""
            If Trim(conl.Item(J).Name) <> "" Then
                If Not (Trim(conl.Item(J).Name) = "BtnNew" Or Trim(conl.Item(J).Name) = "BtnEdit" Or Trim(conl.Item(J).Name) = "BtnDelete" Or Trim(conl.Item(J).Name) = "BtnReview" Or Trim(conl.Item(J).Name) = "BtnSave" Or Trim(conl.Item(J).Name) = "Btnprint" Or Trim(conl.Item(J).Name) = "BtnExit") Then
                    rr = Tform.Controls.Find(Trim(conl.Item(J).Name), True)(0)

                    If (rr.font.Bold = True) Then
                        I = 1
                    Else
                        I = 0
                    End If
                    SkipLoop = False
                    'GET EXISTS DATA
                    SkipLoop = GetGeneralBoolean01(DES_PATH & "\" & Trim(TxtDsnFile.Text) & ".MDB", Trim(TxtDsnTbl.Text), "Select * From " & QuoteName(TxtDsnTbl.Text) & " Where FIELD = '" & Replace(Trim(conl.Item(J).Name), "'", "''") & "' ")

                    ' Insertion needs both ChkSaveNewControl checked and a False result from that
                    ' lookup.
                    If ChkSaveNewControl.Checked And SkipLoop = False Then
                        If TypeOf (conl(J)) Is GroupBox Or
                              TypeOf (conl(J)) Is ComboBox Or
                              TypeOf (conl(J)) Is FlowLayoutPanel Or
                              TypeOf (conl(J)) Is DataGridView Or
                              TypeOf (conl(J)) Is DateTimePicker Then
                            ' Here Task is written as the number 101 and ENABLE is fixed at -1.
                            ' The container-type branch leaves out TXTALIN, FontBold and SDis.
                            Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  (Task,Field,Width,XTOP," & X & ",HEIGHT,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ, ENABLE) Values (101,'" & Replace(Trim(conl.Item(J).Name), "'", "''") & "'," & rr.Width & " , " & rr.Top & " , " & rr.Left & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.forecolor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , -1 ) "
                        Else
                            Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  (Task,Field,Width,XTOP," & X & ",HEIGHT,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ,TXTALIN,FontBold,SDis, ENABLE) Values (101,'" & Replace(Trim(conl.Item(J).Name), "'", "''") & "', " & rr.Width & " , " & rr.Top & " , " & rr.Left & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.forecolor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & rr.TextAlign & " , " & I & " , " & rr.Visible & " , -1 ) "
                        End If
                        If Upd <> "" And Trim(conl.Item(J).Name) <> "" Then
                            CmD_Upd = New OleDbCommand(Upd, CON_STR)
                            CmD_Upd.ExecuteNonQuery()
                            CmD_Upd.Dispose()
                        End If
                    End If
                End If
            End If
        Next
        Finally
            CON_STR.Close()
        End Try
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub ChkSaveNewControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSaveNewControl.CheckedChanged

    End Sub
    ''' <summary>
    ''' Runs on every click, whether the box becomes checked or unchecked. It inserts a row for each
    ''' named control of the target form that has no row in TxtDsnTbl, and leaves existing rows
    ''' untouched.
    ''' </summary>
    Private Sub ChkSaveNewControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSaveNewControl.Click
        Dim CON_STR As New OleDbConnection
        CON_STR = New OleDbConnection(SqlProviderStr)
        CON_STR.Open()
        Try
        Dim Upd As String  ' sql Command
        Dim rr As Object
        Dim dsnda As New OleDbDataAdapter
        Dim dsndt As New DataTable
        Dim CmD_Upd As New OleDbCommand
        Dim conl As New List(Of Control)
        conl.Clear()
        Dim Tform As New Form
        For Each frm As Form In Application.OpenForms
            If frm.Name.Equals(TxtTFormName.Text.Trim) Then
                Tform = frm
            End If
        Next

        Dim I As Byte = 0
        conl = FindAllChildren(Tform)
        Dim X, Y As String
        X = "" : Y = ""
        If ChkEnglishFace.Checked Then
            X = "LEFTE" : Y = "XTOP"
        ElseIf Not ChkEnglishFace.Checked Then
            X = "LEFTA" : Y = "XTOPE"
        End If
        For J = 0 To conl.Count - 1
            Upd = ""
            If Trim(conl.Item(J).Name) <> "" Then
                If Not (Trim(conl.Item(J).Name) = "BtnNew" Or Trim(conl.Item(J).Name) = "BtnEdit" Or Trim(conl.Item(J).Name) = "BtnDelete" Or Trim(conl.Item(J).Name) = "BtnReview" Or Trim(conl.Item(J).Name) = "BtnSave" Or Trim(conl.Item(J).Name) = "Btnprint" Or Trim(conl.Item(J).Name) = "BtnExit") Then
                    rr = Tform.Controls.Find(Trim(conl.Item(J).Name), True)(0)

                    If (rr.Font.Bold = True) Then
                        I = 1
                    Else
                        I = 0
                    End If
                    'GET EXISTS DATA
                    dsnda = New OleDbDataAdapter("Select * From " & QuoteName(TxtDsnTbl.Text) & " Where FIELD = '" & Replace(Trim(conl.Item(J).Name), "'", "''") & "' ", CON_STR)
                    dsndt = New DataTable("DsnCust")
                    dsnda.Fill(dsndt)
                    ' An existing row is left as it is, so this path never overwrites saved
                    ' layouts.
                    If dsndt.Rows.Count > 0 Then

                    Else
                        ' Unlike the save loop, this list has no TreeView or ListBox. Those
                        ' controls take the second branch, which reads TextAlign.
                        If TypeOf (conl(J)) Is GroupBox Or
                            TypeOf (conl(J)) Is ComboBox Or
                            TypeOf (conl(J)) Is FlowLayoutPanel Or
                            TypeOf (conl(J)) Is DataGridView Or
                            TypeOf (conl(J)) Is DateTimePicker Or
                            TypeOf (conl(J)) Is ProgressBar Or
                            TypeOf (conl(J)) Is Panel Or
                            TypeOf (conl(J)) Is TabControl Or
                            TypeOf (conl(J)) Is PictureBox Or
                            TypeOf (conl(J)) Is ContainerControl Then
                            ' The current values go into both the Arabic and the English layout
                            ' columns, so both faces start from the same layout. The control's
                            ' Text goes into HEADA, and SDis and ENABLE are written as 1 or 0.
                            Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  ( Task , Field ,  Width,WidthE,XTOP,XTOPE,LEFTA,LEFTE,HEIGHT,HEIGHTE,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ,SDis,ENABLE,HEADA) Values                      ( '101' , '" & Replace(Trim(conl.Item(J).Name), "'", "''") & "' ,   " & rr.Width & " ," & rr.Width & " , " & rr.Top & " , " & rr.Top & " , " & rr.Left & " , " & rr.Left & " , " & rr.Height & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.ForeColor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & Math.Abs(Val(rr.Visible)) & " , " & Math.Abs(Val(rr.Enabled)) & " , '" & Replace(rr.Text, "'", "''") & "'  ) "
                        Else
                            ' HEADA and ENABLE are not set for these controls. FontBold uses the
                            ' 1-or-0 flag from above.
                            Upd = "Insert Into " & QuoteName(TxtDsnTbl.Text) & "  ( Task , Field ,Width,WidthE,XTOP,XTOPE,LEFTA,LEFTE,HEIGHT,HEIGHTE,BAKCOLOR,FORCOLOR,TFONTNAME,FONTZ,TXTALIN,FontBold,SDis) Values ( '101' , '" & Replace(Trim(conl.Item(J).Name), "'", "''") & "' , " & rr.Width & " , " & rr.Width & " , " & rr.Top & " , " & rr.Top & " , " & rr.Left & " , " & rr.Left & " , " & rr.Height & " , " & rr.Height & " , " & rr.BackColor.ToArgb & " , " & rr.ForeColor.ToArgb & " , '" & Replace(rr.Font.Name, "'", "''") & "' , " & CSng(rr.Font.Size).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & rr.TextAlign & " , " & Math.Abs(Val(I)) & " , " & Math.Abs(Val(rr.Visible)) & " ) "
                        End If
                        If Upd <> "" And Trim(conl.Item(J).Name) <> "" Then
                            ' Each insert waits until the message box showing the control name and
                            ' SQL is dismissed.
                            MsgBox(conl.Item(J).Name & vbNewLine & Upd)
                            CmD_Upd = New OleDbCommand(Upd, CON_STR)
                            CmD_Upd.ExecuteNonQuery()
                            CmD_Upd.Dispose()
                        End If
                    End If
                    ' The table and adapter are released on every pass so the next control's query
                    ' starts empty.
                    dsndt.Clear()
                    dsnda.Dispose()
                End If
            End If
        Next
        Finally
            CON_STR.Close()
        End Try
    End Sub
End Class
