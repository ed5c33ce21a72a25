' Form88 switches its captions and layout to English and opens a field-conditions picker in
' Form62. EngDes runs only when LANG is 1: it turns every child control found by FindAllChildren
' to left-to-right, then sets each caption and Left position. BtnCond_Click loads Form62's field
' list from DvsDes01 rows with Task '102', trims Form62 down to GRB2, and disables MDIParent1
' while Form62 is shown. ChkCond decides whether BtnCond can be clicked.
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For any LANG other than 1 the designer layout is left unchanged.
    ''' </summary>
    Private Sub EngDes()
        If LANG = 1 Then
            Dim ctr As New List(Of Control)
            ctr.Clear()
            ' RightToLeft is reset on every control returned before any repositioning, so the
            ' English captions below read left to right.
            ctr = FindAllChildren(Me)
            For i As Integer = 0 To ctr.Count - 1
                ctr.Item(i).RightToLeft = Windows.Forms.RightToLeft.No
            Next
            GRB2.Text = "Vat Type"
            ChkRVat0101.Text = "Sales tax 5%"
            ' Left positions pair each column with its select-all box 5 px further right: sales
            ' VAT at 100/105, purchase VAT at 370/375, sales documents at 171/176, purchase
            ' documents at 443/448.
            ChkRVat0101.Left = 100
            ChkRVat0102.Text = "Sales of citizens"
            ChkRVat0102.Left = 100
            ChkRVat0103.Text = "Zero Sales Tax"
            ChkRVat0103.Left = 100
            ChkRVat0104.Text = "Export sales tax"
            ChkRVat0104.Left = 100
            ChkRVat0105.Text = "Sales tax exempt"
            ChkRVat0105.Left = 100
            ChkS01.Text = "Select All "
            ChkS01.Left = 105
            ChkPVat0201.Text = "Purchase tax 5%"
            ChkPVat0201.Left = 370
            ChkPVat0202.Text = "Customs tax"
            ChkPVat0202.Left = 370
            ChkPVat0203.Text = "Reverse tax"
            ChkPVat0203.Left = 370
            ChkPVat0204.Text = "Zero Purchase Tax"
            ChkPVat0204.Left = 370
            ChkPVat0205.Text = "Purchase tax exempt"
            ChkPVat0205.Left = 370
            ChkS02.Text = "Select All "
            ChkS02.Left = 375
            GRB1.Text = "Select Document"
            ChkCashSale.Left = 171
            ChkCashSale.Text = "Cash Sales"
            ChkCreditSale.Left = 171
            ChkCreditSale.Text = "Credit Sales"
            ChkCashReSale.Left = 171
            ChkCashReSale.Text = "Cash Re.Sales"
            ChkCreditReSale.Left = 171
            ChkCreditReSale.Text = "Credit ReSales"
            ChkS03.Text = "Select All "
            ChkS03.Left = 176
            ChkCashPur.Left = 443
            ChkCashPur.Text = "Cash Purchases"
            ChkCreditPur.Left = 443
            ChkCreditPur.Text = "Credit Purchases"
            ChkCashRePur.Left = 443
            ChkCashRePur.Text = "Cash Re.Purchases"
            ChkCreditRePur.Left = 443
            ChkCreditRePur.Text = "Credit RePurchases"
            ChkS04.Text = "Select All "
            ChkS04.Left = 448
            ChkVou.Text = "Voucher"
            GroupBox1.Text = "Select Period"
            ' The period row runs left to right: radio buttons at 30, the from box at 200, the
            ' "To" label at 330 and the to box at 380.
            RdAll.Left = 30
            RdAll.Text = "Full Period"
            RdInd.Left = 30
            RdInd.Text = "Period From"
            MskFROM.Left = 200
            Label2.Left = 330
            Label2.Text = "To"
            MskTO.Left = 380
            BtnExit.Left = 495
            BtnExit.Text = "Exit"
            BtnExe.Left = 315
            BtnExe.Text = "Execute"
            Prg1.Left = 5
            GRB5.Left = 5
            GRB5.Text = "select Report Nature"
            RdTotals.Text = "Totals"
            RdTotals.Left = 5
            RdDetails.Text = "Details"
            RdDetails.Left = 160
            BtnVatTemp.Left = 5
            BtnVatTemp.Text = "ENنموذج الاقرار الضريبي "
        End If
    End Sub


    Private Sub BtnCond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond.Click
        ' The code 8801 is set before Form62 opens.
        TCondNo = 8801
        Dim TDesFile As String = "DvsDes01"
        Form62.TxtDesFile.Text = TDesFile.Trim

        ' The query is the same in both branches; LANG 0 shows the HeadA column and LANG 1 shows
        ' HeadE. For any other LANG value, CmbFields is not filled by this method.
        If LANG = 0 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " + TDesFile.Trim + " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " + TDesFile.Trim + " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        ' Hiding GRB1, narrowing Form62 to 358 and moving GRB2 to 3,2 leaves only the GRB2 panel
        ' visible.
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3 : Form62.GRB2.Top = 2
        ' Show does not block, so this method returns at once; MDIParent1 stays disabled until
        ' other code enables it.
        MDIParent1.Enabled = False : Form62.Show()
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        ' BtnCond's Enabled state always follows ChkCond's Checked state.
        If ChkCond.Checked = True Then
            BtnCond.Enabled = True
        ElseIf ChkCond.Checked = False Then
            BtnCond.Enabled = False
        End If
    End Sub
End Class
