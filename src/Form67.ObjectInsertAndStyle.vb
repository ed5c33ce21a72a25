' Builds a design surface inside the GRB1 group box from rows of an OLE DB design table and lets
' the user restyle or remove what was placed. InsertAll reads the rows with a nonzero Sdis and
' hands kind "01" rows to Insert_Object. It then calls Insert_Object02 and Insert_Object03, which
' add kind "02" bordered multiline text boxes and kind "03" three-pixel bars from the same table.
' Each created control goes into GRB1 and into worker's boundControls list, followed by a
' bindControls call. The button handlers act on whichever GRB1 control is named by Txt2, and
' DeleteUnDataShape removes non-"01" rows and resets every Sdis flag in the database.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports MoveResizeControl
Imports ADODB

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns every kind "02" row into a bordered multiline TextBox. The font variables are declared
    ''' outside the loop, so a row with a blank FontName, FontSize or FontStyle reuses the previous
    ''' row's value rather than the default. For example, if row 1 has FontSize 14 and row 2 has
    ''' none, row 2 is also drawn at 14.
    ''' </summary>
    Private Sub Insert_Object02(ByVal FName As String, ByVal EventCase As Integer, ByVal DbName As String, ByVal TblName As String)
        Dim TabStyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
        Dim TabFType As String = "Times New Roman"
        Dim TabFsize As Integer = 10
        Dim TabFBColor As Brush = Brushes.Black
        Dim TabFLColor As Pen = Pens.Black
        Try

            connection = New OleDbConnection(Module1.SqlProviderStr)
            ' TblName goes straight into the FROM clause, and only rows whose skind is '02' come
            ' back.
            adapter = New OleDbDataAdapter("SELECT TitleA , Skind , Sno , pleft , ptop , pwidth , pheight ,BColor, fontname , FontSize,FontColor,FontStyle,FontTAlighn , ObjName FROM " & TblName & " where skind = '02' ", connection)
            CustTable = New DataTable("CustTbl")
            ' Fill opens the connection if it is closed and closes it again afterwards, so no
            ' explicit Open is needed here.
            adapter.Fill(CustTable)
            For I = 0 To CustTable.Rows.Count - 1
                btn = New TextBox()
                ' Each column is applied only when it is nonblank after trimming, so a missing
                ' value leaves the TextBox default in place.
                If Not Trim(CustTable.Rows(I).Item("TitleA").ToString) = "" Then btn.Text = CustTable.Rows(I).Item("TitleA").ToString
                If Not Trim(CustTable.Rows(I).Item("ObjName").ToString) = "" Then btn.Name = CustTable.Rows(I).Item("ObjName")
                If Not Trim(CustTable.Rows(I).Item("Pleft").ToString) = "" Then btn.Left = CustTable.Rows(I).Item("Pleft")
                If Not Trim(CustTable.Rows(I).Item("Ptop").ToString) = "" Then btn.Top = CustTable.Rows(I).Item("Ptop")
                If Not Trim(CustTable.Rows(I).Item("PWidth").ToString) = "" Then btn.Width = CustTable.Rows(I).Item("PWidth")
                If Not Trim(CustTable.Rows(I).Item("Pheight").ToString) = "" Then btn.Height = CustTable.Rows(I).Item("Pheight")
                ' BColor holds a packed ARGB integer; for example -16777216 (0xFF000000) gives
                ' opaque black.
                If Not Trim(CustTable.Rows(I).Item("BColor").ToString) = "" Then btn.BackColor = Drawing.Color.FromArgb(CustTable.Rows(I).Item("BColor"))
                If Not Trim(CustTable.Rows(I).Item("FontName").ToString) = "" Then TabFType = CustTable.Rows(I).Item("FontName").ToString()
                ' FontStyle is stored as the flag integer, so 3 means Bold (1) plus Italic (2).
                If Not Trim(CustTable.Rows(I).Item("Fontstyle").ToString) = "" Then TabStyle = CInt(CustTable.Rows(I).Item("Fontstyle"))
                If Not Trim(CustTable.Rows(I).Item("Fontsize").ToString) = "" Then TabFsize = CustTable.Rows(I).Item("Fontsize")
                btn.Font = New Font(TabFType, TabFsize, TabStyle)
                ' Val reads the leading number, which maps to HorizontalAlignment: 0 Left, 1
                ' Right, 2 Center.
                If Not Trim(CustTable.Rows(I).Item("FontTAlighn").ToString) = "" Then btn.TextAlign = Val(CustTable.Rows(I).Item("FontTAlighn"))
                If Not Trim(CustTable.Rows(I).Item("FontColor").ToString) = "" Then btn.ForeColor = Drawing.Color.FromArgb(CustTable.Rows(I).Item("FontColor"))
                btn.BorderStyle = BorderStyle.FixedSingle
                btn.Multiline = True
                GRB1.Controls.Add(btn)
                ' Brings the box in front of controls already in GRB1, so text boxes sit above the
                ' bars that Insert_Object03 sends back.
                btn.BringToFront()

                ' Registration and bindControls run once per row, inside the loop, so each new box
                ' is bound as soon as it is added.
                worker.boundControls.Add(New controlHandler.boundControl(GRB1, btn))
                worker.bindControls()
            Next
            adapter.Dispose()
            ' With EventCase 0, the current DGV1 row is taken off the list once placement is done.
            ' InsertAll passes 1, so the grid is left alone. If DGV1 has no current row, the error
            ' lands in the Catch after the controls are already added.
            If EventCase = 0 Then DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Turns every kind "03" row into a TextBox used as a bar. Only ObjName, position, width and
    ''' BColor are read from the row.
    ''' </summary>
    Private Sub Insert_Object03(ByVal FName As String, ByVal EventCase As Integer, ByVal DbName As String, ByVal TblName As String)
        Dim TabStyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
        Dim TabFType As String = "Times New Roman"
        Dim TabFsize As Integer
        Dim TabFBColor As Brush = Brushes.Black
        Dim TabFLColor As Pen = Pens.Black
        Try

            connection = New OleDbConnection(Module1.SqlProviderStr)
            adapter = New OleDbDataAdapter("SELECT LblA , Skind , Sno , pleft , ptop , pwidth , pheight ,BColor, fontname , FontSize,FontColor,FontStyle,FontTAlighn , ObjName FROM " & TblName & " where skind = '03' ", connection)
            CustTable = New DataTable("CustTbl")
            adapter.Fill(CustTable)
            For I = 0 To CustTable.Rows.Count - 1
                Lin = New TextBox()
                If Not Trim(CustTable.Rows(I).Item("ObjName").ToString) = "" Then Lin.Name = CustTable.Rows(I).Item("ObjName")
                If Not Trim(CustTable.Rows(I).Item("Pleft").ToString) = "" Then Lin.Left = CustTable.Rows(I).Item("Pleft")
                If Not Trim(CustTable.Rows(I).Item("Ptop").ToString) = "" Then Lin.Top = CustTable.Rows(I).Item("Ptop")
                If Not Trim(CustTable.Rows(I).Item("PWidth").ToString) = "" Then Lin.Width = CustTable.Rows(I).Item("PWidth")
                ' The height is fixed at 3 whatever pheight holds, so the bar is a horizontal
                ' strip PWidth pixels long.
                Lin.Height = 3
                If Not Trim(CustTable.Rows(I).Item("BColor").ToString) = "" Then Lin.BackColor = Drawing.Color.FromArgb(CustTable.Rows(I).Item("BColor"))
                Lin.SendToBack()
                GRB1.Controls.Add(Lin)

                worker.boundControls.Add(New controlHandler.boundControl(GRB1, Lin))
                worker.bindControls()
            Next
            adapter.Dispose()
            If EventCase = 0 Then DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the whole surface from one design table. It places kind "01" rows that have Sdis
    ''' set and a label, then loads all kind "02" and "03" rows without any Sdis filter.
    ''' </summary>
    Private Sub InsertAll(ByVal DgvAll As DataGridView, ByVal I_DbName As String, ByVal I_TblName As String)
        Try
            Dim connection As OleDbConnection = New OleDbConnection
            Dim Oadapter As OleDbDataAdapter = New OleDbDataAdapter
            Dim Dt As New DataTable
            connection = New OleDbConnection(Module1.SqlProviderStr)
            ' Only rows with a nonzero Sdis are considered for Insert_Object.
            Oadapter = New OleDbDataAdapter("SELECT LblA , Skind , Sno , pleft , ptop , pwidth , pheight ,BColor, fontname , FontSize,FontColor,FontStyle,FontTAlighn , ObjName FROM " & I_TblName & " Where Sdis <> 0 ", connection)
            Dt = New DataTable("CustTbl")
            Oadapter.Fill(Dt)
            If Not Dt.Rows.Count = 0 Then
                For I = 0 To Dt.Rows.Count - 1
                    ' LblA is not trimmed here, so a label of only spaces still passes. Only kind
                    ' "01" rows are placed, through Insert_Object from the same design table.
                    If Not Dt.Rows(I).Item("LblA").ToString = "" Then
                        If Not Trim(Dt.Rows(I).Item("SKind").ToString) = "" Then
                            If Trim(Dt.Rows(I).Item("SKind")) = "01" Then
                                ' Passes EventCase 1 and the trimmed DSN text as the database name
                                ' for every kind "01" row.
                                Call Insert_Object(DgvAll, Dt.Rows(I).Item("LblA").ToString, 1, Trim(TxtDsnFile.Text), I_TblName)
                            End If
                        End If
                    End If
                Next
            End If
            Oadapter.Dispose()
            ' This connection is a local variable, separate from the form-level one reused by the
            ' Insert_Object0x methods.
            connection.Close()
            ' Boxes (kind "02") and lines (kind "03") load from the same table even when no kind
            ' "01" rows were found. If the query above throws, neither of them runs.
            Insert_Object02("", 1, Trim(TxtDsnFile.Text), I_TblName)
            Insert_Object03("", 1, Trim(TxtDsnFile.Text), I_TblName)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' D_DbName is used as the table name in both statements.
    ''' </summary>
    Private Sub DeleteUnDataShape(ByVal D_DbName As String, ByVal D_TblName As String)
        Try
            Using connection As OleDbConnection = New OleDbConnection(Module1.SqlProviderStr)
                connection.Open()
                ' The delete runs before the Sdis reset, so only the surviving kind "01" rows are
                ' cleared. A row whose skind is NULL fails the <> test in SQL and is kept.
                Dim command As OleDbCommand = New OleDbCommand("DELETE FROM " & D_DbName & " WHERE skind <> '01' ", connection)
                command.ExecuteNonQuery()
                command.Dispose()
                ' Clears the display flag on every remaining row, so a later InsertAll places no
                ' kind "01" objects until Sdis is set again.
                command = New OleDbCommand("Update " & D_DbName & " Set SDis = 0", connection)
                command.ExecuteNonQuery()
                command.Dispose()
                connection.Close()
            End Using

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Removes the GRB1 control named by Txt2 and returns its text to the grid it came from.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnObjDel.Click
        Try
            ' Refreshes DGV1 before any text is added back to it.
            Call DGV1_Refresh()
            For Ndx = 0 To GRB1.Controls.Count - 1
                ' The name match is exact and uses Txt2 untrimmed, while the prefix checks below
                ' use the trimmed text.
                If GRB1.Controls(Ndx).Name = Txt2.Text Then
                    Dim sText As String = GRB1.Controls(Ndx).Text
                    ' Names starting with "Tbl" or "Row" leave the handler at once, so those
                    ' controls are never removed here.
                    If Mid(Trim(Txt2.Text), 1, 3) = "Tbl" Or Mid(Trim(Txt2.Text), 1, 3) = "Row" Then
                        Exit Sub
                    Else
                        ' The fourth character of the name picks the list. For example, a name
                        ' "Lbl2x" gives "2" and its text goes to DGV2. Any other character removes
                        ' the control without listing it.
                        If Mid(Trim(Txt2.Text), 4, 1) = "1" Then
                            DGV1.Rows.Add(sText)
                        ElseIf Mid(Trim(Txt2.Text), 4, 1) = "2" Then
                            DGV2.Rows.Add(sText)
                        End If
                        GRB1.Controls.RemoveAt(Ndx)
                        ' Calls the mouse-down handler with this click's sender and arguments
                        ' right after the removal.
                        Form1_MouseDown(sender, e)
                        ' Required because the loop bound was fixed at the start. After RemoveAt
                        ' the collection is one shorter, so carrying on could index past its end.
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Click Event Change Font 
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFont.Click
        Try
            ' Cancel leaves every control unchanged.
            If FD1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' There is no Exit For, so every GRB1 control carrying that name gets the chosen font.
            For ikw As Integer = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(ikw).Name = Txt2.Text Then
                    GRB1.Controls(ikw).Font = FD1.Font
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Click Event For ForeColor
    ''' </summary>
    Private Sub Btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFocolor.Click
        Try
            If CD1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Every control whose name matches receives the picked text color.
            For ikw As Integer = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(ikw).Name = Txt2.Text Then
                    GRB1.Controls(ikw).ForeColor = CD1.Color
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Click Event For Backcolor
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackColor.Click
        Try
            ' CD1 is the same ColorDialog used for the text color, and it opens on whichever color
            ' was last chosen.
            If CD1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            For ikw As Integer = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(ikw).Name = Txt2.Text Then
                    GRB1.Controls(ikw).BackColor = CD1.Color
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Close Form From Here
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Any exception raised while closing is passed to ERROR_CODE instead of propagating.
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            ' All of the preview work is in btnPreview; this handler only wraps it in the shared
            ' error reporting.
            btnPreview()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
