' Builds dashboard icon buttons at runtime from the DesDeskTop table and places them in the form's
' flow panels. AddIconsFromMdb opens an ADO connection with SqlProviderStr and reads the
' qualifying rows in IndexNo order. For each row it styles four identical buttons and adds each
' one to the panel named in that row's CtrlFLP, AccFLP, WarehFLP or ShowrFLP column. After the
' connection closes, every Button found in the twelve listed FLP panels is subscribed to
' Button1_Click. Errors go to ERROR_CODE, and any ADO object still open is then closed.
Option Strict Off
Imports ADODB
Imports System.Data.SqlClient


Partial Public Class Form30
    Inherits System.Windows.Forms.Form

#Region "Created 27-5-2018"

    ''' <summary>
    ''' Each call adds a fresh set of buttons. It also adds one more Click subscription to every
    ''' button already in the listed panels, so a second call makes older buttons raise
    ''' Button1_Click twice.
    ''' </summary>
    Private Sub AddIconsFromMdb()
        ' Declared outside the Try so the Catch block can still close whichever of the two objects
        ' was opened before a failure.
        Dim O_CNNDB2 As Connection = Nothing, O_RECDB2 As Recordset = Nothing
        Try
            Dim BtnMdul As New Button, m As Integer = 0
            Dim _LeftMargin As Integer = 0, _topMargin As Integer = 0, _RightMargin As Integer = 0, _BottomMargin As Integer = 0
            Dim _fontName As String = "", _fontsize As Integer
            Dim nmbr As Integer
            Dim _fontBackColor As Color, _fontForeColor As Color
            O_CNNDB2 = New Connection
            O_CNNDB2.Open(SqlProviderStr)
            Dim RsButCTR As New Recordset : O_RECDB2 = RsButCTR
            With O_RECDB2

                ' Only rows with Tdis = 1 and TaskType = 0 are read, and at least one of the four
                ' panel columns must be non-empty. Ascending IndexNo sets the order in which
                ' buttons are added, which is also their flow order inside each panel.
                .Open("SELECT * from DesDeskTop WHere Tdis = 1 And TaskType = 0 And Not(CtrlFLP = '' And ACCFLP = '' And WarehFLP = '' And ShowrFLP = '' )" &
                      " order by IndexNo ASC ", O_CNNDB2, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                ' BOF and EOF are both true only on an empty recordset. In that case the message
                ' is shown and the loop is skipped, but the code below still closes the objects
                ' and wires handlers for buttons already in the panels.
                If .BOF And .EOF Then
                    MsgBox("OkKK")
                Else
                    .MoveFirst()
                    Do Until .EOF
                        ' Four buttons are built for every row, one per panel column. A button
                        ' whose column is empty is styled but never added to any control.
                        BtnMdul = New Button : Dim BtnMdul_acc = New Button : Dim BtnMdul_War = New Button : Dim BtnMdul_show = New Button
                        ' All four copies carry the same DocType tag, so only the one-character
                        ' prefix added to Name later tells them apart.
                        BtnMdul.Tag = O_RECDB2.Fields("DocType").Value.ToString
                        BtnMdul_acc.Tag = BtnMdul.Tag : BtnMdul_War.Tag = BtnMdul.Tag : BtnMdul_show.Tag = BtnMdul.Tag
                        ' An empty color name falls back to Black for text. An empty back color
                        ' falls back to White below.
                        If Trim(O_RECDB2.Fields("TForColor").Value.ToString) <> "" Then
                            _fontForeColor = Color.FromName(O_RECDB2.Fields("TForColor").Value.ToString)
                        Else
                            _fontForeColor = Color.FromName("Black")
                        End If
                        BtnMdul.ForeColor = _fontForeColor : BtnMdul_acc.ForeColor = BtnMdul.ForeColor : BtnMdul_War.ForeColor = BtnMdul.ForeColor : BtnMdul_show.ForeColor = BtnMdul.ForeColor
                        If Trim(O_RECDB2.Fields("TBakColor").Value.ToString) <> "" Then
                            _fontBackColor = Color.FromName(O_RECDB2.Fields("TBakColor").Value.ToString)
                        Else
                            _fontBackColor = Color.White
                        End If
                        BtnMdul.BackColor = _fontBackColor : BtnMdul_acc.BackColor = BtnMdul.BackColor : BtnMdul_War.BackColor = BtnMdul.BackColor : BtnMdul_show.BackColor = BtnMdul.BackColor
                        BtnMdul.ImageAlign = O_RECDB2.Fields("TImagAlighn").Value
                        ' Field.Value is an Object. Option Strict Off lets it convert to Integer
                        ' implicitly, so a non-numeric margin value throws, and the rest of the
                        ' load stops in the Catch.
                        If Trim(O_RECDB2.Fields("MrginL").Value.ToString) <> "" Then
                            _LeftMargin = O_RECDB2.Fields("MrginL").Value
                        Else
                            _LeftMargin = 0
                        End If

                        If Trim(O_RECDB2.Fields("Mrgint").Value.ToString) <> "" Then
                            _topMargin = O_RECDB2.Fields("Mrgint").Value
                        Else
                            _topMargin = 0
                        End If

                        If Trim(O_RECDB2.Fields("Mrginr").Value.ToString) <> "" Then
                            _RightMargin = O_RECDB2.Fields("Mrginr").Value
                        Else
                            _RightMargin = 0
                        End If

                        If Trim(O_RECDB2.Fields("Mrginb").Value.ToString) <> "" Then
                            _BottomMargin = O_RECDB2.Fields("Mrginb").Value
                        Else
                            _BottomMargin = 0
                        End If
                        ' Padding takes left, top, right, bottom. For example, margins of '5', '',
                        ' '5' and '10' give Padding(5, 0, 5, 10) on all four buttons.
                        BtnMdul.Margin = New Padding(_LeftMargin, _topMargin, _RightMargin, _BottomMargin)
                        BtnMdul_acc.Margin = BtnMdul.Margin
                        BtnMdul_War.Margin = BtnMdul.Margin
                        BtnMdul_show.Margin = BtnMdul.Margin

                        Dim BtnWidth As Integer
                        Dim BtnHieght As Integer
                        ' Empty size columns fall back to 230 by 266. For example, an empty
                        ' TObjWidth with TObjHeight 120 gives Size(230, 120).
                        If Trim(O_RECDB2.Fields("TObjWidth").Value.ToString) <> "" Then
                            BtnWidth = O_RECDB2.Fields("TObjWidth").Value
                        Else
                            BtnWidth = 230
                        End If
                        If Trim(O_RECDB2.Fields("TObjHeight").Value.ToString) <> "" Then
                            BtnHieght = O_RECDB2.Fields("TObjHeight").Value
                        Else
                            BtnHieght = 266
                        End If
                        BtnMdul.Size = New Size(BtnWidth, BtnHieght) : BtnMdul_acc.Size = BtnMdul.Size
                        BtnMdul_War.Size = BtnMdul.Size : BtnMdul_show.Size = BtnMdul.Size

                        ' Button text comes from TIconTitle or TIconTitleEn depending on LANG, and
                        ' all four copies share it. The Name set further down always uses
                        ' TIconTitle, whatever the language.
                        If LANG = CLanguage.A Then
                            BtnMdul.Text = O_RECDB2.Fields("TIconTitle").Value.ToString

                        ElseIf LANG = CLanguage.E Then
                            BtnMdul.Text = O_RECDB2.Fields("TIconTitleEn").Value.ToString
                        End If
                        BtnMdul_acc.Text = BtnMdul.Text : BtnMdul_War.Text = BtnMdul.Text : BtnMdul_show.Text = BtnMdul.Text
                        BtnMdul.TextAlign = ContentAlignment.BottomCenter
                        BtnMdul_acc.TextAlign = BtnMdul.TextAlign : BtnMdul_War.TextAlign = BtnMdul.TextAlign : BtnMdul_show.TextAlign = BtnMdul.TextAlign

                        ' The font columns follow the same LANG split. An empty name gives Times
                        ' New Roman and an empty size gives 9.
                        If LANG = CLanguage.A Then

                            If Trim(O_RECDB2.Fields("TFontName").Value.ToString) <> "" Then
                                _fontName = O_RECDB2.Fields("TFontName").Value
                            Else
                                _fontName = "Times New Roman"
                            End If
                            If Trim(O_RECDB2.Fields("TFontSize").Value.ToString) <> "" Then
                                _fontsize = O_RECDB2.Fields("TFontSize").Value
                            Else
                                _fontsize = 9
                            End If
                        ElseIf LANG = CLanguage.E Then

                            If Trim(O_RECDB2.Fields("TFontNameEn").Value.ToString) <> "" Then
                                _fontName = O_RECDB2.Fields("TFontNameEn").Value
                            Else
                                _fontName = "Times New Roman"
                            End If
                            If Trim(O_RECDB2.Fields("TFontSizeEn").Value.ToString) <> "" Then
                                _fontsize = O_RECDB2.Fields("TFontSizeEn").Value
                            Else
                                _fontsize = 9
                            End If
                        End If
                        ' One Font instance is created per row and assigned to all four buttons.
                        BtnMdul.Font = New Font(CType(_fontName, String), _fontsize, FontStyle.Regular)
                        BtnMdul_acc.Font = BtnMdul.Font : BtnMdul_War.Font = BtnMdul.Font : BtnMdul_show.Font = BtnMdul.Font

                        ' Dir returns an empty string when no normal file exists at that path, so
                        ' a missing image file leaves the buttons without an image instead of
                        ' throwing. Each button loads its own Image object from the same file.
                        If Trim(O_RECDB2.Fields("TImagPath").Value.ToString) <> "" Then
                            If Dir(Img_PATH + "\" + O_RECDB2.Fields("TImagPath").Value.ToString, FileAttribute.Normal) <> "" Then

                                BtnMdul.Image = System.Drawing.Bitmap.FromFile(Img_PATH & "\" & O_RECDB2.Fields("TImagPath").Value.ToString)
                                BtnMdul_acc.Image = System.Drawing.Image.FromFile(Img_PATH & "\" & O_RECDB2.Fields("TImagPath").Value.ToString)
                                BtnMdul_War.Image = System.Drawing.Image.FromFile(Img_PATH & "\" & O_RECDB2.Fields("TImagPath").Value.ToString)
                                BtnMdul_show.Image = System.Drawing.Image.FromFile(Img_PATH & "\" & O_RECDB2.Fields("TImagPath").Value.ToString)
                            End If

                        End If

                        ' Flat style with a zero border, LightSteelBlue while pressed and
                        ' WhiteSmoke on hover. These settings are applied identically to all four
                        ' copies.
                        BtnMdul.FlatStyle = Windows.Forms.FlatStyle.Flat
                        BtnMdul_acc.FlatStyle = BtnMdul.FlatStyle : BtnMdul_War.FlatStyle = BtnMdul.FlatStyle : BtnMdul_show.FlatStyle = BtnMdul.FlatStyle : BtnMdul.FlatAppearance.BorderSize = 0 : BtnMdul_acc.FlatAppearance.BorderSize = 0 : BtnMdul_War.FlatAppearance.BorderSize = 0 : BtnMdul_show.FlatAppearance.BorderSize = 0
                        BtnMdul.FlatAppearance.BorderColor = Color.White : BtnMdul_acc.FlatAppearance.BorderColor = Color.White : BtnMdul_War.FlatAppearance.BorderColor = Color.White : BtnMdul_show.FlatAppearance.BorderColor = Color.White

                        ' Every button starts disabled; nothing in this method enables them.
                        BtnMdul.Enabled = False : BtnMdul_acc.Enabled = False : BtnMdul_War.Enabled = False : BtnMdul_show.Enabled = False
                        BtnMdul.FlatAppearance.MouseDownBackColor = Color.LightSteelBlue : BtnMdul_acc.FlatAppearance.MouseDownBackColor = Color.LightSteelBlue : BtnMdul_War.FlatAppearance.MouseDownBackColor = Color.LightSteelBlue : BtnMdul_show.FlatAppearance.MouseDownBackColor = Color.LightSteelBlue
                        BtnMdul.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke : BtnMdul_acc.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke : BtnMdul_War.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke : BtnMdul_show.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke

                        ' The prefixes 1, 0, 4 and 5 keep the names of a row's four copies
                        ' distinct, and each is followed by the TIconTitle text.
                        If Trim(O_RECDB2.Fields("CtrlFLP").Value.ToString) <> "" Then
                            BtnMdul.Name = "1" & O_RECDB2.Fields("TIconTitle").Value.ToString
                            ' Controls.Find with True searches all nested children for the trimmed
                            ' name. FirstOrDefault yields Nothing when no match exists, and in
                            ' that case the button is simply not placed. A match that is not a
                            ' FlowLayoutPanel fails the implicit conversion and ends up in the
                            ' Catch.
                            Dim C_Flowpanel7 As FlowLayoutPanel = Me.Controls.Find(Trim(O_RECDB2.Fields("CtrlFLP").Value.ToString), True).FirstOrDefault()
                            If Not C_Flowpanel7 Is Nothing Then
                                C_Flowpanel7.Controls.Add(BtnMdul)
                            End If
                        End If

                        ' Same placement step for the AccFLP column, using the button with the '0'
                        ' prefix.
                        If Trim(O_RECDB2.Fields("AccFLP").Value.ToString) <> "" Then
                            BtnMdul_acc.Name = "0" & O_RECDB2.Fields("TIconTitle").Value.ToString
                            Dim C_Flowpanel6 As FlowLayoutPanel = Me.Controls.Find(Trim(O_RECDB2.Fields("AccFLP").Value.ToString), True).FirstOrDefault()
                            If Not C_Flowpanel6 Is Nothing Then
                                C_Flowpanel6.Controls.Add(BtnMdul_acc)
                            End If

                        End If

                        ' Same placement step for the WarehFLP column, using the button with the
                        ' '4' prefix.
                        If Trim(O_RECDB2.Fields("WarehFLP").Value.ToString) <> "" Then
                            BtnMdul_War.Name = "4" & O_RECDB2.Fields("TIconTitle").Value.ToString
                            Dim C_Flowpanel6 As FlowLayoutPanel = Me.Controls.Find(Trim(O_RECDB2.Fields("WarehFLP").Value.ToString), True).FirstOrDefault()
                            If Not C_Flowpanel6 Is Nothing Then
                                C_Flowpanel6.Controls.Add(BtnMdul_War)
                            End If

                        End If
                        ' Same placement step for the ShowrFLP column, using the button with the
                        ' '5' prefix.
                        If Trim(O_RECDB2.Fields("ShowrFLP").Value.ToString) <> "" Then
                            BtnMdul_show.Name = "5" & O_RECDB2.Fields("TIconTitle").Value.ToString
                            Dim C_Flowpanel6 As FlowLayoutPanel = Me.Controls.Find(Trim(O_RECDB2.Fields("ShowrFLP").Value.ToString), True).FirstOrDefault()
                            If Not C_Flowpanel6 Is Nothing Then
                                C_Flowpanel6.Controls.Add(BtnMdul_show)
                            End If

                        End If

                        ' Without MoveNext the Do Until .EOF loop would never end.
                        .MoveNext()
                    Loop
                End If
            End With
            ' Both ADO objects are closed here on the success path. The recordset reference is
            ' cleared, so the Catch check skips it if a later step fails.
            O_RECDB2.Close()
            O_RECDB2 = Nothing
            O_CNNDB2.Close()
            Dim btn As Button = Nothing

            ' Handlers are attached only to buttons in these twelve panels. A button placed by
            ' name into any other FlowLayoutPanel is added but gets no Click handler here.
            ' Pre-existing buttons in these panels are included as well.
            For Each ctrl As Control In FLP1.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP2.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP3.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP6.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP7.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next
            For Each ctrl As Control In FLP8.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP12.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next
            For Each ctrl As Control In FLP13.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP14.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP18.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next
            For Each ctrl As Control In FLP19.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

            For Each ctrl As Control In FLP20.Controls
                If TypeOf ctrl Is Button Then
                    BtnMdul = DirectCast(ctrl, Button)
                    AddHandler BtnMdul.Click, AddressOf Button1_Click
                End If
            Next

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'",
                  Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "",
                  Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
            ' The State checks stop an already-closed object from being closed a second time. A
            ' recordset that was never assigned is skipped by the Nothing test.
            If O_RECDB2 IsNot Nothing AndAlso O_RECDB2.State <> ObjectStateEnum.adStateClosed Then O_RECDB2.Close()
            If O_CNNDB2 IsNot Nothing AndAlso O_CNNDB2.State <> ObjectStateEnum.adStateClosed Then O_CNNDB2.Close()
        End Try
    End Sub

#End Region

End Class
