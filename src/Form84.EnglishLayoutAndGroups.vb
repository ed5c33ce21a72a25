Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft
Imports System


Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rearranges the form for English only when LANG = 1. For any other value nothing is touched,
    ''' so the designer's layout and texts stay as they are.
    ''' </summary>
    Private Sub EngDes()
        ' Every assignment below sets a fixed value, never one derived from the current layout, so
        ' calling this again with LANG = 1 gives the same result as calling it once.
        If LANG = 1 Then
            Dim AllChildren As New List(Of Control)
            AllChildren.Clear()
            ' Only the list returned by FindAllChildren for the form is used from here on;
            ' whichever controls it holds are the ones switched to left-to-right.
            AllChildren = FindAllChildren(Me)
            For i = 0 To AllChildren.Count - 1
                ' Each control is switched to left-to-right before any positions are set. The Left
                ' values below assume this reading order.
                AllChildren(i).RightToLeft = Windows.Forms.RightToLeft.No

            Next
            ' Pages are matched by their trimmed Name, not their caption, so changing a page's
            ' Text is harmless. Renaming a page's Name silently skips its block.
            For i = 0 To TabControl01.TabPages.Count - 1
                ' Each page block only moves and relabels controls on that page. Pages with no
                ' matching name (such as the group and printer tabs handled further down) are left
                ' unchanged.
                If Trim(TabControl01.TabPages(i).Name.ToString()) = "TP1" Then

                    ' Labels sit at Left 5 and their inputs at Left 95, which leaves 90 pixels for
                    ' each English caption before it runs into its field.
                    LblCashAco.Left = 5
                    LblCashAco.Text = "Acc. Name"
                    LblCustNo.Left = 5
                    LblCustNo.Text = "Acc. Number"
                    Lbl1.Left = 5
                    Lbl1.Text = "Ar. Name"
                    Lbl2.Left = 5
                    Lbl2.Text = "EN. Name"
                    Lbl3.Left = 5
                    Lbl3.Text = "Vat. Percentage"

                    ' These five inputs line up at 95, in the same rows as the five labels above
                    ' them.
                    CmbCustName.Left = 95
                    TxtCustNo.Left = 95
                    TxtVatArName.Left = 95
                    TxtVatEnName.Left = 95
                    TxtVatPer.Left = 95

                    ' Notes starts a second label and field pair to the right, with its field 89
                    ' pixels after its label (384 - 295).
                    Lbl4.Left = 295
                    Lbl4.Text = "notes"

                    Txtnotes.Left = 384


                    ' The VAT type and class combos share Left 549, with their labels at 426, so
                    ' each label gets 123 pixels.
                    CmbVatType.Left = 549
                    Lbl5.Left = 426
                    Lbl5.Text = "Vat Type"

                    CmbVatClass.Left = 549
                    Lbl6.Left = 426
                    Lbl6.Text = "Vat Classification"

                    ' The search button sits at 500. Any change to the widths of the controls at
                    ' 95 must keep them short of this position.
                    BtnCustSearch.Left = 500

                    ' Delete is placed at the far left and Exit at 639 on the right, which are
                    ' opposite ends from a right-to-left layout.
                    BtnDel.Left = 8
                    BtnDel.Text = "Delete"


                    BtnExit.Left = 639
                    BtnExit.Text = "Exit"
                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP2" Then
                    ' TP2 uses the same three columns on every row: caption at 54, account number
                    ' at 170, account name combo at 262 and search button at 434.
                    Label1.Left = 54
                    Label1.Text = "Diesel Exp. / Debit"

                    Label22.Left = 54
                    Label22.Text = "Diesel Exp. / Credit"
                    Label2.Left = 54
                    Label2.Text = "Rad Exp. / Debit"
                    Label3.Left = 54
                    Label3.Text = "Rad Exp. / Credit"
                    Label4.Left = 54
                    Label4.Text = "Transport Vat Acc."

                    ' All five search buttons share Left 434, so each stays beside its own row's
                    ' name combo.
                    BtnOwnerSearch.Left = 434
                    Button1.Left = 434
                    Button2.Left = 434
                    Button3.Left = 434
                    Button6.Left = 434

                    'Textbox
                    TxtDeselDbAccNO.Left = 170
                    ' Account number boxes stay in one column at 170 for all rows, including
                    ' textbox1.
                    TxtDeselCrAccNO.Left = 170
                    TxtRadDbAccNo.Left = 170
                    TxtRadCrAccNo.Left = 170
                    textbox1.Left = 170

                    ' Name combos at 262 leave 92 pixels for the number boxes at 170.
                    CmbDeselDbAccName.Left = 262
                    CmbDeselCrAccName.Left = 262
                    CmbRadDbAccName.Left = 262
                    CmbRadCrAccName.Left = 262
                    combobox1.Left = 262

                    ' Save sits 130 pixels left of Exit (509 against 639). TP3 repeats this pair
                    ' of positions.
                    Button5.Left = 639
                    Button4.Left = 509
                    Button5.Text = "Exit"
                    Button4.Text = "Save"

                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP5" Then
                    ' The two group boxes stand side by side, one at 1 and one at 377, so the page
                    ' shows both report designs at the same time.
                    GRB0501.Left = 1
                    GRB0502.Left = 377


                    ' Only the text changes here. This title label keeps its designer position.
                    Label36.Text = "monthly Balances Customer Report"

                    'GroupBox05 / Period 
                    Label0201.left = 1
                    ' The twelve period captions share Left 1 inside their group box, one per row.
                    Label0201.text = "Period01"
                    Label0202.left = 1
                    Label0202.text = "Period02"
                    Label0203.left = 1
                    Label0203.text = "Period03"
                    Label0204.left = 1
                    Label0204.text = "Period04"
                    Label0205.left = 1
                    Label0205.text = "Period05"
                    Label0206.left = 1
                    Label0206.text = "Period06"
                    Label0207.left = 1
                    Label0207.text = "Period07"
                    Label0208.left = 1
                    Label0208.text = "Period08"
                    Label0209.left = 1
                    Label0209.text = "Period09"
                    Label0210.left = 1
                    Label0210.text = "Period10"
                    Label0211.left = 1
                    Label0211.text = "Period11"
                    Label0212.left = 1
                    Label0212.text = "Period12"

                    ' Each period row has a start field at 140 and an end field at 236. In a name
                    ' such as MSK0301 the first two digits give the row and the last two give the
                    ' column.
                    MSK0101.left = 140
                    MSK0102.left = 236
                    MSK0201.left = 140
                    MSK0202.left = 236
                    MSK0301.left = 140
                    MSK0302.left = 236
                    MSK0401.left = 140
                    MSK0402.left = 236
                    MSK0501.left = 140
                    MSK0502.left = 236
                    MSK0601.left = 140
                    MSK0602.left = 236
                    MSK0701.left = 140
                    MSK0702.left = 236
                    MSK0801.left = 140
                    MSK0802.left = 236
                    MSK0901.left = 140
                    MSK0902.left = 236
                    MSK1001.left = 140
                    MSK1002.left = 236
                    MSK1101.left = 140
                    MSK1102.left = 236
                    MSK1201.left = 140
                    MSK1202.left = 236

                    ' The column headers take the same Left values as the date fields, so each
                    ' heading sits over its column.
                    Label51.left = 140
                    Label52.left = 236

                    ' The leading space in this caption is part of the text and is shown as is.
                    Label50.text = " Period By Date"
                    Label51.text = "From Date"
                    Label52.text = "To Date"

                    ' Only the caption of this check box changes. It keeps its designer position.
                    Chk02.text = "Ok .. Save Chenges in monthly Balances Customer"

                    ' Cancel is at 620 and Save Design is at 440 on this page, which differs from
                    ' the 639/509 pair used on TP2 and TP3.
                    Btn05Exit.left = 620
                    Btn05Exit.text = "Cancel"
                    Btn05ReprsSave.left = 440
                    Btn05ReprsSave.text = "Save Desgin"


                    ' This title belongs to the second report group, the one that uses numeric
                    ' fields instead of masked date fields.
                    Label35.text = "Amount Age Report"


                    ' These twelve captions mirror the period labels of the other group, at Left 1
                    ' in rows 01 to 12.
                    Label0101.left = 1
                    Label0101.text = "Period01"
                    Label0102.left = 1
                    Label0102.text = "Period02"
                    Label0103.left = 1
                    Label0103.text = "Period03"
                    Label0104.left = 1
                    Label0104.text = "Period04"
                    Label0105.left = 1
                    Label0105.text = "Period05"
                    Label0106.left = 1
                    Label0106.text = "Period06"
                    Label0107.left = 1
                    Label0107.text = "Period07"
                    Label0108.left = 1
                    Label0108.text = "Period08"
                    Label0109.left = 1
                    Label0109.text = "Period09"
                    Label0110.left = 1
                    Label0110.text = "Period10"
                    Label0111.left = 1
                    Label0111.text = "Period11"
                    Label0112.left = 1
                    Label0112.text = "Period12"


                    ' These numeric fields follow the same pattern as the MSK fields: the xx01
                    ' field at 140 and the xx02 field at 236 for each of the twelve rows.
                    NUD0101.left = 140
                    NUD0102.left = 236
                    NUD0201.left = 140
                    NUD0202.left = 236
                    NUD0301.left = 140
                    NUD0302.left = 236
                    NUD0401.left = 140
                    NUD0402.left = 236
                    NUD0501.left = 140
                    NUD0502.left = 236
                    NUD0601.left = 140
                    NUD0602.left = 236
                    NUD0701.left = 140
                    NUD0702.left = 236
                    NUD0801.left = 140
                    NUD0802.left = 236
                    NUD0901.left = 140
                    NUD0902.left = 236
                    NUD1001.left = 140
                    NUD1002.left = 236
                    NUD1101.left = 140
                    NUD1102.left = 236
                    NUD1201.left = 140
                    NUD1202.left = 236

                    ' These headers take the column positions 140 and 236. Their captions say From
                    ' Date and To Date even though the columns above them are numeric fields.
                    Label26.left = 140
                    Label27.left = 236

                    ' As with Label50, the leading space is kept in the caption.
                    Label25.text = " Period By Amount Age"
                    Label26.text = "From Date"
                    Label27.text = "To Date"

                    Chk01.text = "Ok .. Save Chenges in Amount Age Report"

                    ' The info label moves to the left edge so status text starts under the left
                    ' group.
                    LblInfo05.left = 5

                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP4" Then
                    ' The second group box goes to 377 and the first to 4, the same side-by-side
                    ' split used on TP5.
                    Grb0402.left = 377
                    Grb0401.left = 4

                    ' The eight check boxes stack at Left 4, one for each N01 row below.
                    Chk1.left = 4
                    Chk2.left = 4
                    Chk3.left = 4
                    Chk4.left = 4
                    Chk5.left = 4
                    Chk6.left = 4
                    Chk7.left = 4
                    Chk8.left = 4

                    ' Each of the eight N01 rows holds four numeric fields spaced 54 pixels apart:
                    ' 148, 202, 256 and 310.
                    N010101.left = 148
                    N010102.left = 202
                    N010103.left = 256
                    N010104.left = 310
                    N010201.left = 148
                    N010202.left = 202
                    N010203.left = 256
                    N010204.left = 310
                    N010301.left = 148
                    N010302.left = 202
                    N010303.left = 256
                    N010304.left = 310
                    N010401.left = 148
                    N010402.left = 202
                    N010403.left = 256
                    N010404.left = 310
                    N010501.left = 148
                    N010502.left = 202
                    N010503.left = 256
                    N010504.left = 310
                    N010601.left = 148
                    N010602.left = 202
                    N010603.left = 256
                    N010604.left = 310
                    N010701.left = 148
                    N010702.left = 202
                    N010703.left = 256
                    N010704.left = 310
                    N010801.left = 148
                    N010802.left = 202
                    N010803.left = 256
                    N010804.left = 310


                    ' The three Chk20x boxes at Left 4 go with the three N02 rows below.
                    Chk201.left = 4
                    Chk202.left = 4
                    Chk203.left = 4

                    ' The Txt20x boxes sit at 19, which is 15 pixels to the right of their check
                    ' boxes at 4.
                    Txt201.left = 19
                    Txt202.left = 19
                    Txt203.left = 19

                    ' The N02 rows use the same 54-pixel step as the N01 rows but start 2 pixels
                    ' further right: 150, 204, 258 and 312.
                    N020101.left = 150
                    N020102.left = 204
                    N020103.left = 258
                    N020104.left = 312

                    N020201.left = 150
                    N020202.left = 204
                    N020203.left = 258
                    N020204.left = 312

                    N020301.left = 150
                    N020302.left = 204
                    N020303.left = 258
                    N020304.left = 312

                    ' Each font combo shares its Left with its caption label, so the label sits
                    ' directly over it. From left to right the order is style at 50, size at 130
                    ' and name at 191.
                    CmbFontName.left = 191
                    Label13.left = 191
                    Label13.text = "Font Type"

                    CmbFontSize.left = 130
                    Label14.left = 130
                    Label14.text = "Font Size"

                    CmbFontStyle.left = 50
                    Label12.left = 50
                    Label12.text = "Font Format"

                    ' Only the frame caption changes. The font controls inside it were moved
                    ' above.
                    GroupBox2.text = "Font"
                    ' The design selector combo is placed at 118, after its caption at Left 2. The
                    ' item number box and its button follow at 112 and 232.
                    Label11.left = 2
                    Label11.text = "Select Desgin"
                    CmbInstPrnts.left = 118
                    ChkItm.left = 2
                    ChkItm.text = "Select Item No."
                    TxtItmNo.left = 112
                    BtnSelectItm.left = 232


                    ' Save Design, Print Preview and Print get English text only and keep their
                    ' designer Left values. Only Save As and Cancel move.
                    BtnSave.text = "Save Design"
                    BtnPrvw.text = "Print Preview"
                    Button9.text = "Print"
                    BtnSaveAs.text = "Save As .."
                    BtnSaveAs.left = 476
                    BtnExit3.text = "Cancel"
                    BtnExit3.left = 622

                    'Groupbox04
                    Label5.text = "Select Curr Design"
                    ' Several group captions on this page change text only, so their designer
                    ' positions must already suit the English wording.
                    Label6.text = "Description"

                    ' There are two identical sets of Left/Up/Width/Height captions, Label7 to
                    ' Label10 and Label29 to Label32, one set for each description block.
                    Label28.text = "Description"
                    Label7.text = "Left"
                    Label8.text = "Up"
                    Label9.text = "Width"
                    Label10.text = "Height"
                    Label29.text = "Left"
                    Label30.text = "Up"
                    Label31.text = "Width"
                    Label32.text = "Height"
                    ' The status label moves to Left 2. SomethingChanged clears its text.
                    LblInfo04.left = 2

                    TP4.Text = "Barcode Desgin"
                    ' The form caption takes this page's title. TP8 below also sets Me.Text, so
                    ' the caption ends up from whichever of TP4 or TP8 comes later in TabPages
                    ' order.
                    Me.Text = TP4.Text
                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP3" Then
                    ' The settings check boxes all move to Left 3 so they align in one column.
                    Chk301.left = 3
                    Chk301.text = "User name text box"
                    Chk302.left = 3
                    Chk302.text = "Adjust the full screen ratio"
                    Chk303.left = 3
                    Chk303.text = "Realte vat With Item"
                    Chk304.left = 3
                    ' The row-count box at 292 sits on the Chk304 row, to the right of its
                    ' caption.
                    Txt04.left = 292
                    Chk304.text = "Number of rows"

                    Chk305.left = 3
                    Chk305.text = "Save document changes"

                    Chk306.left = 3
                    ' The URL box at 150 shares the row of Chk306.
                    TxtUrl.left = 150
                    Chk306.text = "URL Update URL"

                    Chk307.left = 3
                    Chk307.text = "English Language"

                    ' Exit and Save take the same 639/509 pair as on TP2.
                    Button7.left = 639
                    Button8.left = 509
                    Button7.text = "Exit"
                    Button8.text = "Save"

                    ' The status label moves to the left edge, like those of the other tabs.
                    Lbl03Info.left = 5

                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP6" Then

                    ' On TP6, captions go at Left 5 and the system and account combos at 110.
                    GroupBox3.left = 5
                    GroupBox3.text = "Select Inv. System"
                    Label53.left = 5
                    Label53.text = "Inv. System"
                    ' The stock system combo at 110 is in the Label53 row. The profit/loss account
                    ' combo is in the Label54 row, and LblLosPrftAcc at 143 sits beside it.
                    CmbStkSysType.left = 110
                    Label54.left = 5
                    Label54.text = "Select L/P Acc."
                    CmbLosPrftAcc.left = 110
                    LblLosPrftAcc.left = 143
                    ChkStokRelate.left = 5
                    ChkStokRelate.text = "get Inv. Value From Stock"
                    ChkOneAcc.left = 5
                    ChkOneAcc.text = "Special Acc. For Every Brnch"
                    ' GroupBox4 keeps its designer position. Only its caption is set.
                    GroupBox4.text = "Select Inv. Accounts"


                    ' The info label moves to the left edge for this tab.
                    LblInfo06.left = 5

                    ' Save is at 438 and Exit at 618. TP7 uses the same pair.
                    BtnStokPrepSave.left = 438
                    BtnStokPrepSave.text = "Save Properties"

                    Button11.left = 618
                    Button11.text = "Exit"

                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP7" Then
                    ' TP7 has a left column at 5 for the document group and a right column at 358
                    ' for the target location, the balance radio buttons and the date group.
                    GRB71.left = 5
                    GRB71.text = "Select Manual Inv. Documents"
                    GroupBox5.left = 358
                    GroupBox5.text = "Select Target location"
                    RDOpenBlnce.left = 358
                    RDOpenBlnce.text = "Execute As open balance"
                    RDCurrBlnce.left = 358
                    RDCurrBlnce.text = "Execute To Specific Date"
                    GRB904.left = 358
                    GRB904.text = "Date Informtion"

                    ' The caption is at 5 and its combo at 115.
                    LblWhsName.left = 5
                    LblWhsName.text = "select Inv. System"
                    CmbWhsName.left = 115

                    ' The two radio buttons stack at Left 5. Their captions are Now and To Date.
                    RDALL.left = 5
                    RDALL.Text = "Now"

                    RDSELECT.left = 5
                    RDSELECT.text = "To Date"

                    ' The end-date mask sits at 85, on the To Date row. The start-date mask is
                    ' moved further down, at 265.
                    Msk09TO.left = 85

                    ' The status label moves to the left edge.
                    LblInfo07.left = 5
                    ' Save Information and Exit use the 438/618 pair, the same as TP6.
                    Btn07Save.left = 438
                    Btn07Save.text = "Save Information"


                    Btn07Exit.left = 618
                    Btn07Exit.text = "Exit"
                    Msk09FROM.left = 265
                    ' This tab's own caption is set from inside its block.
                    TP7.text = "Inv. Execute"

                    ' TP9's caption is set here, not in the TP9 block, so it changes only when a
                    ' page named TP7 is found in TabPages.
                    TP9.text = "Inv. Execute Report"

                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP8" Then
                    ' TP8 places its captions at Left 5 and their inputs at 108, with a second
                    ' column of captions at 408 and 309.
                    GRB01.text = "Select Pay Trpes Informations"
                    LblTP801.left = 5
                    LblTP801.text = "Acc. No./Name"
                    ' The customer row spans the width of the page: name combo at 108, number box
                    ' at 509 and search button at 689.
                    Cmb08CustName.left = 108
                    Txt08CustNo.left = 509
                    Button14.left = 689
                    LblTP803.left = 5
                    LblTP803.text = "Ar. Name"
                    LblTP804.left = 5
                    LblTP804.text = "Comm. %"
                    LblCommAcc.left = 5
                    LblCommAcc.text = "Comm. Acc."
                    LblTP805.left = 5
                    LblTP805.text = "Amnt. limit"
                    Chk08Vatrelate.left = 5
                    Chk08Vatrelate.text = "Vat."

                    ' The name, commission and VAT inputs share the 108 column, one per caption
                    ' row above.
                    Txt08PayArName.left = 108
                    Txt08PayArName.left = 108
                    Txt08CommPer.left = 108
                    Cmb08CommName.left = 108
                    Txt08CommMax.left = 108
                    Cmb08VatClass.left = 108


                    ' The English name and process type inputs stand in a right-hand column at
                    ' 547, matching the captions at 408.
                    Txt08PayEnName.left = 547
                    CmbPayType.left = 547

                    ' The commission account number and its search button repeat the 509/689
                    ' positions of the customer row.
                    Txt08CommNo.left = 509
                    Btn08CommSearch.left = 689

                    LblTP806.left = 408
                    LblTP806.text = "En. Name"
                    LblTP807.left = 408
                    LblTP807.text = "Process Type"

                    ' The notes box at 400 follows its caption at 309. The VAT account caption
                    ' uses the same 309 column.
                    Txt08Notes.left = 400
                    LblTP808.left = 309
                    LblTP808.text = "Notes"
                    Label55.left = 309
                    Label55.text = "Vat Acc."

                    ' The three VAT display labels run right to left: percentage at 709, account
                    ' name at 513 and account number at 401.
                    Lbl08VatPer.left = 709
                    Lbl08VatAccName.left = 513
                    Lbl08VatAccNo.left = 401

                    ' The add button keeps its designer position and gets English text only.
                    Btn8AddWay.text = "Add pay Type To List Grid"
                    ' Exit goes to 637 on the right and Delete to 3 on the left. Both captions
                    ' keep a trailing space.
                    Btn08Exit.left = 637
                    Btn08Exit.text = "Exit "
                    Btn08Del.left = 3
                    Btn08Del.text = "Delete "
                    ' The tab caption is set before the form caption copies it on the next line.
                    TP8.text = "Cash Pay Types"
                    ' This runs in TabPages order. If TP8 comes after TP4, this title replaces the
                    ' TP4 caption set earlier.
                    Me.Text = TP8.Text
                ElseIf Trim(TabControl01.TabPages(i).Name.ToString()) = "TP9" Then

                    ' The TP9 info label moves to 2 and the progress bar to 4, both at the left
                    ' edge.
                    LblInfo09.left = 2
                    PRG9.left = 4
                    PRG9.RightToLeftLayout = True
                    ' Execute and Exit use 442/620, which is close to, but not the same as, the
                    ' other tabs' save/exit pairs.
                    Btn9Exe.left = 442
                    Btn9Exe.text = "Execute"
                    Btn9Exit.left = 620
                    Btn9Exit.text = "Exit"

                End If
            Next
        End If
    End Sub

    Private Sub Btn10Add_Click(sender As System.Object, e As System.EventArgs) Handles Btn10Add.Click
        Try
            ' The dialog opens in this fixed folder each time the button is pressed.
            OpenD1.InitialDirectory = "C:\Documents and Settings\user\My Documents\My Pictures"
            ' Each filter is a description|pattern pair separated by |, which gives three choices:
            ' BMP, JPG and JPEG.
            OpenD1.Filter = "BMP FILES (*.BMP)|*.BMP|JPG FILES (*.JPG)|*.JPG| JPEG FILES (*.JPEG)|*.JPEG"
            ' FilterIndex is one-based, so 2 selects the second filter pair, JPG, as the default.
            OpenD1.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change it.
            OpenD1.RestoreDirectory = True

            ' If the dialog is cancelled, the picture box and its stored path stay as they were.
            If OpenD1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Only the file path is kept on the picture box. The save handler stores this
                ' path, not the image bytes.
                PIC10Photo.ImageLocation = OpenD1.FileName
            End If
        Catch ex As Exception
            ' The trace is built with file information (True), so its text ends with the source
            ' position of the failure.
            Dim st As System.Diagnostics.StackTrace
            st = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btn10Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn10Save.Click
        ' The check uses Image, not ImageLocation. After Btn10Del the path can remain while Image
        ' is Nothing, and saving is refused.
        If PIC10Photo.Image Is Nothing Then
            ' The same bilingual alert is used for both a missing photo and missing names.
            MsgBox("برجاء كتابة اسم المجموعة/اختيار الصورة" & vbCrLf & "Please Write Group Name / Select Photo", MsgBoxStyle.Critical, "رسالة تنبيه  .. Alert Message")
            Exit Sub
        End If
        ' If only one name is typed, it is copied into the other, so both name columns are always
        ' filled on insert.
        If Trim(Txt10GroupNameAr.Text) <> "" And Trim(Txt10GroupNameEn.Text) = "" Then
            ' The Arabic name fills an empty English name, so Address is not stored empty.
            Txt10GroupNameEn.Text = Txt10GroupNameAr.Text
        ElseIf Trim(Txt10GroupNameAr.Text) = "" And Trim(Txt10GroupNameEn.Text) <> "" Then
            ' The English name fills an empty Arabic name, so Name is not stored empty.
            Txt10GroupNameAr.Text = Txt10GroupNameEn.Text
        ElseIf Trim(Txt10GroupNameAr.Text) = "" And Trim(Txt10GroupNameEn.Text) = "" Or PIC10Photo.Image Is Nothing Then
            MsgBox("برجاء كتابة اسم المجموعة/اختيار الصورة" & vbCrLf & "Please Write Group Name / Select Photo", MsgBoxStyle.Critical, "رسالة تنبيه  .. Alert Message")
            Exit Sub
        End If

        ' FType '4702' tags the row as a product group. Arabic name goes to Name, English name to
        ' Address, description to NOTES1, picture path to TPhotoPath, and branch number to NOTES2.
        ' Single quotes in typed text are doubled so they stay inside the SQL string literals.
        GeneralOleDbCommand01("Insert Into DefCard (FType,                Name                 ,                  Address            ,               NOTES1              ,               TPhotoPath               ,     NOTES2     ) Values                     ('4702','" & Replace(Trim(Txt10GroupNameAr.Text), "'", "''") & "','" & Replace(Trim(Txt10GroupNameEn.Text), "'", "''") & "','" & Replace(Trim(Txt10GroupDesc.Text), "'", "''") & "','" & Replace(Trim(PIC10Photo.ImageLocation), "'", "''") & "','" & Brn_NO & "') ", Trim(DATA_PATH & "\DefCard.Mdb"))
        ' Only the two name boxes are cleared. The description text stays for the next group.
        Txt10GroupNameAr.Text = ""
        Txt10GroupNameEn.Text = ""
        ' Reuses the delete handler to blank the picture, so the next save needs a new photo.
        Btn10Del_Click(sender, e)
        ' Date.Now is joined in the current culture's default date and time format.
        ' SomethingChanged clears this message.
        Lbl10Info.Text = "Last saved successfully at " & Date.Now
        ' Runs after the insert, so the refreshed list includes the row just added.
        AddItems()
    End Sub
    ''' <summary>
    ''' Only the displayed image is cleared. ImageLocation keeps the old path, but the Image check
    ''' in Btn10Save blocks a save until a new photo is loaded.
    ''' </summary>
    Private Sub Btn10Del_Click(sender As System.Object, e As System.EventArgs) Handles Btn10Del.Click
        PIC10Photo.Image = Nothing
    End Sub

    ''' <summary>
    ''' The Btn10Exit button has no exit logic of its own.
    ''' </summary>
    Private Sub Btn10Exit_Click(sender As System.Object, e As System.EventArgs) Handles Btn10Exit.Click
        ' Exit behaviour lives in Btn9Exit_Click. Changing that handler changes this button as
        ' well.
        Btn9Exit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' This reloads the list with the same call the save handler makes after its insert.
    ''' </summary>
    Private Sub Button10_Click_1(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Call AddItems()
    End Sub

    Private Sub Button12_Click_1(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' Same shared exit path as Btn10Exit.
        Btn9Exit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' This handler is wired to Btn11Save despite its name. Pressing that button writes the
    ''' printer, design, cashier flag and file number of the current document type.
    ''' </summary>
    Private Sub Button13_Click_1(sender As System.Object, e As System.EventArgs) Handles Btn11Save.Click
        ' Val on a checked box gives -1 and Math.Abs turns it into 1. Unchecked gives 0, so
        ' Cashier is stored as 0 or 1. The row is chosen by DesType = Lbl11DocNo. With no matching
        ' row the UPDATE changes nothing, and the info label below is still set. These settings
        ' live in DsnLst.mdb under the application folder, not under DATA_PATH.
        GeneralOleDbCommand01("Update PrntPrep Set  CurrPrnter = '" & Replace(Trim(Cmb11Prnters.Text), "'", "''") & "'  , CurrDes = '" & Replace(Trim(Cmb11PrntDes.Text), "'", "''") & "' , Cashier = " & Math.Abs(Val(Chk11Cashier.Checked)) & " , PFileNo = '" & Replace(Trim(Lbl11DesNo.Text), "'", "''") & "'  Where DesType = '" & Replace(Trim(Lbl11DocNo.Text), "'", "''") & "'   ", Trim(Application.StartupPath & "\Data\DsnLst.mdb"))
        ' Set without checking how many rows the update touched.
        Lbl11Info.Text = "Last saved successfully at " & Date.Now
    End Sub

    ''' <summary>
    ''' This reads Lbl11DocNo, which must already hold the document type's number. Otherwise the
    ''' file number is just the DesNum.
    ''' </summary>
    Private Sub Cmb11PrntDes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmb11PrntDes.SelectedIndexChanged
        ' An empty design clears the file number, so the save then writes an empty PFileNo.
        If Trim(Cmb11PrntDes.Text) = "" Then
            Lbl11DesNo.Text = ""
            Exit Sub
        End If
        ' The file number is the document number followed by the design's DesNum. Document "12"
        ' with DesNum "3" gives "123". If no DsnLst row has that DesName, the result depends on
        ' what GetGeneralString returns for no match.
        Lbl11DesNo.Text = Trim(Lbl11DocNo.Text) & GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " DsnLst ", "Select * From DsnLst Where DesName = '" & Replace(Trim(Cmb11PrntDes.Text), "'", "''") & "' ", "DesNum")
    End Sub

    ''' <summary>
    ''' LostFocus also fires when the text has not changed, so each time focus leaves the combo the
    ''' DsnLst lookup runs again.
    ''' </summary>
    Private Sub Cmb11PrntDes_LostFocus(sender As Object, e As System.EventArgs) Handles Cmb11PrntDes.LostFocus
        ' Recomputes the file number when text is typed rather than picked, because
        ' SelectedIndexChanged does not fire for typed text. Lbl11DesNo must be current before
        ' Btn11Save writes PFileNo.
        Call Cmb11PrntDes_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Blanks the status label of every tab, including the "Last saved successfully" messages
    ''' written by the save handlers.
    ''' </summary>
    Private Sub SomethingChanged()
        ' This clears all eight status labels, one per tab, without touching any data. Any later
        ' save sets its own label again.
        Lbl03Info.Text = ""
        LblInfo04.Text = ""
        LblInfo05.Text = ""
        LblInfo06.Text = ""
        LblInfo07.Text = ""
        LblInfo09.Text = ""
        Lbl10Info.Text = ""
        Lbl11Info.Text = ""
    End Sub
End Class
