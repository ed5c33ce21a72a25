' Applies control settings stored in a database table to a Windows form at runtime, and blanks out
' a row of a DataGridView. GetAllControlsInForm first walks the form's buttons and containers to
' build a list of control names. It then queries the given table once per name through a single
' reused ADO command and recordset. Each matching row's font, size, position, colour, state,
' tooltip and language-dependent text is pushed onto the control, with one ToolTip shared by all
' of them. GPrepEmptyRpw stands apart and writes placeholder values into one grid row.
Partial Module Module1

    '******************************* SUB GetAllControlsInForm ******************************
    Sub GetAllControlsInForm(ByVal DsnDbName As String, ByVal DsnTblName As String, ByVal TrgtForm As Form)
        Dim I, K, i2 As Integer
        I = 0
        ' Holds at least indices 0 to 100, and one slot for every control on the form.
        Dim CSearchName(Math.Max(100, FindAllChildren(TrgtForm).Count)) As String
        Dim str As String
        ' Only the form's direct children are examined, and each check compares exact types, so
        ' subclasses of Button or of the containers are not picked up. Plain controls sitting
        ' directly on the form, such as a TextBox, are not collected either.
        For Each seachcontrol As Control In TrgtForm.Controls
            '********************** Search for containers and buttons
            If seachcontrol.GetType Is GetType(Button) Then
                CSearchName(I) = seachcontrol.Name.ToString : I = I + 1
            End If
            ' A TabControl contributes its own name, each page's name and each page's direct
            ' children; anything nested deeper inside a page is not descended into.
            If seachcontrol.GetType Is GetType(TabControl) Then
                CSearchName(I) = seachcontrol.Name.ToString : I = I + 1
                For Each currPage As Control In seachcontrol.Controls
                    CSearchName(I) = currPage.Name.ToString : I = I + 1
                    For Each childcontrol As Control In currPage.Controls
                        CSearchName(I) = childcontrol.Name.ToString : I = I + 1
                    Next
                Next
            End If
            ' GroupBox, Panel and FlowLayoutPanel are handled alike: the container name plus its
            ' direct children, one level only.
            If seachcontrol.GetType Is GetType(GroupBox) Then
                CSearchName(I) = seachcontrol.Name.ToString : I = I + 1
                For Each currentcontrol As Control In seachcontrol.Controls
                    CSearchName(I) = currentcontrol.Name.ToString : I = I + 1
                Next
            End If

            If seachcontrol.GetType Is GetType(Panel) Then
                CSearchName(I) = seachcontrol.Name.ToString : I = I + 1
                For Each currentcontrol As Control In seachcontrol.Controls
                    CSearchName(I) = currentcontrol.Name.ToString : I = I + 1
                Next
            End If
            If seachcontrol.GetType Is GetType(FlowLayoutPanel) Then
                CSearchName(I) = seachcontrol.Name.ToString : I = I + 1
                For Each currentcontrol As Control In seachcontrol.Controls
                    CSearchName(I) = currentcontrol.Name.ToString : I = I + 1
                Next
            End If
        Next

        For K = 0 To UBound(CSearchName)
            If Trim(CSearchName(K)) <> "" Then str = str & CSearchName(K) & vbCrLf
        Next K
        start_time = Now
        ' One ToolTip serves every control configured below. Delays are in milliseconds, so a tip
        ' appears after 1 second, stays for 5 seconds, and reshows 50 ms after moving between
        ' controls. ShowAlways lets tips appear even when the form is not active.
        Dim newtp_1 As New System.Windows.Forms.ToolTip
        newtp_1.AutoPopDelay = 5000
        newtp_1.InitialDelay = 1000
        newtp_1.ReshowDelay = 50
        newtp_1.ShowAlways = True
        newtp_1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        newtp_1.ToolTipTitle = "معلومات توضيحية"
        newtp_1.UseAnimation = True

        ' Fallback font used when a row's FONTNAME is blank.
        Dim DefFontName As String = ""
        Dim DefFontSize As Integer = 10
        ' Declared as Object so every property below is late-bound. A control without ReadOnly
        ' (READONLY and LOCKED), TEXTALIGN or MaxLength raises a runtime error when its row fills
        ' that field.
        Dim frmctrl As New Object
        Dim cn As New ADODB.Connection
        cn.Open(SqlProviderStr)
        Dim rs2 As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        ' The single placeholder is bound to the parameter appended below. The command and its
        ' parameter are built once, and only the parameter value changes per name.
        cmd.CommandText = "SELECT * FROM " & DsnTblName & " WHERE FIELD = ? AND TASK = '101' ORDER BY TASK"
        Dim prmField As ADODB.Parameter = cmd.CreateParameter("FIELD", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255)
        cmd.Parameters.Append(prmField)
        With rs2
            ' Walks the collected names in the order found, one query round trip per name.
            For i2 = 0 To (I - 1)
                prmField.Value = Trim(CSearchName(i2))
                .Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic,
                                                                              ADODB.LockTypeEnum.adLockOptimistic)
                ' A name with no matching row leaves its control untouched. Otherwise only the
                ' first record is read. Each setting below is applied only when its column's
                ' trimmed text is non-empty; a NULL column becomes an empty string through
                ' DBNull.ToString, so NULLs keep the design-time value.
                If .BOF And .EOF Then
                Else
                    ' Find with True searches all descendants, and the first match receives the
                    ' settings if two controls share a name. In the settings that follow, Val
                    ' yields a Double that late binding converts to Boolean: "0" hides or
                    ' disables, and "1" shows or enables. READONLY and LOCKED both write ReadOnly,
                    ' and LOCKED runs second. So READONLY 1 with LOCKED 0 leaves the control
                    ' editable.
                    frmctrl = TrgtForm.Controls.Find(CSearchName(i2), True)(0)
                    '.......................................................................FONTNAME
                    If Trim(.Fields("FONTNAME").Value.ToString) <> "" Then
                        ' If a font name is given but FONTZ is blank, the font stays as designed;
                        ' FONTZ is passed straight in as the point size.
                        If Trim(.Fields("FONTZ").Value.ToString) <> "" Then
                            frmctrl.Font = New System.Drawing.Font(Trim(.Fields("FONTNAME").Value.ToString), .Fields("FONTZ").Value)
                        End If
                    Else
                        ' A blank FONTNAME applies the default font and size whatever FONTZ holds.
                        frmctrl.Font = New System.Drawing.Font(DefFontName, DefFontSize)
                    End If
                    '.......................................................................HEIGHT
                    If Trim(.Fields("HEIGHT").Value.ToString) <> "" Then frmctrl.Height = .Fields("HEIGHT").Value
                    '.......................................................................TABINDEX
                    If Trim(.Fields("TABINDEX").Value.ToString) <> "" Then frmctrl.TabIndex = .Fields("TABINDEX").Value
                    '.......................................................................WIDTH
                    If Trim(.Fields("WIDTH").Value.ToString) <> "" Then frmctrl.Width = .Fields("WIDTH").Value
                    '.......................................................................TOP
                    If Trim(.Fields("TOP").Value.ToString) <> "" Then frmctrl.Top = .Fields("TOP").Value
                    '.......................................................................BAKCOLOR
                    If Trim(.Fields("BAKCOLOR").Value.ToString) <> "" Then frmctrl.BackColor = Color.FromKnownColor(Val(.Fields("BAKCOLOR").Value))
                    '.......................................................................VISIBLE
                    If Trim(.Fields("SDIS").Value.ToString) <> "" Then frmctrl.Visible = Val(.Fields("SDIS").Value)
                    '.......................................................................ENABLE
                    If Trim(.Fields("ENABLE").Value.ToString) <> "" Then frmctrl.Enabled = Val(.Fields("ENABLE").Value)
                    '.......................................................................READONLY
                    If Trim(.Fields("READONLY").Value.ToString) <> "" Then frmctrl.ReadOnly = Val(.Fields("READONLY").Value)
                    '.......................................................................LOCKED
                    If Trim(.Fields("LOCKED").Value.ToString) <> "" Then frmctrl.ReadOnly = Val(.Fields("LOCKED").Value)
                    '.......................................................................ToolTips
                    If Trim(.Fields("ObjNotes").Value.ToString) <> "" Then newtp_1.SetToolTip(frmctrl, Trim(.Fields("ObjNotes").Value.ToString))
                    ' Header text, left position, right-to-left, text alignment and maximum length
                    ' are applied only when LANG is 0. Under any other value those properties keep
                    ' their design-time settings.
                    If LANG = 0 Then
                        '.......................................................................Header
                        If Trim(.Fields("HEADA").Value.ToString) <> "" Then frmctrl.Text = (.Fields("HEADA").Value.ToString)
                        '.......................................................................LEFTA
                        If Trim(.Fields("LEFTA").Value.ToString) <> "" Then frmctrl.Left = .Fields("LEFTA").Value
                        '.......................................................................RTL
                        If Trim(.Fields("RTLA").Value.ToString) <> "" Then frmctrl.RightToLeft = .Fields("RTLA").Value
                        '.......................................................................LTXTALIN
                        If Trim(.Fields("TXTALIN").Value.ToString) <> "" Then frmctrl.TEXTALIGN = .Fields("TXTALIN").Value
                        '.......................................................................MAXLEN
                        If Trim(.Fields("MAXLEN").Value.ToString) <> "" Then frmctrl.MaxLength = .Fields("MAXLEN").Value
                    End If
                End If
                ' The same recordset is reopened on the next pass, and ADO refuses Open on an
                ' already open recordset, so this Close must run every iteration, including when
                ' no row matched.
                .Close()
            Next
        End With
        ' The connection is opened once for the whole run and released only after every name has
        ' been processed.
        cn.Close()
    End Sub

    ''' <summary>
    ''' Puts one row into a blank state: text columns get empty strings, price and amount columns
    ''' get 0, and columns 6, 16, 17 and 18 get 1. The row at TRowNo must already exist and the grid
    ''' must have at least 26 columns, or the indexer throws.
    ''' </summary>
    Sub GPrepEmptyRpw(ByVal TRowNo As Integer, ByVal TDgv1 As System.Windows.Forms.DataGridView)
        TDgv1.Rows(TRowNo).Cells(0).Value = "" '.....................id_no
        TDgv1.Rows(TRowNo).Cells(1).Value = "" '....................id_name
        TDgv1.Rows(TRowNo).Cells(2).Value = "" '....................id_stor
        TDgv1.Rows(TRowNo).Cells(3).Value = "" '...................id_stor1
        TDgv1.Rows(TRowNo).Cells(4).Value = "" '.................varname
        TDgv1.Rows(TRowNo).Cells(5).Value = "" '.................varstyle
        ' The cells are written out of column order, so when adding a column, check the whole list
        ' for its index rather than only the neighbouring lines.
        TDgv1.Rows(TRowNo).Cells(6).Value = 1 '.................id_stat
        TDgv1.Rows(TRowNo).Cells(16).Value = 1 '.................id_stat
        TDgv1.Rows(TRowNo).Cells(17).Value = 1 '.................id_stat
        TDgv1.Rows(TRowNo).Cells(18).Value = 1 '.....................wka
        TDgv1.Rows(TRowNo).Cells(7).Value = 0 '...............cost_price
        TDgv1.Rows(TRowNo).Cells(8).Value = 0 '...............sell_price
        TDgv1.Rows(TRowNo).Cells(9).Value = 0 '...............price_perc
        TDgv1.Rows(TRowNo).Cells(10).Value = "" '.................id_vat
        TDgv1.Rows(TRowNo).Cells(11).Value = "" '.................vat_perc
        TDgv1.Rows(TRowNo).Cells(12).Value = 0 '.................vat_amo
        TDgv1.Rows(TRowNo).Cells(13).Value = 0 '.................net_amo
        TDgv1.Rows(TRowNo).Cells(14).Value = "" '.................id_whkr
        TDgv1.Rows(TRowNo).Cells(15).Value = "" '...............namewhkr
        TDgv1.Rows(TRowNo).Cells(19).Value = 0 '...............costpric1
        TDgv1.Rows(TRowNo).Cells(20).Value = 0 '...............costpric2
        TDgv1.Rows(TRowNo).Cells(21).Value = "" '...................type
        TDgv1.Rows(TRowNo).Cells(22).Value = "" '.................itemage
        TDgv1.Rows(TRowNo).Cells(23).Value = "" '.................code_no
        TDgv1.Rows(TRowNo).Cells(24).Value = "" '.........old_item_code
        TDgv1.Rows(TRowNo).Cells(25).Value = "" '...............ITEMYEAR
        TDgv1.Rows(TRowNo).Cells(WM_SETTINGCHANGE).Value = "" '.....................unit1
    End Sub
    '******************************* End GPrepEmptyRpw *************************************
End Module
