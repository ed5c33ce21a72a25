Imports System.Collections.Generic
Imports System.Data.OleDb

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the item card, then writes it to the branch's Itms table: as a new row when
    ''' BTN_STAT is 1, or as an update when it is 2. Afterwards it makes sure the item has a WHS row
    ''' and stores each grid row's opening quantity, balance and rack. The checks run in order:
    ''' required fields and duplicate codes, then the VAT choices, then a VatPrep lookup. Any
    ''' failure shows a message and returns before anything is written. Blank numeric boxes are set
    ''' to zero first, because the SQL text is built from FormatNumber and Val on them. DGV1 feeds
    ''' both the Sal0Price columns of the Itms statement and the WHS columns, and SqlText escapes
    ''' the values that are spliced into SQL rather than bound.
    ''' </summary>
    Private Sub SAVEE()
        Try
            ' searchopenstat stays False until the end of a complete save, so every early Exit Sub
            ' and any exception leave it False.
            searchopenstat = False
            ' To Check Every thing ofter save then display data
            Dim FOUND As Boolean = True
            ' Most checks append one line to FOUND_DESC, joined with vbCrLf, so the user sees all
            ' the problems in a single message.
            Dim FOUND_DESC As String = ""
            Dim DUPL_FLAG As Boolean = False

            ' The item code is required on both a new item and an edit.
            If Trim(TxtCode.Text) = "" Then
                FOUND = False : FOUND_DESC = "كود الصنف مطلوب"
            End If

            ' Only one of the three names is required, so a blank TxtDesc1 with TxtDesc2 filled
            ' passes.
            If Trim(TxtDesc1.Text) = "" And Trim(TxtDesc2.Text) = "" And Trim(TxtDesc3.Text) = "" Then
                FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & " مطلوب تسمية واحدة علي الاقل للصنف  "
            End If


            ' BTN_STAT 1 is the insert path, as the command choice further down shows, so the
            ' duplicate checks run only for new items and an edit never tests its codes against
            ' other items.
            If BTN_STAT = 1 Then
                If Trim(TxtCode.Text) <> "" Then
                    ' ITM_DUPLICATE_NO returning True counts as a code already in use, and that
                    ' blocks the save.
                    DUPL_FLAG = Module1.ITM_DUPLICATE_NO(Trim(TxtCode.Text))
                    If DUPL_FLAG = True Then FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "كود الصنف مكرر"
                Else
                    FOUND = False : FOUND_DESC = MSGS93(11)
                End If
                ' The item type is checked only for a new item, so an edit is not stopped by an
                ' empty CmbType.
                If Trim(Me.CmbType.Text) = "" Then
                    FOUND = False : FOUND_DESC = MSGS93(12)
                End If
                ' A unit's barcode is tested for duplicates only when the unit is ticked and has
                ' both a name and a pack. An empty code is not tested here; the required-field
                ' checks below report it instead.
                If Me.ChkU2.Checked = True And Trim(Me.CmbU2Name.Text) <> "" And Trim(Me.TxtU2Pack.Text) <> "" Then
                    If Trim(Me.TxtU2Code.Text) <> "" Then
                        DUPL_FLAG = Module1.ITM_DUPLICATE_NO(Trim(Me.TxtU2Code.Text))
                        If DUPL_FLAG = True Then
                            FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "كود باركود الوحدة /2 مكرر"
                        End If
                    End If
                End If

                If Me.ChkU3.Checked = True And Trim(Me.CmbU3Name.Text) <> "" And Trim(Me.TxtU3Pack.Text) <> "" Then
                    If Trim(Me.TxtU3Code.Text) <> "" Then
                        DUPL_FLAG = Module1.ITM_DUPLICATE_NO(Trim(Me.TxtU3Code.Text))
                        If DUPL_FLAG = True Then
                            FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "كود باركود الوحدة /3 مكرر"
                        End If
                    End If
                End If

                If Me.ChkU4.Checked = True And Trim(Me.CmbU4Name.Text) <> "" And Trim(Me.TxtU4Pack.Text) <> "" Then
                    If Trim(Me.TxtU4Code.Text) <> "" Then
                        DUPL_FLAG = Module1.ITM_DUPLICATE_NO(Trim(Me.TxtU4Code.Text))
                        If DUPL_FLAG = True Then
                            FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "كود باركود الوحدة /4 مكرر"
                        End If
                    End If
                End If

                If Me.ChkU5.Checked = True And Trim(Me.CmbU5Name.Text) <> "" And Trim(Me.TxtU5Pack.Text) <> "" Then
                    If Trim(Me.TxtU5Code.Text) <> "" Then
                        DUPL_FLAG = Module1.ITM_DUPLICATE_NO(Trim(Me.TxtU5Code.Text))
                        If DUPL_FLAG = True Then
                            FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "كود باركود الوحدة /5 مكرر"
                        End If
                    End If
                End If

            End If

            ' Unit 1 always needs a name, a price and a least price. Units 2 to 5 need theirs only
            ' when their check box is ticked.
            If Trim(Me.CmbU1Name.Text) = "" Then
                FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اسم الوحدة /1 مطلوب"
            End If
            If Trim(Me.TxtU1Price.Text) = "" Then
                FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "السعر الوحدة /1 مطلوب"
            End If
            If Trim(Me.TxtU1LPrice.Text) = "" Then
                FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اقل السعر الوحدة /1 مطلوب"
            End If

            ' A ticked unit must have all five values: name, pack, price, least price and barcode.
            ' Ticking unit 2 with only its name filled therefore adds four lines to the message.
            If Me.ChkU2.Checked = True Then
                If Trim(Me.CmbU2Name.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اسم الوحدة /2 مطلوب"
                End If
                If Trim(Me.TxtU2Pack.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "التعبئة الوحدة /2 مطلوب"
                End If
                If Trim(Me.TxtU2Price.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "السعر الوحدة /2 مطلوب"
                End If
                If Trim(Me.TxtU2LPrice.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اقل السعر الوحدة /2 مطلوب"
                End If
                If Trim(Me.TxtU2Code.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "باركود الوحدة /2 مطلوب"
                End If
            End If

            If Me.ChkU3.Checked = True Then
                If Trim(Me.CmbU3Name.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اسم الوحدة /3 مطلوب"
                End If
                If Trim(Me.TxtU3Pack.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "التعبئة الوحدة /3 مطلوب"
                End If
                If Trim(Me.TxtU3Price.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "السعر الوحدة /3 مطلوب"
                End If
                If Trim(Me.TxtU3LPrice.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اقل السعر الوحدة /3 مطلوب"
                End If
                If Trim(Me.TxtU3Code.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "باركود الوحدة /3 مطلوب"
                End If
            End If

            If Me.ChkU4.Checked = True Then
                If Trim(Me.CmbU4Name.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اسم الوحدة /4 مطلوب"
                End If
                If Trim(Me.TxtU4Pack.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "التعبئة الوحدة /4 مطلوب"
                End If
                If Trim(Me.TxtU4Price.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "السعر الوحدة /4 مطلوب"
                End If
                If Trim(Me.TxtU4LPrice.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اقل السعر الوحدة /4 مطلوب"
                End If
                If Trim(Me.TxtU4Code.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "باركود الوحدة /4 مطلوب"
                End If
            End If

            If Me.ChkU5.Checked = True Then
                If Trim(Me.CmbU5Name.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اسم الوحدة /5 مطلوب"
                End If
                If Trim(Me.TxtU5Pack.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "التعبئة الوحدة /5 مطلوب"
                End If
                If Trim(Me.TxtU5Price.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "السعر الوحدة /5 مطلوب"
                End If
                If Trim(Me.TxtU5LPrice.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "اقل السعر الوحدة /5 مطلوب"
                End If
                If Trim(Me.TxtU5Code.Text) = "" Then
                    FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & "باركود الوحدة /5 مطلوب"
                End If
            End If


            ' The cost way is required on every save, new or edit.
            If Trim(CmbCostWay.Text) = "" Then
                FOUND = False : FOUND_DESC = FOUND_DESC & vbCrLf & MSGS93(13)
            End If

            ' Any failed check stops here, before the VAT prompt and before any database write.
            If FOUND = False Then
                MsgBox(MSGS93(2) & vbCrLf & FOUND_DESC)
                Exit Sub
            End If


            ' To Control Process To Save
            Dim SalVatOk As Boolean
            Dim PurVatOk As Boolean
            ' If either VAT box is unticked, the user is asked whether to go on, and only a No
            ' answer stops the save. The detailed VAT field checks in the Else run only when both
            ' boxes are ticked.
            If (Me.ChkRVat.Checked = False) Or (Me.ChkPVat.Checked = False) Then
                Dim intResponse As Integer
                ' A Yes answer falls through, and the save goes on with one or both VAT boxes
                ' unticked.
                intResponse = MsgBox(MSGS93(7), MsgBoxStyle.YesNo, MSGS93(1))
                If intResponse = vbYes Then
                ElseIf intResponse = vbNo Then
                    Exit Sub
                End If
            Else
                ' With both boxes ticked, each VAT combo must have a selected item and every rate,
                ' account and label field on both sides must be non-blank. A single gap stops the
                ' save with MSGS93(8).
                If Me.ChkRVat.Checked = False Or Me.CmbRVatName.SelectedIndex = -1 Or Trim(Me.TxtRVatAccNo.Text) = "" Or Trim(Me.TxtRVatPer.Text) = "" Or Trim(Me.TxtRVatAccName.Text) = "" Or Trim(Me.LblVatRNo.Text) = "" Or Trim(Me.LblRVatArName.Text) = "" Or Trim(Me.LblRVatEnName.Text) = "" Or Me.ChkPVat.Checked = False Or Me.CmbPVatName.SelectedIndex = -1 Or Trim(Me.TxtPVatAccNo.Text) = "" Or Trim(Me.TxtPVatPer.Text) = "" Or Trim(Me.TxtPVatAccName.Text) = "" Or Trim(Me.LblVatPNo.Text) = "" Or Trim(Me.LblPVatArName.Text) = "" Or Trim(Me.LblPVatEnName.Text) = "" Then
                    MsgBox(MSGS93(8), MsgBoxStyle.Critical, MSGS93(1))
                    Exit Sub
                End If
            End If

            ' Both flags start True, so a side that is unticked or has no VAT number skips the
            ' lookup and passes.
            SalVatOk = True : PurVatOk = True
            ' The VAT class from the label goes into the SQL unquoted, so it is read as a number,
            ' while the account number is quoted and escaped through SqlText. The lookup runs
            ' against the branch's own VatPrep file under DATA_PATH.
            If Me.ChkRVat.Checked = True And Trim(Me.LblVatRNo.Text) <> "" Then SalVatOk = Module1.GetGeneralBoolean(DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb", "VatPrep" & Brn_NO & " ", "Select * From VatPrep" & Brn_NO & " Where VatClass = " & Trim(Me.LblVatRNo.Text) & " And VatAccNo = '" & SqlText(Trim(Me.TxtRVatAccNo.Text)) & "' ")
            If Me.ChkPVat.Checked = True And Trim(Me.LblVatPNo.Text) <> "" Then PurVatOk = Module1.GetGeneralBoolean(DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb", "VatPrep" & Brn_NO & " ", "Select * From VatPrep" & Brn_NO & " Where VatClass = " & Trim(Me.LblVatPNo.Text) & " And VatAccNo = '" & SqlText(Trim(Me.TxtPVatAccNo.Text)) & "' ")

            ' A False from either lookup stops the save before any write.
            If SalVatOk = False Or PurVatOk = False Then
                MsgBox(MSGS93(6), MsgBoxStyle.Critical, MSGS93(1))
                Exit Sub
            End If

            ' Empty numeric boxes become a formatted zero, such as 0.00 with DECIMAL_NO 2.
            ' FormatNumber and Val build the SQL from this text further down, and FormatNumber
            ' fails on an empty string.
            If Trim(TxtLimit.Text) = "" Then
                TxtLimit.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtMax.Text) = "" Then
                TxtMax.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtOpenBalance.Text) = "" Then
                TxtOpenBalance.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtPDisc.Text) = "" Then
                TxtPDisc.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtAmDisc.Text) = "" Then
                TxtAmDisc.Text = FormatNumber(0, DECIMAL_NO)
            End If

            ' Blank packs for units 2 to 5 also become zero, so an unticked unit with an empty
            ' pack is saved with factor 0.
            If Trim(TxtU2Pack.Text) = "" Then
                TxtU2Pack.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU3Pack.Text) = "" Then
                TxtU3Pack.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU4Pack.Text) = "" Then
                TxtU4Pack.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU5Pack.Text) = "" Then
                TxtU5Pack.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU1Price.Text) = "" Then
                TxtU1Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU1LPrice.Text) = "" Then
                TxtU1LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If

            If Trim(TxtU2Price.Text) = "" Then
                TxtU2Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU2LPrice.Text) = "" Then
                TxtU2LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU3Price.Text) = "" Then
                TxtU3Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU3LPrice.Text) = "" Then
                TxtU3LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU4Price.Text) = "" Then
                TxtU4Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU4LPrice.Text) = "" Then
                TxtU4LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU5Price.Text) = "" Then
                TxtU5Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU5LPrice.Text) = "" Then
                TxtU5LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat2Price.Text) = "" Then
                TxtCat2Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat2LPrice.Text) = "" Then
                TxtCat2LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat3Price.Text) = "" Then
                TxtCat3Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat3LPrice.Text) = "" Then
                TxtCat3LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat4Price.Text) = "" Then
                TxtCat4Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat4LPrice.Text) = "" Then
                TxtCat4LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat5Price.Text) = "" Then
                TxtCat5Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtCat5LPrice.Text) = "" Then
                TxtCat5LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If
            ' Blank VAT rates become zero here as well; the sale rate may still be reset to 0
            ' below.
            If Trim(TxtRVatPer.Text) = "" Then
                TxtRVatPer.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtPVatPer.Text) = "" Then
                TxtPVatPer.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU1Price.Text) = "" Then
                TxtU1Price.Text = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(TxtU1LPrice.Text) = "" Then
                TxtU1LPrice.Text = FormatNumber(0, DECIMAL_NO)
            End If

            ' When the sale VAT name, account number or account name is blank, the sale rate is
            ' forced to 0. The purchase rate is not touched here.
            If Trim(CmbRVatName.Text) = "" Or Trim(TxtRVatAccNo.Text) = "" Or Trim(TxtRVatAccName.Text) = "" Then
                TxtRVatPer.Text = 0
            End If

            Dim X1 As Integer
            ' The first pass over DGV1 fills gaps. For each row with a value in column 1, an empty
            ' column 3 becomes 0, and an empty or zero column 4 takes unit 1's price, formatted to
            ' DECIMAL_NO places without grouping. A unit price of 12.5 with DECIMAL_NO 2 gives
            ' 12.50.
            For X1 = 0 To (DGV1.RowCount - 1)
                ' Rows whose column 1 is Nothing, DBNull or empty are skipped here and in the
                ' price pass below.
                If Not DGV1.Rows(X1).Cells(1).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(1).Value Is DBNull.Value Then
                    If Not DGV1.Rows(X1).Cells(1).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(1).Value.ToString = "" Then


                        If Not DGV1.Rows(X1).Cells(3).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(3).Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(X1).Cells(3).Value) Then
                        Else
                            DGV1.Rows(X1).Cells(3).Value = 0
                        End If

                        If Not (Not DGV1.Rows(X1).Cells(4).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(4).Value Is DBNull.Value) OrElse String.IsNullOrEmpty(DGV1.Rows(X1).Cells(4).Value.ToString) Then
                            DGV1.Rows(X1).Cells(4).Value = FormatNumber(Me.TxtU1Price.Text, DECIMAL_NO, TriState.False, TriState.False, TriState.False)
                        Else
                            If DGV1.Rows(X1).Cells(4).Value = 0 Then DGV1.Rows(X1).Cells(4).Value = FormatNumber(Me.TxtU1Price.Text, DECIMAL_NO, TriState.False, TriState.False, TriState.False)
                        End If
                    End If
                End If
            Next

            ' One connection serves the single insert or update command and is closed in the
            ' Finally below.
            Dim CnCom1 As New OleDbConnection
            CnCom1 = New OleDbConnection(SqlProviderStr)

            Dim STR1, STR2, STR3 As String
            STR1 = ""
            STR2 = ""
            STR3 = ""

            ' The second pass builds three fragments from rows that have columns 1, 4 and 6
            ' filled. Each price column is named Sal0Price followed by column 6 and then column 1,
            ' so 2 and 7 give Sal0Price27. STR2 adds that name to the insert column list, STR1
            ' adds the price in the same position, and STR3 adds "Sal0Price27 = 12.50" to the
            ' update.
            For X1 = 0 To (DGV1.RowCount - 1)
                If Not DGV1.Rows(X1).Cells(1).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(1).Value Is DBNull.Value Then
                    If Not DGV1.Rows(X1).Cells(1).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(1).Value.ToString = "" Then

                        If Not (Not DGV1.Rows(X1).Cells(4).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(4).Value Is DBNull.Value) OrElse String.IsNullOrEmpty(DGV1.Rows(X1).Cells(4).Value.ToString) Then
                        Else
                            If Not (Not DGV1.Rows(X1).Cells(6).Value Is Nothing AndAlso Not DGV1.Rows(X1).Cells(6).Value Is DBNull.Value) OrElse String.IsNullOrEmpty(DGV1.Rows(X1).Cells(6).Value.ToString) Then
                            Else
                                ' STR1 uses the cell as it stands, while STR3 formats it. The
                                ' order of the STR1 entries must match STR2, or prices land in the
                                ' wrong columns.
                                STR1 = STR1 & "  , " & DGV1.Rows(X1).Cells(4).Value & ""
                                STR2 = STR2 & "  , Sal0Price" & DGV1.Rows(X1).Cells(6).Value & DGV1.Rows(X1).Cells(1).Value & ""
                                STR3 = STR3 & " , Sal0Price" & DGV1.Rows(X1).Cells(6).Value & DGV1.Rows(X1).Cells(1).Value & " = " & FormatNumber(DGV1.Rows(X1).Cells(4).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)
                            End If

                        End If

                    End If
                End If
            Next

            ' GRP1ID always comes from LblCat01ID, whatever the LANG.
            Dim GRP1, GRP2, GRP1ID As String
            GRP1 = ""
            GRP2 = ""
            GRP1ID = ""

            ' Depending on LANG, the category combo text and LblCat01Name swap between GRP1 and
            ' GRP2, and any LANG other than 0 or 1 leaves both empty. GRP1 is written to GroupAr
            ' and GRP2 to GroupEn.
            If LANG = 0 Then
                GRP1 = Trim(CmbCategory1.Text) : GRP2 = Trim(Me.LblCat01Name.Text) : GRP1ID = Trim(Me.LblCat01ID.Text)
            ElseIf LANG = 1 Then
                GRP1 = Trim(Me.LblCat01Name.Text) : GRP2 = Trim(CmbCategory1.Text) : GRP1ID = Trim(Me.LblCat01ID.Text)
            End If

            ' VALUES90 mixes bound "?" placeholders for text with numbers written straight into
            ' the SQL. Its entries must match NAMES90 one for one, and its 41 placeholders must
            ' match VALUES90ARGS in order, because OleDb binds by position. Amounts get 2 places
            ' with grouping off, so 1234.5 becomes 1234.50 rather than 1,234.50, whose comma would
            ' split one value into two. ItmCPrice and ItmCost both take the opening balance, and
            ' the unit 1 factor is always 1.
            Dim VALUES90 As String
            VALUES90 = "   ? , " _
            & Val(TxtLevel.Text) & " , ? , " _
            & "? , ? , ? , " _
            & Val(CmbType.SelectedIndex) & " , ? , " _
            & FormatNumber(Me.TxtLimit.Text, 2, TriState.False, TriState.False, TriState.False) & " , " & FormatNumber(Me.TxtMax.Text, 2, TriState.False, TriState.False, TriState.False) & "   , " _
            & FormatNumber(Me.TxtOpenBalance.Text, 2, TriState.False, TriState.False, TriState.False) & "   , " & FormatNumber(Me.TxtOpenBalance.Text, 2, TriState.False, TriState.False, TriState.False) & "   , ? , " _
            & Val(CmbCostWay.SelectedIndex) & " , ? , " & FormatNumber(Me.TxtPDisc.Text, 2, TriState.False, TriState.False, TriState.False) & " , " & FormatNumber(Me.TxtAmDisc.Text, 2, TriState.False, TriState.False, TriState.False) & " , " _
            & "? , " _
            & "?, ?, ? , " _
            & Math.Abs(Val(ChkU2.Checked)) & ", " & Math.Abs(Val(ChkU3.Checked)) & ", " & Math.Abs(Val(ChkU4.Checked)) & ", " & Math.Abs(Val(ChkU5.Checked)) & " , " _
            & "?  , " _
            & "?, ?, ?, ? , " _
            & 1 & "                   , " & Val(Me.TxtU2Pack.Text) & ", " & Val(Me.TxtU3Pack.Text) & ", " & Val(Me.TxtU4Pack.Text) & ", " & Val(Me.TxtU5Pack.Text) & " , " _
            & FormatNumber(Me.TxtU1Price.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtU2Price.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU3Price.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU4Price.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU5Price.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " _
            & " " & FormatNumber(Me.TxtU1LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtU2LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU3LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU4LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtU5LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " _
            & "?, ?, ?, ?  " _
            & " , " & FormatNumber(Me.TxtCat2Price.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtCat3Price.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtCat4Price.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtCat5Price.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " _
            & FormatNumber(Me.TxtCat2LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtCat3LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ", " & FormatNumber(Me.TxtCat4LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & "  , " & FormatNumber(Me.TxtCat5LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " , " _
            & Math.Abs(Val(Chk1.Checked)) & " , " & Math.Abs(Val(Chk2.Checked)) & ", " & Math.Abs(Val(Chk3.Checked)) & ", " & Math.Abs(Val(Chk4.Checked)) & " , " _
            & "? , ? , ? , " & Math.Abs(Val(ChkRVat.Checked)) & " , " & "?, ?, ? , ?, ?, ? ,  ?   , " _
            & Math.Abs(Val(ChkPVat.Checked)) & " , " & "?, ?, ? , ?, ?, ? ,  ?,  ?,"
            ' The four stamps are inline text: both U_DATE columns get month/day/year plus the
            ' time, and both U_TIME columns get the time alone, so a new row starts with equal add
            ' and edit stamps. STR1 then appends the grid prices that match STR2.
            VALUES90 = VALUES90 & "  ?,  ? ,'" & Format(Date.Now, "MM/dd/yyyy HH:mm:ss") & "' ,'" & Format(Date.Now, "HH:mm:ss") & "','" & Format(Date.Now, "MM/dd/yyyy HH:mm:ss") & "' ,'" & Format(Date.Now, "HH:mm:ss") & "'  " & STR1

            ' The argument order follows the placeholders in VALUES90: code, three names, type
            ' text, vendor, cost way text, TxtAlter for ITmsubitm, four categories, five unit
            ' names, unit 2 to 5 codes, photo tag, parent number and name, seven sale VAT values,
            ' seven purchase VAT values, and three group values.
            Dim VALUES90ARGS As New List(Of Object)
            VALUES90ARGS.AddRange(New Object() { _
                Trim(TxtCode.Text), Trim(TxtDesc1.Text), Trim(TxtDesc2.Text), Trim(TxtDesc3.Text), Trim(Me.CmbType.Text), _
                Trim(TxtVendor.Text), Trim(CmbCostWay.Text), Trim(TxtAlter.Text), _
                Trim(CmbCategory1.Text), Trim(CmbCategory2.Text), Trim(CmbCategory3.Text), Trim(CmbCategory4.Text), _
                Trim(CmbU1Name.Text), Trim(CmbU2Name.Text), Trim(CmbU3Name.Text), Trim(CmbU4Name.Text), Trim(CmbU5Name.Text), _
                Trim(Me.TxtU2Code.Text), Trim(Me.TxtU3Code.Text), Trim(Me.TxtU4Code.Text), Trim(TxtU5Code.Text), _
                Trim(PIC1.Tag), Trim(Me.LblItmParNo.Text), Trim(Me.LblItmParName.Text), _
                Trim(CmbRVatName.Text), Trim(LblRVatArName.Text), Trim(LblRVatEnName.Text), Trim(TxtRVatPer.Text), Trim(TxtRVatAccNo.Text), Trim(TxtRVatAccName.Text), LblVatRNo.Text, _
                Trim(CmbPVatName.Text), Trim(LblPVatArName.Text), Trim(LblPVatEnName.Text), Trim(TxtPVatPer.Text), Trim(TxtPVatAccNo.Text), Trim(TxtPVatAccName.Text), LblVatPNo.Text, GRP1, _
                GRP2, GRP1ID})

            Dim NAMES90 As String
            ' This is the insert column list, in the same order as VALUES90; STR2 adds the grid
            ' price columns at the end.
            NAMES90 = "      ItmNo                       ,     DLevel                 ,     ItmName1                  ,    ItmName2                   ,   ItmName3                    ,         ITYPENAME            ,           ItmType                  ,          ItmVendor             ,                      ItmLimit                                                          ,                                    ItmMax                                              ,                   ItmCPrice                                                                    ,                   ItmCost                                                                      ,               ICTYPENAME        ,               ItmCostWay              ,              ITmsubitm        ,                      PDisc                                                             ,                     AmDisc                                                              ,           ItmCat1                 ,           ItmCat2                ,           ItmCat3                ,           ItmCat4                 ,     ChkU2                           ,                    ChkU3            ,     ChkU4                           ,                 ChkU5                ,            ItmUNIT1             ,            ItmUNIT2           ,           ItmUNIT3            ,            ItmUNIT4           ,            ItmUNIT5            ,         ItmUNITF1           ,         ItmUNITF2          ,         ItmUNITF3          ,         ItmUNITF4          ,          ItmUNITF5          ,                  ItmSPRICE1                                                               ,                     ItmSPRICE2                                                          ,                   ItmSPRICE3                                                            ,                    ItmSPRICE4                                                           ,                    ItmSPRICE5                                                             ,                    ItmLPRICE1                                                                 ,                     ItmLPRICE2                                                           ,                   ItmLPRICE3                                                             ,                 ItmLPRICE4                                                               ,                    ItmLPRICE5                                                              ,        ItmCode2               ,        ItmCode3               ,        ItmCode4               ,        ItmCode5                  ,                  ISPRICEA                                                                   ,                    ISPRICEB                                                               ,                 ISPRICEC                                                                    ,                   ISPRICED                                                                  ,                   ISPRICE2A                                                                  ,                   ISPRICE2B                                                                ,                  ISPRICE2C                                                                   ,                   ISPRICE2D                                                                 ,     ChkSeial                        ,                    ChkRunNo        ,                 ChkExp             ,                    ChkDetails       ,               PHOTO                ,      ItmParNo                    ,           ItmParName               ,                  ChkRVat               ,           VatRName              ,           VatRArName              ,           VatREnName               ,           VatRPer              ,             VatRAccNo            ,             VatRAccName             ,         VatRNo              ,           ChkPVat       ,           VatPName              ,           VatPArName              ,           VatPEnName               ,           VatPPer              ,             VatPAccNo            ,             VatPAccName             ,          VatPNo          ,       GroupAr     ,       GroupEn     ,       GroupID                     ,           U_DATE_A                               ,            U_TIME_A                  ,            U_DATE_E                              ,          U_TIME_E" & STR2

            ' On an edit, the cost is overwritten with the opening balance only when the item
            ' appears in neither the branch's SalInv nor its PurInv. PurInv is searched only when
            ' SalInv has no match, and both searches use the code in CombNo.
            If BTN_STAT = 2 Then
                Dim SearchInv As String, FOUNDSALINV, FOUNDPURINV As Boolean
                SearchInv = "" : FOUNDSALINV = False : FOUNDPURINV = False
                FOUNDSALINV = Module1.GetGeneralBoolean(DATA_PATH & "\SalInv" & Brn_NO & ".Mdb", "SalInv" & Brn_NO & " ", " Select * from SalInv" & Brn_NO & " Where ItmNo = '" & SqlText(Trim(Me.CombNo.Text)) & "'")
                If FOUNDSALINV = False Then
                    FOUNDPURINV = Module1.GetGeneralBoolean(DATA_PATH & "\PurInv" & Brn_NO & ".Mdb", "PurInv" & Brn_NO & " ", " Select * from PurInv" & Brn_NO & " Where ItmNo = '" & SqlText(Trim(Me.CombNo.Text)) & "'")
                End If
                If FOUNDSALINV = False And FOUNDPURINV = False Then
                    ' ItmCost is appended to STR3, so it lands in the SET list ahead of the WHERE.
                    STR3 = STR3 & " , ItmCost= " & FormatNumber(Me.TxtOpenBalance.Text, 2, TriState.False, TriState.False, TriState.False) & ""
                End If
            End If

            Dim qrym As String
            ' The update sets the same fields as the insert, with these differences. It leaves out
            ' ItmUNITF1, ItmCost (added above only for unused items) and the add stamps. It also
            ' writes ItmCode1 from the item code and sets only the edit stamps. STR3 adds the grid
            ' price assignments just before the WHERE.
            qrym = " Update Itms" & Brn_NO & " set " _
            & " ItmNo =     ?  , DLevel = " & Val(TxtLevel.Text) & " , " _
            & " ItmName1 = ?  , ItmName2 = ? , ItmName3 =  ?  , ITYPENAME =?  , " _
            & " ItmType =  " & Val(Me.CmbType.SelectedIndex) & " , ItmVendor =  ? , " _
            & " ItmLimit = " & FormatNumber(Me.TxtLimit.Text, 2, TriState.False, TriState.False, TriState.False) & " , ItmMax = " & FormatNumber(Me.TxtMax.Text, 2, TriState.False, TriState.False, TriState.False) & "  , ItmCPrice = " & FormatNumber(Me.TxtOpenBalance.Text, 2, TriState.False, TriState.False, TriState.False) & " , ICTYPENAME = ? , ItmCostWay = " & Val(CmbCostWay.SelectedIndex) & " , ITmsubitm = ? , PDisc = " & FormatNumber(Me.TxtPDisc.Text, 2, TriState.False, TriState.False, TriState.False) & " , AmDisc = " & FormatNumber(Me.TxtAmDisc.Text, 2, TriState.False, TriState.False, TriState.False) & " ," _
            & " ItmCat1 = ? , ItmCat2 = ? , ItmCat3 = ? , ItmCat4 =  ? , " _
            & " ChkU2 = " & Math.Abs(Val(Me.ChkU2.Checked)) & ",  ChkU3 = " & Math.Abs(Val(Me.ChkU3.Checked)) & ",  ChkU4 = " & Math.Abs(Val(Me.ChkU4.Checked)) & ",  ChkU5 = " & Math.Abs(Val(Me.ChkU5.Checked)) & "   ," _
            & "ItmUNIT1 = ? ,ItmUNIT2 = ?,ItmUNIT3 = ?,ItmUNIT4 = ?,ItmUNIT5 = ? ," _
            & " ItmUNITF2 =   " & Val(Me.TxtU2Pack.Text) & ", ItmUNITF3 =   " & Val(Me.TxtU3Pack.Text) & ", ItmUNITF4 =   " & Val(Me.TxtU4Pack.Text) & ", ItmUNITF5 =   " & Val(Me.TxtU5Pack.Text) & " ," _
            & "ItmSPRICE1 =  " & FormatNumber(Me.TxtU1Price.Text, 2, TriState.False, TriState.False, TriState.False) & " ,ItmSPRICE2 =  " & FormatNumber(Me.TxtU2Price.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmSPRICE3 =  " & FormatNumber(Me.TxtU3Price.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmSPRICE4 =  " & FormatNumber(Me.TxtU4Price.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmSPRICE5 =  " & FormatNumber(Me.TxtU5Price.Text, 2, TriState.False, TriState.False, TriState.False) & " ," _
            & "ItmLPRICE1 = " & FormatNumber(Me.TxtU1LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " ,ItmLPRICE2 = " & FormatNumber(Me.TxtU2LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmLPRICE3 = " & FormatNumber(Me.TxtU3LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmLPRICE4 = " & FormatNumber(Me.TxtU4LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & ",ItmLPRICE5 = " & FormatNumber(Me.TxtU5LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " ," _
            & "ItmCode1 = ? ,ItmCode2 = ?,ItmCode3 = ?,ItmCode4 = ?,ItmCode5 = ? ," _
            & " ISPRICEA =  " & FormatNumber(Me.TxtCat2Price.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICEB =  " & FormatNumber(Me.TxtCat3Price.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICEC = " & FormatNumber(Me.TxtCat4Price.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICED = " & FormatNumber(Me.TxtCat5Price.Text, 2, TriState.False, TriState.False, TriState.False) & " ," _
            & " ISPRICE2A = " & FormatNumber(Me.TxtCat2LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICE2B = " & FormatNumber(Me.TxtCat3LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICE2C = " & FormatNumber(Me.TxtCat4LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & " , ISPRICE2D = " & FormatNumber(Me.TxtCat5LPrice.Text, 2, TriState.False, TriState.False, TriState.False) & "  " _
            & "  , ChkSeial = " & Math.Abs(Val(Chk1.Checked)) & " , ChkRunNo = " & Math.Abs(Val(Chk2.Checked)) & " ,  ChkExp = " & Math.Abs(Val(Chk3.Checked)) & " ,  ChkDetails = " & Math.Abs(Val(Chk4.Checked)) & " ," _
            & " PHOTO = ? , " _
            & " ItmParNo = ? , ItmParName =  ? ," _
            & " ChkRVat = " & Math.Abs(Val(ChkRVat.Checked)) & " ," _
            & " VatRName = ? , VatRArName = ? , VatREnName = ? , VatRPer = ? , VatRAccNo = ? , VatRAccName = ?  , VatRNo = ?  ," _
            & " ChkPVat = " & Math.Abs(Val(ChkPVat.Checked)) & " ," _
            & " VatPName = ? , VatPArName = ? , VatPEnName = ? , VatPPer = ? , VatPAccNo = ? , VatPAccName = ? , VatPNo = ? ," _
            & " GroupAr = ?, GroupEn = ?, GroupID = ? ," _
            & " U_Date_E = '" & Format(Date.Now, "MM/dd/yyyy HH:mm:ss") & "' , U_Time_E = '" & Format(Date.Now, "HH:mm:ss") & "' " & STR3 & "  where itmno = ?  "

            ' The 43 arguments follow the placeholder order. The first and last are both the item
            ' code, so the row is found by TxtCode and its ItmNo is written with that same value.
            ' The VAT rates are bound as numbers through Val here, whereas the insert binds their
            ' text.
            Dim QRYMARGS As New List(Of Object)
            QRYMARGS.AddRange(New Object() { _
                Trim(TxtCode.Text), Trim(TxtDesc1.Text), Trim(TxtDesc2.Text), Trim(TxtDesc3.Text), Trim(CmbType.Text), _
                Trim(TxtVendor.Text), Trim(CmbCostWay.Text), Trim(TxtAlter.Text), _
                Trim(CmbCategory1.Text), Trim(CmbCategory2.Text), Trim(CmbCategory3.Text), Trim(CmbCategory4.Text), _
                Trim(CmbU1Name.Text), Trim(CmbU2Name.Text), Trim(CmbU3Name.Text), Trim(CmbU4Name.Text), Trim(CmbU5Name.Text), _
                Trim(TxtCode.Text), Trim(Me.TxtU2Code.Text), Trim(Me.TxtU3Code.Text), Trim(Me.TxtU4Code.Text), Trim(TxtU5Code.Text), _
                Trim(PIC1.Tag), Trim(LblItmParNo.Text), Trim(LblItmParName.Text), _
                Trim(CmbRVatName.Text), Trim(LblRVatArName.Text), Trim(LblRVatEnName.Text), Val(TxtRVatPer.Text), TxtRVatAccNo.Text, TxtRVatAccName.Text, LblVatRNo.Text, _
                Trim(CmbPVatName.Text), Trim(LblPVatArName.Text), Trim(LblPVatEnName.Text), Val(TxtPVatPer.Text), TxtPVatAccNo.Text, TxtPVatAccName.Text, Trim(LblVatPNo.Text), _
                Trim(GRP1), Trim(GRP2), Trim(GRP1ID), _
                Trim(TxtCode.Text)})

            Dim query As String
            ' The table name carries the Brn_NO suffix, like every table this method touches.
            query = "INSERT INTO itms" & Brn_NO & " (" & NAMES90 & ") values (" & VALUES90 & ") "

            Dim cmd11 As New OleDbCommand

            ' The command text and its argument list are picked together: the insert with
            ' VALUES90ARGS for BTN_STAT 1, the update with QRYMARGS for 2.
            If BTN_STAT = 1 Then
                cmd11 = New OleDbCommand(query, CnCom1)
                For Each ARG As Object In VALUES90ARGS
                    cmd11.Parameters.AddWithValue("?", ARG)
                Next
            ElseIf BTN_STAT = 2 Then
                cmd11 = New OleDbCommand(qrym, CnCom1)
                For Each ARG As Object In QRYMARGS
                    cmd11.Parameters.AddWithValue("?", ARG)
                Next
            End If
            ' The Finally disposes the command and closes the connection even when ExecuteNonQuery
            ' throws. The exception then reaches the outer Catch, so none of the WHS steps below
            ' run.
            Try
                CnCom1.Open()
                cmd11.ExecuteNonQuery()
            Finally
                cmd11.Dispose()
                CnCom1.Close()
            End Try

            Dim SearchData As String, WHSEXIST As Boolean
            SearchData = ""
            ' A WHS row is added for the item code only when none exists, so the grid updates
            ' below have a row to change for both new items and edits.
            WHSEXIST = Module1.GetGeneralBoolean(DATA_PATH & "\WHS" & Brn_NO & ".mdb", "WHS" & Brn_NO & " ", "Select * from WHS" & Brn_NO & " Where ItmNo ='" & SqlText(Trim(TxtCode.Text)) & "'")
            ' Each value is escaped with SqlText, because GeneralOleDbCommand01 receives plain SQL
            ' text with no bound parameters.
            If WHSEXIST = False Then Module1.GeneralOleDbCommand01("INSERT INTO WHS" & Brn_NO & " (ItmNo,ItmParNo,ItmParName,ItmName1,ItmName2) values ('" & SqlText(Trim(TxtCode.Text)) & "' , '" & SqlText(Trim(LblItmParNo.Text)) & "' , '" & SqlText(Trim(LblItmParName.Text)) & "'  ,  '" & SqlText(Trim(TxtDesc1.Text)) & "'  ,  '" & SqlText(Trim(TxtDesc2.Text)) & "' )", DATA_PATH & "\WHS" & Brn_NO & ".mdb")


            Dim XR As Integer
            ' The third pass writes stock for each grid row that has columns 6 and 1 filled,
            ' naming the columns by column 6 then column 1 as the prices are. OpenQnt gets column
            ' 3, Blnc is recomputed as that quantity plus InQnt minus OutQnt of the same suffix,
            ' and RackNo gets column 5. An opening 10 with InQnt 4 and OutQnt 3 gives Blnc 11.
            For XR = 0 To (DGV1.RowCount - 1)
                If Not Trim(DGV1.Rows(XR).Cells(6).Value) = "" Then
                    If Not Trim(DGV1.Rows(XR).Cells(1).Value) = "" Then
                        ' An empty quantity is written back to the cell as 0 before Val reads it.
                        If Trim(DGV1.Rows(XR).Cells(3).Value.ToString) = "" Then DGV1.Rows(XR).Cells(3).Value = 0
                        ' Only the rack text and the item code are quoted and escaped. The
                        ' quantity goes in through Val, so non-numeric text becomes 0.
                        Module1.GeneralOleDbCommand("update Whs" & Brn_NO & " Set OpenQnt" & DGV1.Rows(XR).Cells(6).Value & Trim(DGV1.Rows(XR).Cells(1).Value) & "  = " & Val(DGV1.Rows(XR).Cells(3).Value) & " , Blnc" & DGV1.Rows(XR).Cells(6).Value & Trim(DGV1.Rows(XR).Cells(1).Value) & " = " & Val(DGV1.Rows(XR).Cells(3).Value) & " + InQnt" & DGV1.Rows(XR).Cells(6).Value & Trim(DGV1.Rows(XR).Cells(1).Value) & " - OutQnt" & DGV1.Rows(XR).Cells(6).Value & Trim(DGV1.Rows(XR).Cells(1).Value) & " ,  RackNo" & DGV1.Rows(XR).Cells(6).Value & Trim(DGV1.Rows(XR).Cells(1).Value) & "  = '" & SqlText(Convert.ToString(DGV1.Rows(XR).Cells(5).Value)) & "' Where Itmno = '" & SqlText(Trim(Me.TxtCode.Text)) & "'", 0, "WHS" & Brn_NO & " ", Brn_NO)
                    End If
                End If
            Next


            ' After a successful write, the New or Edit handler runs again and its button is
            ' checked. An edit then passes the code in CombNo to IMPORTDATA, after the Edit
            ' handler has run.
            If BTN_STAT = 1 Then
                Me.BtnNew_Click(BtnNew, System.EventArgs.Empty) : Me.BtnNew.Checked = True
            ElseIf BTN_STAT = 2 Then
                Me.BtnEdit_Click(BtnEdit, System.EventArgs.Empty) : Me.BtnEdit.Checked = True : IMPORTDATA(Trim(Me.CombNo.Text))
            End If

            searchopenstat = True

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Module1.ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value spliced between quotes in SQL stays one literal;
    ''' for example, it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing returns an empty string, so the caller's surrounding quotes still form a valid
        ' empty literal.
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function


End Class
