' Lets the user build a layout inside the GRB1 container by adding multiline text boxes, thin
' black bars and thumbnail pictures. Each new control is registered with the shared worker object
' so it can be moved and resized. Each control gets a generated name, and the alignment buttons
' later find a text box by matching that name against Txt2.Text. Every method wraps its body in
' Try/Catch and passes the error text, "form title:method name", the error number and the tail of
' the stack trace to ERROR_CODE. After the print preview dialog closes, mn and page_no are reset.
Imports System.Drawing.Printing
Imports MoveResizeControl
Imports System.Data.OleDb
Imports Zen.Barcode
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub btnPreview()
        Try
            ppdCoreSample.WindowState = FormWindowState.Maximized

            ' ShowDialog blocks until the preview window is closed, so the resets below run only
            ' afterwards. They are skipped if the dialog throws.
            ppdCoreSample.ShowDialog()
            mn = 0
            page_no = 1

        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' btnPreview catches its own errors, so this handler's Catch only sees failures
            ' outside that call.
            btnPreview()
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Clears the selection held by worker, then repaints the form and GRB1 so any
            ' selection marks drawn earlier disappear.
            worker.deselectAll()
            Me.Invalidate()
            ' The loop variable is not used inside the loop. GRB1 is refreshed once per child
            ' control, and not at all when it has no children.
            For xx = 0 To GRB1.Controls.Count - 1
                GRB1.Refresh()
            Next

        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntxt.Click
        Try
            ' txt has no local declaration here, so the new box is stored in a variable that
            ' outlives this call. It is overwritten on each click.
            txt = New TextBox
            ' LANG = 0 gives the Arabic placeholder text; any other value gives the English one.
            If LANG = 0 Then txt.Text = "اكتب النص هنا" Else txt.Text = "Type text here"
            ' The "Lbl" names are the ones the alignment buttons look up through Txt2.Text.
            txt.Name = GetLblName()
            txt.Left = 10
            txt.Top = 10
            txt.Width = 120
            txt.Height = 24
            txt.MaxLength = 190
            txt.Font = New Font("Tahoma", 9)
            txt.ForeColor = Color.Black
            txt.BorderStyle = BorderStyle.FixedSingle
            ' Multiline lets the 24-pixel height set above take effect instead of a height fixed
            ' by the font.
            txt.Multiline = True
            GRB1.Controls.Add(txt)
            txt.BringToFront()
            ' The control must be added to GRB1 before it is bound, and bindControls is called
            ' again after each addition.
            worker.boundControls.Add(New controlHandler.boundControl(GRB1, txt))
            worker.bindControls()
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns "Lbl" plus the lowest number no child of GRB1 uses, compared after Trim. On a match
    ''' the counter grows and the scan restarts from the first child, because a child already passed
    ''' may equal the new candidate. With children Lbl1 and Lbl0, Lbl0 matches so the counter
    ''' becomes 1. The restart then matches Lbl1, giving 2. A clean pass returns "Lbl2". The return
    ''' type is Object, and the result is Nothing if an exception is caught.
    ''' </summary>
    Private Function GetLblName()
        Try

            GRB1.Refresh()
            Dim t = ""
            Dim XName = 0
Again:
            For Each cnt As Control In GRB1.Controls

                If Trim(cnt.Name) = "Lbl" & XName Then
                    XName = XName + 1
                    GoTo Again
                End If
            Next
            t = "Lbl" & XName
            Return t
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Uses the same restart-on-match scan as GetLblName, with the "Rec" prefix.
    ''' </summary>
    Private Function GetRecName()
        Try
            GRB1.Refresh()
            Dim t = ""
            Dim XName = 0
Again:
            For Each cnt As Control In GRB1.Controls

                If Trim(cnt.Name) = "Rec" & XName Then
                    XName = XName + 1
                    GoTo Again
                End If
            Next
            t = "Rec" & XName
            Return t
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Uses the same scan with the "Lin" prefix; BtnLin_Click names its bars with this.
    ''' </summary>
    Private Function GetLinName()
        Try
            GRB1.Refresh()
            Dim t = ""
            Dim XName = 0
Again:
            For Each cnt As Control In GRB1.Controls

                If Trim(cnt.Name) = "Lin" & XName Then
                    XName = XName + 1
                    GoTo Again
                End If
            Next
            t = "Lin" & XName
            Return t
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Uses the same scan with the "Pho" prefix.
    ''' </summary>
    Private Function GetPhotoName()
        Try
            GRB1.Refresh()
            Dim t = ""
            Dim XName = 0
Again:
            For Each cnt As Control In GRB1.Controls

                If Trim(cnt.Name) = "Pho" & XName Then
                    XName = XName + 1
                    GoTo Again
                End If
            Next
            t = "Pho" & XName
            Return t
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Uses the same scan with the "LnV" prefix.
    ''' </summary>
    Private Function GetLnVName()
        Try
            GRB1.Refresh()
            Dim t = ""
            Dim XName = 0
Again:
            For Each cnt As Control In GRB1.Controls

                If Trim(cnt.Name) = "LnV" & XName Then
                    XName = XName + 1
                    GoTo Again
                End If
            Next
            t = "LnV" & XName
            Return t
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Private Sub BtnLin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLin.Click
        Try
            ' This local txt hides the outer txt, so adding a bar leaves the last text box
            ' reference unchanged.
            Dim txt As New TextBox
            txt.Left = 50
            ' AutoSize = False lets a single-line TextBox take a 1-pixel height instead of one
            ' derived from its font. With the black background set below, the box shows as a
            ' horizontal line.
            txt.Height = 1
            txt.AutoSize = False
            txt.ReadOnly = True
            txt.Top = 50
            txt.BackColor = Color.Black
            txt.Text = ""
            txt.Name = GetLinName()
            txt.AllowDrop = True
            txt.SendToBack()
            GRB1.Controls.Add(txt)
            worker.boundControls.Add(New controlHandler.boundControl(GRB1, txt))
            worker.bindControls()
            ' The handler is attached after binding, so later resizes through worker go through
            ' Line_Resize.
            AddHandler txt.Resize, AddressOf Line_Resize
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Heights of 2 and 3 pixels are kept. Anything taller snaps back to 1, so dragging can stretch
    ''' the bar's length but not its thickness. sender is Object, so the Height access is
    ''' late-bound.
    ''' </summary>
    Private Sub Line_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If sender.Height > 3 Then sender.Height = 1
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' This is the width counterpart of Line_Resize. Widths above 3 pixels are set back to 1,
    ''' keeping a bar vertical and thin.
    ''' </summary>
    Private Sub Line2_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If sender.Width > 3 Then sender.Width = 1
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Whatever size is requested, this pins the sender to a width of 831 and a left edge of 2.
    ''' </summary>
    Private Sub Tbl_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            sender.Width = 831
            sender.left = 2
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage.Click
        Try
            Me.OpenD1.InitialDirectory = "C:\Documents and Settings\user\My Documents\My Pictures"
            ' FilterIndex is 1-based, so the value 2 set next preselects the JPG entry.
            Me.OpenD1.Filter = "BMP FILES (*.BMP)|*.BMP|JPG FILES (*.JPG)|*.JPG|JPEG FILES (*.JPEG)|*.JPEG"
            Me.OpenD1.FilterIndex = 2
            Me.OpenD1.RestoreDirectory = True

            If Me.OpenD1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The bitmap is loaded from the chosen file. Any load failure ends up in the Catch
                ' below, and no control is added.
                Dim bmp As New Bitmap(OpenD1.FileName)
                Dim PB As New PictureBox
                PB.SizeMode = PictureBoxSizeMode.StretchImage
                ' The name comes from the PicNo counter, not from a scan of GRB1 like the other
                ' name helpers.
                PB.Name = "pic" & Trim(PicNo)
                PB.Image = bmp

                Dim recIn As New Rectangle(0, 0, bmp.Width, bmp.Height)

                ' Every picture is redrawn into a fixed 106×100 bitmap, and aspect ratio is not
                ' kept. An 800×600 image is squeezed to 106×100 using bicubic sampling of the
                ' whole source rectangle.
                Dim bmp2 As New Bitmap(106, 100)
                Dim recOut As New Rectangle(0, 0, 106, 100)

                Using g As Graphics = Graphics.FromImage(bmp2)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(bmp, recOut, recIn, GraphicsUnit.Pixel)
                End Using
                ' The picture box is pointed at the scaled copy first, so the full-size bitmap can
                ' be disposed on the next line without the picture box still showing it.
                PB.Image = bmp2
                bmp.Dispose()
                ' Tag keeps the path of the original file, since the displayed image is only the
                ' scaled copy.
                PB.Tag = OpenD1.FileName
                GRB1.Controls.Add(PB)
                ' PicNo is advanced only on this success path, after the picture box is in GRB1. A
                ' cancelled dialog or a failed load leaves it unchanged.
                PicNo = PicNo + 1
                worker.boundControls.Add(New controlHandler.boundControl(GRB1, PB))
                worker.bindControls()
            End If
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRight.Click
        Try
            Dim objctrl As Control
            ' The search stops at the first child whose Name exactly equals Txt2.Text, whether or
            ' not that child is a TextBox. If nothing matches, nothing changes.
            For Each objctrl In GRB1.Controls
                If objctrl.Name = Txt2.Text Then
                    ' GetType Is matches TextBox exactly, so subclasses and picture boxes with the
                    ' same name are skipped.
                    If objctrl.GetType Is GetType(TextBox) Then
                        ' This button sets HorizontalAlignment.Left.
                        DirectCast(objctrl, TextBox).TextAlign = HorizontalAlignment.Left
                    End If
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCenter.Click
        Try
            Dim objctrl As Control
            ' Uses the same exact-name lookup as BtnRight_Click but centres the text.
            For Each objctrl In GRB1.Controls
                If objctrl.Name = Txt2.Text Then
                    If objctrl.GetType Is GetType(TextBox) Then
                        DirectCast(objctrl, TextBox).TextAlign = HorizontalAlignment.Center
                    End If
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Bound to BtnLeft.Click, this handler sets HorizontalAlignment.Right on the matched TextBox,
    ''' using the same lookup as the other alignment buttons.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
        Try
            Dim objctrl As Control
            For Each objctrl In GRB1.Controls
                If objctrl.Name = Txt2.Text Then
                    If objctrl.GetType Is GetType(TextBox) Then
                        DirectCast(objctrl, TextBox).TextAlign = HorizontalAlignment.Right
                    End If
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            Dim Str As Object
            Str = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(Str.ToString, Len(Str.ToString) - Str.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
End Class
