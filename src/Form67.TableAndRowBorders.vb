' Lets the user place movable white group boxes for table and line borders inside GRB1, and draws
' dashed outline rectangles (red for the table, blue for the row) on ShapeContainer canvases found
' again later by their names "TblCanvas" and "RowCanvas". Each scroll handler writes its scrollbar
' value into a text box, then removes and disposes the matching canvas and redraws it from both
' text boxes through AddTblDrw or AddRowDrw. Those methods then write the same values back into
' the text boxes and scrollbars, so text, scrollbar and drawing stay in step. Choosing a design
' empties GRB1 and reloads that design's file. Every handler except Button1_Click passes
' exceptions to ERROR_CODE.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub BtnTbl_Click(sender As System.Object, e As System.EventArgs) Handles BtnTbl.Click
        Try
            ' The group box is named txtBox but is a plain GroupBox. It is placed at the left
            ' edge, 831 wide, the same width the outline canvases use.
            Dim txtBox As New GroupBox
            txtBox.Left = 2
            txtBox.Height = 400
            txtBox.Width = 831
            txtBox.AutoSize = False
            txtBox.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            txtBox.Top = 400
            txtBox.BackColor = Color.White
            If LANG = 0 Then
                txtBox.Text = "حدود الجدول"
            Else
                txtBox.Text = "Table Borders"
            End If
            txtBox.Name = "TblDrw"
            txtBox.AllowDrop = True
            txtBox.SendToBack()
            GRB1.Controls.Add(txtBox)
            ' Registers the group box with worker against GRB1, and bindControls applies the
            ' registration. This lets the user move and resize the box inside GRB1.
            worker.boundControls.Add(New MoveResizeControl.controlHandler.boundControl(GRB1, txtBox))
            worker.bindControls()
            ' The handler is attached only after the box is added and bound, so the initial sizing
            ' above does not trigger Tbl_Resize.
            AddHandler txtBox.Resize, AddressOf Tbl_Resize
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub AddTblDrw(TLeft As Single, TWidth As Single, Ttop As Single, Theight As Single)
        Try
            ' Each call makes a new canvas, so a caller must first remove the old "TblCanvas", as
            ' the scroll handlers do, or outlines pile up.
            Dim NewCanvas As New ShapeContainer
            NewCanvas.Name = "TblCanvas"
            Dim dravilix As New Microsoft.VisualBasic.PowerPacks.RectangleShape
            dravilix.Name = "dravilix"
            dravilix.BorderColor = Color.Red

            ' CInt rounds the Single coordinates half to even, so a top of 10.5 becomes 10 and
            ' 11.5 becomes 12.
            dravilix.Left = CInt(TLeft)
            dravilix.Width = CInt(TWidth)
            dravilix.Height = CInt(Theight)
            dravilix.Top = CInt(Ttop)
            dravilix.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash

            dravilix.BorderWidth = 5
            dravilix.BorderColor = Color.Red

            ' Setting Parent adds the rectangle to the canvas's shapes. The canvas is then added
            ' to GRB1 and raised above the group boxes so the outline stays visible.
            dravilix.Parent = NewCanvas

            GRB1.Controls.Add(NewCanvas)
            NewCanvas.BringToFront()
            ' The text boxes are updated before the scrollbars. If a value lies outside a
            ' scrollbar's Minimum to Maximum range, the Value assignment throws into the Catch,
            ' but the text boxes already hold the new numbers.
            TxtTblH.Text = "" : TxtTblH.Text = Theight
            TxtTblT.Text = "" : TxtTblT.Text = Ttop
            VSCTblTop.Value = Ttop
            VSCTblHeight.Value = Theight
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub VSCTblTop_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs)
        Try
            ' Only this scrollbar's value comes from the event. The redraw below reads top and
            ' height from the two text boxes, so both must hold numbers or CSng throws into the
            ' Catch.
            TxtTblT.Text = Format(VSCTblTop.Value)
            For Each CTL As Control In GRB1.Controls
                If TypeOf CTL Is ShapeContainer Then
                    If Trim(CTL.Name) = "TblCanvas" Then
                        With GRB1.Controls
                            .Remove(CTL)
                            CTL.Dispose()
                            ' For example, a top of 120 with "400" in TxtTblH redraws AddTblDrw(2,
                            ' 831, 120, 400), which sets VSCTblTop back to 120. If no "TblCanvas"
                            ' exists, only the text box changes.
                            AddTblDrw(2, 831, CSng(TxtTblT.Text), CSng(TxtTblH.Text))
                        End With
                    End If
                End If
            Next
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub VSCTblHeight_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs)
        Try
            ' Same flow as the top handler. The new height comes from the scrollbar, and the top
            ' is read back from TxtTblT.
            TxtTblH.Text = Format(VSCTblHeight.Value)
            For Each CTL As Control In GRB1.Controls
                If TypeOf CTL Is ShapeContainer Then
                    If Trim(CTL.Name) = "TblCanvas" Then
                        With GRB1.Controls
                            .Remove(CTL)
                            CTL.Dispose()
                            AddTblDrw(2, 831, CSng(TxtTblT.Text), CSng(TxtTblH.Text))
                        End With
                    End If
                End If
            Next
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub AddRowDrw(TLeft As Single, TWidth As Single, Ttop As Single, Theight As Single)
        Try
            ' Row outlines get their own canvas name, so the row handlers replace only the blue
            ' rectangle and leave the table outline alone.
            Dim NewCanvas As New ShapeContainer
            NewCanvas.Name = "RowCanvas"
            Dim dravilix As New Microsoft.VisualBasic.PowerPacks.RectangleShape

            dravilix.Name = "Rhassan"

            dravilix.Left = CInt(TLeft)
            dravilix.Width = CInt(TWidth)
            dravilix.Height = CInt(Theight)
            dravilix.Top = CInt(Ttop)
            ' Border width is left at the shape's default, unlike the 5-pixel table outline.
            dravilix.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
            dravilix.BorderColor = Color.Blue
            dravilix.Parent = NewCanvas
            GRB1.Controls.Add(NewCanvas)
            TxtRowH.Text = "" : TxtRowH.Text = Theight
            TxtRowT.Text = "" : TxtRowT.Text = Ttop
            ' As in AddTblDrw, an out-of-range top or height throws here after the text boxes are
            ' already updated.
            VSCRowTop.Value = Ttop
            VSCRowHeight.Value = Theight
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub VSCRowTop_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs)
        Try
            TxtRowT.Text = Format(VSCRowTop.Value)
            For Each CTL As Control In GRB1.Controls
                If TypeOf CTL Is ShapeContainer Then
                    If Trim(CTL.Name) = "RowCanvas" Then
                        With GRB1.Controls
                            .Remove(CTL)
                            CTL.Dispose()
                            ' The redraw uses TxtRowT and TxtRowH and keeps the row outline at
                            ' left 2 and width 831.
                            AddRowDrw(2, 831, CSng(TxtRowT.Text), CSng(TxtRowH.Text))
                        End With
                    End If
                End If
            Next
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub VSCRowHeight_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs)
        Try
            ' The height comes from the scrollbar, and the top is re-read from TxtRowT for the
            ' redraw.
            TxtRowH.Text = Format(VSCRowHeight.Value)
            For Each CTL As Control In GRB1.Controls
                If TypeOf CTL Is ShapeContainer Then
                    If Trim(CTL.Name) = "RowCanvas" Then
                        With GRB1.Controls
                            .Remove(CTL)
                            CTL.Dispose()
                            AddRowDrw(2, 831, CSng(TxtRowT.Text), CSng(TxtRowH.Text))
                        End With
                    End If
                End If
            Next
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnRow_Click(sender As System.Object, e As System.EventArgs) Handles BtnRow.Click
        Try
            Dim txtBox As New System.Windows.Forms.GroupBox
            txtBox.Left = 2
            ' The line-border box is 50 high at top 420 and uses the same resize handler as the
            ' table box.
            txtBox.Height = 50
            txtBox.Width = 831
            txtBox.AutoSize = False
            txtBox.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            txtBox.Top = 420
            txtBox.BackColor = Color.White
            If LANG = 0 Then
                txtBox.Text = "حدود السطر"
            Else
                txtBox.Text = "Line Borders"
            End If
            txtBox.Name = "RowDrw"
            txtBox.AllowDrop = True
            txtBox.SendToBack()
            GRB1.Controls.Add(txtBox)
            worker.boundControls.Add(New MoveResizeControl.controlHandler.boundControl(GRB1, txtBox))
            worker.bindControls()
            AddHandler txtBox.Resize, AddressOf Tbl_Resize
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbDsnLst_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbDsnLst.SelectedIndexChanged
        Try
            ' The controls are copied to an array before Clear. The copy keeps them reachable so
            ' each one can be disposed after GRB1 releases it.
            Dim OldCtls(GRB1.Controls.Count - 1) As Control
            GRB1.Controls.CopyTo(OldCtls, 0)
            GRB1.Controls.Clear()
            ' The worker's selection is cleared before the old controls are disposed.
            worker.deselectAll()
            For Each OldCtl As Control In OldCtls
                OldCtl.Dispose()
            Next
            ' Builds the design file name from "PDes" plus two lookups in DsnLst.mdb with the same
            ' filter, passing DesType and then DesNum. A type "INV" and number "3" give
            ' "PDesINV3". Single quotes are doubled so a name like "Client's List" becomes the
            ' literal 'Client''s List'.
            TxtDsnFile.Text = "" : TxtDsnFile.Text = "PDes" & GetGeneralString(DATA_PATH & "\DsnLst.mdb", "DsnLst", "Select * from DsnLst " & "Where DesType = '" & Replace(Trim(TxtDocType.Text), "'", "''") & "' And DesName = '" & Replace(Trim(CmbDsnLst.Text), "'", "''") & "' ", "DesType") & GetGeneralString(DATA_PATH & "\DsnLst.mdb", "DsnLst", "Select * from DsnLst " & "Where DesType = '" & Replace(Trim(TxtDocType.Text), "'", "''") & "' And DesName = '" & Replace(Trim(CmbDsnLst.Text), "'", "''") & "' ", "DesNum")
            If Not Panel1.Visible Then Panel1.Visible = True
            ' The design table loads from DATA_PATH with the ".Mdb" extension, and all its objects
            ' are then inserted using that same trimmed name.
            Load_Des_Tble(DATA_PATH & "\" & Trim(TxtDsnFile.Text) & ".Mdb", Trim(TxtDsnFile.Text))
            Insert_All_Object(Trim(TxtDsnFile.Text), Trim(TxtDsnFile.Text))
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Label6_Click(sender As System.Object, e As System.EventArgs) Handles Label6.Click
        Try
            Dim c1 As String
            ' c1 starts as Nothing, which concatenates as an empty string. Each entry is prefixed
            ' with a line break, so the message begins with a blank line and then shows each
            ' control as "Name - Text".
            For Each CTL As Control In GRB1.Controls
                c1 = c1 & vbCrLf & CTL.Name & " - " & CTL.Text
            Next
            MsgBox(c1)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Lists only control names, one per line, with no leading blank line. It has no Try, so an
    ''' exception is not passed to ERROR_CODE.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Dim c1 As String
        For Each CTL As Control In GRB1.Controls
            ' Trim of the initial Nothing gives "", so the first name is assigned directly and
            ' later names are appended after a line break.
            If Trim(c1) <> "" Then
                c1 = c1 & vbCrLf & CTL.Name.ToString
            Else
                c1 = CTL.Name.ToString
            End If
        Next
        MsgBox(c1)
    End Sub
End Class
