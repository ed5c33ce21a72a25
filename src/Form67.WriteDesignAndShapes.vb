' Saves a print design and adds shapes to it. SaveDes walks the controls on GRB1 and sorts each
' one by its control type and the first three letters of its name. It writes each control's
' position, size, colors and font into the table named by S_DbName, updating existing rows for Txt
' fields and inserting new rows for the other kinds. The button handlers add shapes to GRB1 and
' register them with worker, or change a control's z-order, which also changes the order in which
' SaveDes visits the controls. A control whose name lacks one of the prefixes SaveDes checks is
' never saved.
Imports System.Data.SqlClient
Imports System.Reflection

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' S_Case 1 sorts each shape into FiledType "01", "02" or "03" from its Top against the
    ''' TxtRowT/TxtRowH and TxtTblT/TxtTblH boxes, and it also saves the Tbl and Row frames. S_Case
    ''' 0 puts every shape in "01" and skips the frames. Any other S_Case leaves FiledType as the
    ''' empty string set at the top of the loop.
    ''' </summary>
    Private Sub SaveDes(ByVal S_Case As Integer, ByVal S_DbName As String, ByVal S_TblName As String)
        Dim LCONDB As New OleDb.OleDbConnection
        Try
            If Trim(TxtDsnName.Text) = "" Then
            Else
            End If
            ' All statements below share this one open connection. The Finally block disposes it,
            ' so it is closed on success and on error alike.
            LCONDB = New OleDb.OleDbConnection(SqlProviderStr)
            LCONDB.Open()
            Dim OleDbCommand1 As New OleDb.OleDbCommand
            Dim STR1 As String = ""
            Dim S_FiledType As String = ""
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            Dim dt As DataTable = New DataTable()
            ' Runs before the SDis reset and before the inserts below, so it acts on the rows left
            ' from the previous save.
            Call DeleteUnDataShape(Trim(S_DbName), "")
            Dim Ctl As Object = New Object()
            ' Every row is first marked as not displayed. Only Txt rows that are matched again
            ' below get SDis = 1, so a field whose control is gone from GRB1 stays at 0.
            OleDbCommand1 = New OleDb.OleDbCommand("Update " & S_DbName & "  Set SDis = 0 ", LCONDB)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Dispose()
            ' GRB1.Controls is ordered by z-order, so the rows are inserted in front-to-back
            ' order.
            For Each C As Control In GRB1.Controls
                STR1 = ""
                S_FiledType = ""
                If C.GetType Is GetType(System.Windows.Forms.TextBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Txt" Then
                    ' Ctl is typed Object, so Ctl.TextAlign is resolved by late binding at run
                    ' time. Control itself has no TextAlign member.
                    Ctl = C
                    ' Check FiledType
                    If S_Case = 1 Then

                        ' Both bounds are strict, and Val gives 0 for non-numeric box text. For
                        ' example, with RowT=200, RowH=30, TblT=180 and TblH=300: Top 210 gives
                        ' "02", Top 500 gives "03", and Top 100 or exactly 200 gives "01".
                        If C.Top > Val(TxtRowT.Text) And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    ' Txt fields update the existing row whose ObjName equals the control name. If
                    ' no such row exists, the update affects zero rows and that field is not
                    ' saved. FontSize uses InvariantCulture so 8.25 is written with a dot in any
                    ' locale. Val of a Boolean gives -1 or 0, so Math.Abs stores bold and italic
                    ' as 1 or 0.
                    STR1 = "Update " & S_DbName & "  Set PLeft = " & C.Left & " , PTop = " & C.Top & " , PWidth = " & C.Width & " , PHeight = " & C.Height & "  , BColor = '" & C.BackColor.ToArgb & "'   , FontName = '" & C.Font.Name & "'  , FontSize = " & C.Font.Size.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , FontColor = '" & C.ForeColor.ToArgb & "' ,FontBold = " & Math.Abs(Val(C.Font.Bold)) & " , FontItalic = " & Math.Abs(Val(C.Font.Italic)) & " , SDis = 1 , TextHAlign = " & Ctl.TextAlign & " , FiledType = '" & S_FiledType.Trim & "' Where ObjName = '" & Trim(C.Name) & "' "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                ElseIf C.GetType Is GetType(System.Windows.Forms.TextBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Lbl" Then
                    Ctl = C
                    If S_Case = 1 Then
                        If C.Top > Val(TxtRowT.Text) And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    ' Lbl controls are inserted as new rows on every call rather than updated.
                    ' Their trimmed text goes into TitleA through the single positional "?"
                    ' parameter, so it is not spliced into the SQL.
                    STR1 = "Insert Into " & S_DbName & "  (SKind,     FiledType       ,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             BColor               ,          FontName       ,          FontSize     ,          FontColor             ,          FontBold                    ,          FontItalic                    , SDis ,       ObjName      ,ftype ,      TextHAlign     ,        TitleA           ) Values    ('02' ,'" & S_FiledType.Trim & "'," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,'" & C.Font.Name & "' ," & C.Font.Size.ToString(System.Globalization.CultureInfo.InvariantCulture) & " ,'" & C.ForeColor.ToArgb & "' ," & Math.Abs(Val(C.Font.Bold)) & " ," & Math.Abs(Val(C.Font.Italic)) & " ,  1   ,'" & C.Name & "' , 'S'  ," & Ctl.TextAlign & ",?)        "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    OleDbCommand1.Parameters.AddWithValue("?", Trim(C.Text))
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                ElseIf C.GetType Is GetType(System.Windows.Forms.TextBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Lin" Then
                    Ctl = C
                    If S_Case = 1 Then
                        If C.Top > Val(TxtRowT.Text) And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    ' Lin shapes store only geometry and BackColor, with ShapSize fixed at 0 and
                    ' no font data.
                    STR1 = "Insert Into " & S_DbName & "  (SKind,     FiledType       ,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             BColor               ,ShapSize  , SDis ,       ObjName      ) Values    ('03' ,'" & S_FiledType.Trim & "'," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,   0      ,  1   ,'" & C.Name & "' )        "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                ElseIf C.GetType Is GetType(System.Windows.Forms.TextBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "LnV" Then
                    Ctl = C
                    If S_Case = 1 Then
                        ' Unlike the other kinds, vertical lines use an inclusive lower bound with
                        ' a 3-pixel allowance. With RowT=200, a line at Top 197 counts as "02",
                        ' while a Txt field at 197 would be "01".
                        If C.Top >= Val(TxtRowT.Text) - 3 And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    STR1 = "Insert Into " & S_DbName & "  (SKind,     FiledType       ,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             BColor               ,ShapSize  , SDis ,       ObjName      ) Values    ('04' ,'" & S_FiledType.Trim & "'," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,   0      ,  1   ,'" & C.Name & "' )        "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                ElseIf C.GetType Is GetType(System.Windows.Forms.TextBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Rec" Then
                    Ctl = C
                    If S_Case = 1 Then
                        If C.Top > Val(TxtRowT.Text) And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    ' Rec rectangles store their BackColor in the FontColor column rather than in
                    ' BColor.
                    STR1 = "Insert Into " & S_DbName & "  (SKind,     FiledType       ,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             FontColor            ,ShapSize  , SDis ,       ObjName      ) Values     ('09' ,'" & S_FiledType.Trim & "'," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,   0      ,  1   ,'" & C.Name & "' )        "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                ElseIf C.GetType Is GetType(System.Windows.Forms.GroupBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Tbl" Then
                    Ctl = C
                    If S_Case = 1 Then
                        ' Table and row frames are GroupBoxes, saved only when S_Case is 1, and
                        ' always with FiledType "01".
                        STR1 = "Insert Into " & S_DbName & "  (SKind,FiledType,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             FontColor            ,ShapSize  , SDis ,       ObjName      ) Values         ('15' ,   '01'  ," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,   0      ,  1   ,'" & C.Name & "' )        "
                        OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                        OleDbCommand1.ExecuteNonQuery()
                        OleDbCommand1.Dispose()
                    End If
                ElseIf C.GetType Is GetType(System.Windows.Forms.GroupBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Row" Then
                    Ctl = C
                    If S_Case = 1 Then
                        STR1 = "Insert Into " & S_DbName & "  (SKind,FiledType,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,             FontColor            ,ShapSize  , SDis ,       ObjName      ) Values         ('16' ,   '01'  ," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,'" & C.BackColor.ToArgb & "'   ,   0      ,  1   ,'" & C.Name & "' )        "
                        OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                        OleDbCommand1.ExecuteNonQuery()
                        OleDbCommand1.Dispose()
                    End If
                ElseIf C.GetType Is GetType(System.Windows.Forms.PictureBox) And Microsoft.VisualBasic.Left(Trim(C.Name), 3) = "Pho" Then
                    Ctl = C
                    If S_Case = 1 Then

                        If C.Top > Val(TxtRowT.Text) And C.Top < Val(TxtRowT.Text) + Val(TxtRowH.Text) Then
                            S_FiledType = "02" : ElseIf C.Top > Val(TxtTblT.Text) + Val(TxtTblH.Text) Then
                            S_FiledType = "03" : Else
                            S_FiledType = "01" : End If
                    ElseIf S_Case = 0 Then : S_FiledType = "01" : End If

                    ' AddCond receives the picture's Tag, which BtnPhoto_Click sets to the chosen
                    ' file path. Convert.ToString turns a missing Tag into an empty string.
                    STR1 = "Insert Into " & S_DbName & "  (SKind,    FiledType   ,        PLeft     ,        PTop     ,        PWidth     ,        PHeight     ,     AddCond       ,ShapSize  , SDis ,       ObjName      ) Values       ('17' ,'" & S_FiledType & "'," & C.Left & " ," & C.Top & " ," & C.Width & " ," & C.Height & " ,? ,   0      ,  1   ,'" & C.Name & "' )        "
                    OleDbCommand1 = New OleDb.OleDbCommand(STR1, LCONDB)
                    ' OleDb binds parameters by position, not by name, so the one "?" placeholder
                    ' in the SQL takes this value.
                    OleDbCommand1.Parameters.AddWithValue("?", Convert.ToString(C.Tag))
                    OleDbCommand1.ExecuteNonQuery()
                    OleDbCommand1.Dispose()
                End If
            Next
            ' The printer (g_pdocCoreSample_PrintPage) reads the page from RType (01 the data field
            ' MSG of the document, 03 the text MSG) and PosLeft..PosHeight: the saved data fields and
            ' texts are written there too, and a data field taken off the page is not printed.
            OleDbCommand1 = New OleDb.OleDbCommand("Update " & S_DbName & " Set RType = Case When SKind = '02' Then '03' When SDis = 0 Then '' Else '01' End , MSG = Case When SKind = '02' Then TitleA Else MSG End , PosLeft = PLeft , PosTop = PTop , PosWidth = PWidth , PosHeight = PHeight Where SKind In ('01', '02') ", LCONDB)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Dispose()
            If Chk67NewDes.Checked = True Then
                ' The design list is reloaded, and the previous index is restored only if it still
                ' fits the new count. An index of -1 (nothing selected) also passes the check and
                ' leaves nothing selected.
                Dim ind As Integer = CmbDsnLst.SelectedIndex
                CmbDsnLst.Items.Clear()
                ' Doubling single quotes keeps a document type that contains an apostrophe from
                ' ending the SQL string early.
                GFILL_cmbbox("", "Select * from DsnLst Where DesType = '" & Trim(TxtDocType.Text).Replace("'", "''") & "' order by DesNum Asc", "DesName", CmbDsnLst)
                If CmbDsnLst.Items.Count > 0 And (CmbDsnLst.Items.Count - 1) >= ind Then
                    CmbDsnLst.SelectedIndex = ind
                End If
            End If
            LblInfo.Text = "Last saved at " & System.DateTime.Now()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Reports the error through ERROR_CODE with the quoted description, the form title and
            ' method name, the error number, and the text of the stack trace that follows its last
            ' "e". The other handlers below report errors the same way.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
            LCONDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a blank, read-only, bordered TextBox at 50,50 as a rectangle shape. AutoSize is turned
    ''' off so the 50-pixel height is kept.
    ''' </summary>
    Private Sub BtnRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRec.Click
        Try
            Dim Rec = New TextBox()
            Rec.ReadOnly = True
            Rec.Left = 50
            Rec.Height = 50
            Rec.AutoSize = False
            Rec.Top = 50
            Rec.BackColor = System.Drawing.SystemColors.Window
            Rec.Text = ""
            ' SaveDes saves this control only if its name starts with "Rec".
            Rec.Name = GetRecName()
            Rec.BorderStyle = BorderStyle.FixedSingle
            Rec.AllowDrop = True
            Rec.SendToBack()
            ' The control must be in GRB1.Controls for SaveDes to find it. Registering it with
            ' worker and calling bindControls then ties it to GRB1 through worker.
            Me.GRB1.Controls.Add(Rec)
            worker.boundControls.Add(New MoveResizeControl.controlHandler.boundControl(Me.GRB1, Rec))
            worker.bindControls()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sends to the back every control on GRB1 whose name exactly matches Txt2 (the comparison is
    ''' case-sensitive). This also moves the control within GRB1.Controls, which changes its insert
    ''' order in SaveDes.
    ''' </summary>
    Private Sub BtnSTB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSTB.Click
        Try
            For Each C As Control In GRB1.Controls
                If C.Name = Txt2.Text Then C.SendToBack()
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The opposite of BtnSTB_Click: the matching control is brought to the front and moves to the
    ''' start of the Controls order.
    ''' </summary>
    Private Sub BtnBTF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBTF.Click
        Try
            For Each C As Control In GRB1.Controls
                If C.Name = Txt2.Text Then C.BringToFront()
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A vertical line is drawn as a black TextBox 1 pixel wide and 100 pixels high, with AutoSize
    ''' off so the height is kept. SaveDes recognises it only by the "LnV" name prefix.
    ''' </summary>
    Private Sub BtnLin2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLin2.Click
        Try
            Dim Line2 = New TextBox()
            Line2.Left = 50
            Line2.Height = 100
            Line2.Width = 1
            Line2.AutoSize = False
            Line2.Top = 50
            Line2.BackColor = Color.Black
            Line2.Text = ""
            Line2.Name = GetLnVName()
            Line2.AllowDrop = True
            Line2.SendToBack()
            Me.GRB1.Controls.Add(Line2)
            worker.boundControls.Add(New MoveResizeControl.controlHandler.boundControl(Me.GRB1, Line2))
            worker.bindControls()
            ' The Resize handler is attached only after the control is added and bound, so the
            ' size changes made during setup above do not raise it.
            AddHandler Line2.Resize, New EventHandler(AddressOf Line2_Resize)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPhoto.Click
        Try
            ' FilterIndex is 1-based, so 2 preselects the JPEG entry of the three filters.
            OpenD1.InitialDirectory = "C:\Documents and Settings\user\My Documents\My Pictures"
            OpenD1.Filter = "BMP FILES (*.BMP)|*.BMP|JPEG FILES (*.JPEG)|*.JPEG|JPG FILES (*.JPG)|*.JPG"
            OpenD1.FilterIndex = 2
            OpenD1.RestoreDirectory = True
            If OpenD1.ShowDialog() = DialogResult.OK Then
                Dim Pho = New PictureBox()
                Pho.SizeMode = PictureBoxSizeMode.StretchImage
                ' Loading a Bitmap from a file keeps the file locked until the Bitmap is disposed.
                ' The Dispose call below releases it once a copy has been made.
                Dim OriginalImg As New Bitmap(OpenD1.FileName)
                Rem Store image file path into picBox
                Pho.Tag = OpenD1.FileName
                Rem display image from path
                Pho.Image = CType(OriginalImg, Image)
                Dim OrigRec As New Rectangle(0, 0, OriginalImg.Width, OriginalImg.Height)
                ' The picture is redrawn into a fixed 106x100 bitmap without keeping its aspect
                ' ratio. For example, an 800x600 photo is squeezed to 106x100.
                Dim ScaledImg As New Bitmap(106, 100)
                Dim DestRect As New Rectangle(0, 0, 106, 100)
                Using graph As Graphics = Graphics.FromImage(ScaledImg)
                    graph.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    graph.DrawImage(OriginalImg, DestRect, OrigRec, GraphicsUnit.Pixel)
                End Using
                ' Image is switched to the scaled copy before the original is disposed, so the
                ' PictureBox never holds the disposed bitmap.
                Pho.Image = CType(ScaledImg, Image)
                OriginalImg.Dispose()

                ' SaveDes saves a PictureBox only when its name starts with "Pho". The control is
                ' added and registered with worker in the same way as the other shapes.
                Pho.Name = GetPhotoName()
                Pho.AllowDrop = True
                Pho.SendToBack()
                Me.GRB1.Controls.Add(Pho)
                worker.boundControls.Add(New MoveResizeControl.controlHandler.boundControl(Me.GRB1, Pho))
                worker.bindControls()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
End Class
