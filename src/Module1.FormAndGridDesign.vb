' Applies screen layouts stored in a design table to WinForms forms and grids at run time. A row
' with Task '001' supplies a default font, and rows with Task '101' hold per-control settings
' keyed by control name in FIELD. GForm_DESIGN01 loops over those rows and finds each control on
' the form. GForm_DESIGN04 loops over the form's controls instead and queries one row per control,
' using LANG to pick Arabic or English columns and Xtop to pick a top column. GDataGV_PREPARE
' builds a grid's columns from the rows of one task, and the progress bar and status label on
' MDIParent1 follow its work.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Imports WINAPP.DD_Main
Imports Zen.Barcode

Partial Module Module1

    ''' <summary>
    ''' Runs two queries over one connection. The first reads the default font and the second reads
    ''' the per-control rows. Each visible row is matched to a control anywhere in TrgtForm's
    ''' control tree, and the row's settings are copied onto it.
    ''' </summary>
    Public Sub GForm_DESIGN01(ByVal DsnDbName As String, _
                              ByVal DsnTblName As String, _
                              ByVal TrgtForm As Form, _
                              ByVal Xtop As Integer)

        ' ObjectS is typed Object, so each property set below is late-bound. Members such as
        ' READONLY, which only some controls have, are resolved at run time without a cast.
        Dim ObjectS As Object = New Object
        ' These defaults stay in force when the '001' row is absent or its HEADA or WIDTH column
        ' is blank.
        Dim FFONTNAME As String = "Tahoma"
        Dim FFONTSIZE As Integer = 9
        ' Holds 0 or 1, which is later passed where a FontStyle is expected: 0 is Regular and 1 is
        ' Bold.
        Dim FFONTSTYLE As Integer
        '-------------------------
        Dim cnSql As New OleDb.OleDbConnection
        Dim daSql As New OleDb.OleDbDataAdapter
        Dim dtSql As New DataTable
        '--------------------------
        cnSql = New OleDb.OleDbConnection(SqlProviderStr)
        '--------------------------
        daSql = New OleDb.OleDbDataAdapter("Select * from " & DsnTblName & " Where SDis = 1 And Task = '001' ", cnSql)
        dtSql = New DataTable("CustTbl")
        ' Fill opens a closed connection itself and closes it again afterwards, so no explicit
        ' Open call is needed.
        daSql.Fill(dtSql)
        If dtSql.Rows.Count > 0 Then
            ' In the '001' row, HEADA carries the font name and WIDTH the point size. For example,
            ' HEADA "Arial" and WIDTH "11" make every fallback font Arial 11.
            If Trim(dtSql.Rows(0).Item("HEADA").ToString) <> "" Then
                FFONTNAME = Trim(dtSql.Rows(0).Item("HEADA").ToString)
            End If
            If Trim(dtSql.Rows(0).Item("WIDTH").ToString) <> "" Then
                ' The trimmed string is converted implicitly to Integer, so WIDTH must hold a
                ' number.
                FFONTSIZE = Trim(dtSql.Rows(0).Item("WIDTH").ToString)
            End If
        End If
        dtSql.Clear()
        daSql.Dispose()
        '--------------------------
        daSql = New OleDb.OleDbDataAdapter("Select * from " & DsnTblName & " Where SDis = 1 And Task = '101' order by DNum ASC  ", cnSql)
        dtSql = New DataTable("CustTbl")

        daSql.Fill(dtSql)
        If dtSql.Rows.Count > 0 Then
            For I = 0 To dtSql.Rows.Count - 1
                If Trim(dtSql.Rows(I).Item("FIELD").ToString) <> "" Then
                    ' Passing True searches nested containers as well as the form's direct
                    ' children, and only the first match is used.
                    Dim FoundObjs() As Control = TrgtForm.Controls.Find((Trim(dtSql.Rows(I).Item("FIELD").ToString)), True)
                    If FoundObjs.Length > 0 Then
                        ObjectS = FoundObjs(0)
                    Else
                        ObjectS = Nothing
                    End If
                    If ObjectS IsNot Nothing Then
                        '--------------------------------------
                        If Trim(dtSql.Rows(I).Item("TFONTNAME").ToString) = "" OrElse _
                            Trim(dtSql.Rows(I).Item("FONTZ").ToString) = "" OrElse _
                            dtSql.Rows(I).Item("FONTZ") = 0 Then
                            ObjectS.Font = New Font(FFONTNAME, FFONTSIZE)
                        Else
                            ' A blank FontBold or a FontBold of 0 gives Regular, and any other
                            ' value gives Bold.
                            If Trim(dtSql.Rows(I).Item("FontBold").ToString) = "" OrElse _
                               dtSql.Rows(I).Item("FontBold") = 0 Then
                                FFONTSTYLE = 0
                            Else
                                FFONTSTYLE = 1
                            End If

                            ObjectS.Font = New Font(Trim(dtSql.Rows(I).Item("TFONTNAME").ToString), _
                                                    dtSql.Rows(I).Item("FONTZ").ToString, _
                                                    FFONTSTYLE, _
                                                    GraphicsUnit.Point)
                        End If
                        '--------------------------------------

                        If Trim(dtSql.Rows(I).Item("HEADA").ToString) <> "" Then
                            ObjectS.text = Trim(dtSql.Rows(I).Item("HEADA"))
                        End If

                        If Trim(dtSql.Rows(I).Item("LEFTA").ToString) <> "" Then
                            ObjectS.Left = dtSql.Rows(I).Item("LEFTA")
                        End If

                        If Trim(dtSql.Rows(I).Item("HEIGHT").ToString) <> "" Then
                            ObjectS.Height = dtSql.Rows(I).Item("HEIGHT")
                        End If

                        If Trim(dtSql.Rows(I).Item("WIDTH").ToString) <> "" Then
                            ObjectS.WIDTH = dtSql.Rows(I).Item("WIDTH")
                        End If
                        If Trim(dtSql.Rows(I).Item("XTOP").ToString) <> "" Then
                            ObjectS.TOP = dtSql.Rows(I).Item("XTOP")
                        End If
                        If Trim(dtSql.Rows(I).Item("TABINDEX").ToString) <> "" Then
                            ObjectS.TABINDEX = dtSql.Rows(I).Item("TABINDEX")
                        End If
                        ' The query kept only rows with SDis = 1, so Val returns 1 here and the
                        ' control ends up visible.
                        ObjectS.Visible = Val(dtSql.Rows(I).Item("SDIS"))

                        If Trim(dtSql.Rows(I).Item("ENABLE").ToString) <> "" Then
                            ObjectS.Enabled = dtSql.Rows(I).Item("ENABLE")
                        End If
                        If Trim(dtSql.Rows(I).Item("READONLY").ToString) <> "" Then
                            ObjectS.READONLY = dtSql.Rows(I).Item("READONLY")
                        End If


                        If Trim(dtSql.Rows(I).Item("BAKCOLOR").ToString) <> "" Then
                            ' In this method BAKCOLOR is read as a packed ARGB integer, not as a
                            ' colour name.
                            ObjectS.BackColor = Color.FromArgb(dtSql.Rows(I).Item("BAKCOLOR"))
                        End If

                    End If

                End If
            Next
        End If
        dtSql.Clear()
        daSql.Dispose()

        cnSql.Close()
    End Sub


    ''' <summary>
    ''' Walks every child control returned by FindAllChildren and looks up its Task '101' row by
    ''' control name, one query per control. Controls with no row keep their designer settings. LANG
    ''' 0 reads the base columns (HEADA, LEFTA, WIDTH, HEIGHT, XTOP), and LANG 1 reads the
    ''' E-suffixed ones.
    ''' </summary>
    Public Sub GForm_DESIGN04(ByVal DsnDbName As String, _
                              ByVal DsnTblName As String, _
                              ByVal TrgtForm As Form, _
                              ByVal Xtop As Integer)

        ' A Step of 1 makes the single PerformStep call at the end advance the bar by one per form
        ' designed.
        MDIParent1.TPrg1.Step = 1

        ' One ToolTip instance serves every control on this form, and each control's text comes
        ' from its ObjNotes column.
        Dim TooltipObj As New ToolTip()

        TooltipObj.AutoPopDelay = 5000
        TooltipObj.InitialDelay = 1000
        TooltipObj.ReshowDelay = 50
        TooltipObj.ShowAlways = True
        TooltipObj.ToolTipIcon = ToolTipIcon.Info
        TooltipObj.ToolTipTitle = "معلومات توضيحية"
        TooltipObj.UseAnimation = True

        Dim FONTNAME As String = ""
        Dim FONTSIZE As Integer = 10
        Dim FONTSTYLE As FontStyle = FontStyle.Regular
        Dim LFONTNAME As String = ""
        Dim LFONTSIZE As Integer = 10
        Dim LFONTSTYLE As FontStyle = FontStyle.Regular

        Dim cnSql As New OleDb.OleDbConnection
        Dim daSql As New OleDb.OleDbDataAdapter
        Dim dtSql As New DataTable
        '--------------------------
        cnSql = New OleDb.OleDbConnection(SqlProviderStr)
        '--------------------------
        daSql = New OleDb.OleDbDataAdapter("SELECT * FROM " & DsnTblName & " WHERE TASK = '001' ORDER BY TASK", cnSql)
        dtSql = New DataTable("CustTbl")
        daSql.Fill(dtSql)

        ' Rows.Count is converted to Boolean, so any nonzero count enters the block.
        If dtSql.Rows.Count Then

            ' Only a DBNull HEADA falls back to Tahoma.
            If Not IsDBNull(dtSql.Rows(0).Item("HEADA")) Then
                FONTNAME = dtSql.Rows(0).Item("HEADA").ToString
            Else
                FONTNAME = "Tahoma"
            End If

            If Trim(dtSql.Rows(0).Item("WIDTH").ToString) <> "" Then
                FONTSIZE = dtSql.Rows(0).Item("WIDTH")
            Else
                FONTSIZE = 10
            End If

            If Trim(dtSql.Rows(0).Item("FontBold").ToString) <> "" Then
                ' The numeric FontBold value is cast to the FontStyle flags. For example, 1 is
                ' Bold, 2 is Italic and 3 is Bold plus Italic.
                FONTSTYLE = dtSql.Rows(0).Item("FontBold")
            Else
                FONTSTYLE = FontStyle.Regular
            End If
        End If
        dtSql.Clear()
        daSql.Dispose()

        Dim List As New List(Of Control)()
        ' The list returned by FindAllChildren replaces the empty one created on the line above.
        List = FindAllChildren(TrgtForm)

        For I = 0 To List.Count - 1

            ' OleDb binds the ? placeholder by position, so the name "@FIELD" given to the
            ' parameter does not matter. Only the first matching row is used.
            daSql = New OleDb.OleDbDataAdapter("SELECT * FROM " & DsnTblName & " WHERE FIELD = ? AND TASK = '101' ORDER BY TASK , DNum ASC", cnSql)
            daSql.SelectCommand.Parameters.AddWithValue("@FIELD", Trim(List(I).Name))
            dtSql = New DataTable("CustTbl")
            daSql.Fill(dtSql)

            If dtSql.Rows.Count Then
                ' When TFONTNAME is set but FONTZ is blank, the font is left unchanged. The '001'
                ' default applies only when TFONTNAME is blank.
                If Trim(dtSql.Rows(0).Item("TFONTNAME").ToString) <> "" Then
                    If Trim(dtSql.Rows(0).Item("FONTZ").ToString) <> "" Then
                        List(I).Font = New Font(Trim(dtSql.Rows(0).Item("TFONTNAME").ToString), dtSql.Rows(0).Item("FONTZ"))
                    End If
                Else
                    List(I).Font = New Font(FONTNAME, FONTSIZE, FONTSTYLE)
                End If

                ' Any LANG value other than 0 or 1 skips the language-dependent settings, both
                ' here and further down.
                If LANG = 0 Then
                    If Trim(dtSql.Rows(0).Item("HEIGHT").ToString) <> "" Then
                        List(I).Height = dtSql.Rows(0).Item("HEIGHT")
                    End If
                ElseIf LANG = 1 Then
                    If Trim(dtSql.Rows(0).Item("HEIGHTE").ToString) <> "" Then
                        List(I).Height = dtSql.Rows(0).Item("HEIGHTE")
                    End If
                End If

                If Trim(dtSql.Rows(0).Item("TABINDEX").ToString) <> "" Then
                    List(I).TabIndex = dtSql.Rows(0).Item("TABINDEX")
                End If

                If LANG = 0 Then
                    If Trim(dtSql.Rows(0).Item("WIDTH").ToString) <> "" Then
                        List(I).WIDTH = dtSql.Rows(0).Item("WIDTH")
                    End If
                ElseIf LANG = 1 Then
                    If Trim(dtSql.Rows(0).Item("WIDTHE").ToString) <> "" Then
                        List(I).WIDTH = dtSql.Rows(0).Item("WIDTHE")
                    End If
                End If

                'XTOP

                If Xtop = 0 Then
                    If Trim(dtSql.Rows(0).Item("TOP").ToString) <> "" Then
                        List(I).TOP = dtSql.Rows(0).Item("TOP")
                    End If
                ElseIf Xtop = 1 Then
                    If LANG = 0 Then
                        If Trim(dtSql.Rows(0).Item("XTOP").ToString) <> "" Then
                            List(I).TOP = dtSql.Rows(0).Item("xTOP")
                        End If
                    ElseIf LANG = 1 Then
                        If Trim(dtSql.Rows(0).Item("XTOPE").ToString) <> "" Then
                            List(I).TOP = dtSql.Rows(0).Item("xTOPE")
                        End If
                    End If
                End If

                If Trim(dtSql.Rows(0).Item("FORCOLOR").ToString) <> "" Then
                    ' ForeColor is applied only when Xtop is 0 or 1. Like BAKCOLOR in
                    ' GForm_DESIGN01, FORCOLOR is read as a packed ARGB integer.
                    If Xtop = 0 Then
                        List(I).ForeColor = Color.FromArgb(dtSql.Rows(0).Item("FORCOLOR"))
                    ElseIf Xtop = 1 Then
                        List(I).ForeColor = Color.FromArgb(dtSql.Rows(0).Item("FORCOLOR"))
                    End If
                End If

                If Trim(dtSql.Rows(0).Item("SDIS").ToString) <> "" Then
                    ' Val turns the column into a number, so "0" hides the control and "1" or "2"
                    ' shows it.
                    List(I).Visible = (Val(dtSql.Rows(0).Item("SDIS")) <> 0)
                End If

                If Trim(dtSql.Rows(0).Item("ENABLE").ToString) <> "" Then
                    List(I).Enabled = dtSql.Rows(0).Item("ENABLE")
                End If
                '--------------
                If TypeOf (List(I)) Is TextBox Then
                    ' CObj switches to late binding so TextBox-only members can be set. LOCKED is
                    ' applied after READONLY, so a non-blank LOCKED decides: READONLY 1 with
                    ' LOCKED 0 leaves the box editable.
                    With CObj(List(I))
                        If Trim(dtSql.Rows(0).Item("READONLY").ToString) <> "" Then
                            .ReadOnly = dtSql.Rows(0).Item("READONLY")
                        End If
                        If Trim(dtSql.Rows(0).Item("TXTALIN").ToString) <> "" Then
                            ' TXTALIN is converted to HorizontalAlignment: 0 is Left, 1 is Right
                            ' and 2 is Center.
                            .TextAlign = dtSql.Rows(0).Item("TXTALIN")
                        End If
                        If Trim(dtSql.Rows(0).Item("MAXLEN").ToString) <> "" Then
                            .MaxLength = dtSql.Rows(0).Item("MAXLEN")
                        End If
                        If Trim(dtSql.Rows(0).Item("LOCKED").ToString) <> "" Then
                            ' LOCKED is the older name of ReadOnly (a VB6 text box's Locked).
                            .ReadOnly = Val(dtSql.Rows(0).Item("LOCKED"))
                        End If

                    End With
                End If
                '--------------
                If Trim(dtSql.Rows(0).Item("ObjNotes").ToString) <> "" Then
                    ' ObjNotes becomes the hover text shown under the shared tooltip's title.
                    TooltipObj.SetToolTip(List(I), Trim(dtSql.Rows(0).Item("ObjNotes")))
                End If

                If LANG = 0 Then
                    If Trim(dtSql.Rows(0).Item("HEADA").ToString) <> "" Then
                        List(I).text = dtSql.Rows(0).Item("HEADA").ToString
                    End If
                ElseIf LANG = 1 Then
                    If Trim(dtSql.Rows(0).Item("HEADE").ToString) <> "" Then
                        List(I).text = dtSql.Rows(0).Item("HEADE").ToString
                    End If
                End If

                If LANG = 0 Then
                    If Trim(dtSql.Rows(0).Item("LEFTA").ToString) <> "" Then
                        List(I).Left = dtSql.Rows(0).Item("LEFTA")
                    End If
                ElseIf LANG = 1 Then
                    If Trim(dtSql.Rows(0).Item("LEFTE").ToString) <> "" Then
                        List(I).Left = dtSql.Rows(0).Item("LEFTE")
                    End If
                End If

                ' LANG 0 lays the control out right-to-left and LANG 1 left-to-right.
                If LANG = 0 Then
                    List(I).RightToLeft = Windows.Forms.RightToLeft.Yes
                ElseIf LANG = 1 Then
                    List(I).RightToLeft = Windows.Forms.RightToLeft.No
                End If

            End If


            ' A new adapter and table are created on each pass, so both are released before the
            ' next control is looked up.
            dtSql.Clear()
            daSql.Dispose()

        Next


        cnSql.Close()

        ' The bar moves one Step (set to 1 above) per form, stopping at its Maximum, then it and
        ' the status text are cleared.
        MDIParent1.TPrg1.PerformStep()
        MDIParent1.TlSp9.Text = ""
        MDIParent1.TPrg1.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the design rows for TaskNo in DisIndex order. Each row's FIELD holds a column index,
    ''' not a control name. The grid is given one column per row, so FIELD values must fall between
    ''' 0 and the row count minus one; for example, five rows allow FIELD 0 to 4.
    ''' </summary>
    Public Sub GDataGV_PREPARE(ByVal DsnDbName As String, _
                               ByVal DsnTblName As String, _
                               ByVal TrgtForm As Form, _
                               ByVal DGV As DataGridView, _
                               ByVal ProcExpalin As String, _
                               ByVal TaskNo As String)

        MDIParent1.TlSp9.Text = ProcExpalin

        ' Clearing first ensures that columns from an earlier layout do not survive into the new
        ' one.
        DGV.Columns.Clear()

        Dim cnSql As New OleDb.OleDbConnection
        Dim daSql As New OleDb.OleDbDataAdapter
        Dim dtSql As New DataTable
        '--------------------------
        cnSql = New OleDb.OleDbConnection(SqlProviderStr)
        '--------------------------
        daSql = New OleDb.OleDbDataAdapter("SELECT * FROM " & DsnTblName & " WHERE TASK = ? ORDER BY DisIndex ASC", cnSql)
        daSql.SelectCommand.Parameters.AddWithValue("@TASK", Trim(TaskNo))
        dtSql = New DataTable("CustTbl")
        daSql.Fill(dtSql)

        If dtSql.Rows.Count Then

            ' Setting ColumnCount creates plain text columns, which the rows below then configure
            ' by index.
            DGV.ColumnCount = dtSql.Rows.Count

            MDIParent1.TPrg1.Minimum = 0
            ' Maximum equals the row count and Value rises by one per row, so the bar reaches
            ' Maximum exactly on the last row.
            MDIParent1.TPrg1.Maximum = dtSql.Rows.Count
            MDIParent1.TPrg1.Value = 0
            MDIParent1.TPrg1.Visible = True

            Dim ColIndex As Integer = 0

            For I = 0 To dtSql.Rows.Count - 1

                If Trim(dtSql.Rows(I).Item("FIELD").ToString) <> "" Then
                    ' Val parses the index; for example, "3" addresses the fourth column. A row
                    ' with a blank FIELD is skipped but still advances the progress bar.
                    ColIndex = Val(dtSql.Rows(I).Item("FIELD"))

                    If LANG = 0 Then
                        If Trim(dtSql.Rows(I).Item("HEADA").ToString) <> "" Then
                            DGV.Columns(ColIndex).HeaderText = dtSql.Rows(I).Item("HEADA").ToString
                        End If
                    ElseIf LANG = 1 Then
                        If Trim(dtSql.Rows(I).Item("HEADE").ToString) <> "" Then
                            DGV.Columns(ColIndex).HeaderText = dtSql.Rows(I).Item("HEADE").ToString
                        End If
                    End If

                    If Trim(dtSql.Rows(I).Item("WIDTH").ToString) <> "" Then
                        DGV.Columns(ColIndex).Width = dtSql.Rows(I).Item("WIDTH").ToString
                    End If

                    If Trim(dtSql.Rows(I).Item("SDIS").ToString) <> "" Then
                        ' The string is converted to Boolean, so "0" or "False" hides the column
                        ' and any other number or "True" shows it.
                        DGV.Columns(ColIndex).Visible = dtSql.Rows(I).Item("SDIS").ToString
                    End If

                    If Trim(dtSql.Rows(I).Item("READONLY").ToString) <> "" Then
                        ' Math.Abs makes both -1 (VB True) and 1 produce ReadOnly.
                        DGV.Columns(ColIndex).ReadOnly = Math.Abs(Val(dtSql.Rows(I).Item("READONLY")))
                    End If

                    If Trim(dtSql.Rows(I).Item("TABINDEX").ToString) <> "" Then
                        DGV.Columns(ColIndex).DisplayIndex = dtSql.Rows(I).Item("TABINDEX")
                    End If

                    If Trim(dtSql.Rows(I).Item("DisIndex").ToString) <> "" Then
                        ' DisIndex is assigned after TABINDEX, so when both are set DisIndex
                        ' decides the display position.
                        DGV.Columns(ColIndex).DisplayIndex = dtSql.Rows(I).Item("DisIndex")
                    End If

                    If Trim(dtSql.Rows(I).Item("BAKCOLOR").ToString) <> "" Then
                        ' Here BAKCOLOR is a known colour name such as "LightYellow", unlike the
                        ' ARGB integer used in GForm_DESIGN01.
                        DGV.Columns(ColIndex).DefaultCellStyle.BackColor = Color.FromName(Trim(dtSql.Rows(I).Item("BAKCOLOR").ToString))
                    End If

                    ' With sorting disabled, a header click cannot reorder rows away from the
                    ' sequence numbers written into column 0.
                    DGV.Columns(ColIndex).SortMode = DataGridViewColumnSortMode.NotSortable

                End If


                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
                MDIParent1.TlSp9.Text = ProcExpalin

            Next

        End If
        dtSql.Clear()
        daSql.Dispose()
        cnSql.Close()

        ' DefRowsNo empty rows are created, and column 0 numbers them from 1. For example, with
        ' DefRowsNo 20 the last row shows 20.
        DGV.RowCount = DefRowsNo
        For I = 0 To DGV.RowCount - 1
            DGV.Rows(I).Cells(0).Value = I + 1
        Next


        MDIParent1.TPrg1.Visible = False
        ' Unlike GForm_DESIGN04, which only empties the status label, this hides the label itself.
        MDIParent1.TlSp9.Visible = False

    End Sub



End Module
