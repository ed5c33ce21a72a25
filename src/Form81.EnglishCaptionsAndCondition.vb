' Localises the form for English and opens a condition picker. When LANG is 1, EngDes switches
' every control to left-to-right, moves controls to fixed Left offsets and sets English captions.
' BtnSearch_Click picks a table name from whichever execute button is visible and passes it and
' this form's name to Form62. It then fills Form62.CmbFields from that table's Task '102' rows,
' narrows Form62 to its GRB2 panel, disables MDIParent1 and shows Form62. ChkCond decides whether
' BtnCond can be clicked at all.
Imports System.Windows.Forms

Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless LANG is 1, and the Left values are absolute pixels, so moving controls
    ''' in the designer needs matching changes here.
    ''' </summary>
    Private Sub EngDes()
        If LANG = 1 Then
            Dim GBB As List(Of Control) = New List(Of Control)
            GBB.Clear()
            GBB = FindAllChildren(Me)
            For I = 0 To GBB.Count - 1
                ' RightToLeft is turned off for every control that FindAllChildren(Me) returns, so
                ' the layout reads left-to-right.
                GBB(I).RightToLeft = Windows.Forms.RightToLeft.No
            Next

            ' Only CheckBox children of GRB2 move to the left edge, and its other controls keep
            ' their places.
            For Each C As Control In GRB2.Controls
                If TypeOf C Is CheckBox Then
                    C.Left = 5
                End If
            Next
            Label1.Left = 5
            Label1.Text = "Select Request Document"


            GRB2.Left = 5
            ChkSAll.Left = 5
            ChkSAll.Text = "Select All"

            GroupBox2.Left = 261
            BtnAccSearch.Left = 486
            BtnItmSearch.Left = 486
            TxtCustNo.Left = 362
            TxtItmNo.Left = 362
            CmbCustName.Left = 119
            CmbItmName.Left = 119
            Chk01.Left = 3
            Chk01.Text = "Select Account"
            Chk02.Left = 3
            Chk02.Text = "Selct Item"

            GRB3.Left = 628
            GRB3.Text = "Locations"
            ChkAllLocs.Left = 641
            ChkAllLocs.Text = "Select All"


            Button1.Left = 690
            Button1.Text = "Exit"
            GroupBox1.Left = 260
            GroupBox1.Text = "Select Period"


            Prg1.Left = 184
            RdAll.Left = 10
            RdAll.Text = "Full Period"
            RdInd.Left = 10
            RdInd.Text = "Period From"
            MskFrom.Left = 129
            LblTo.Left = 266
            LblTo.Text = "To"
            MskTo.Left = 299


            B4.Left = 541
            B4.Text = "Execute"
            BtnIARep.Left = 541
            BtnIARep.Text = "Execute."

            ChkCashSales.Text = "Cash Sales"
            ChkCreditSales.Text = "Credit Sales"
            ChkReCashSales.Text = "Cash ReSales"
            ChkReCreditSales.Text = "Credit ReSales"
            ChkCashPur.Text = "Cash Purchase"
            ChkCreditPur.Text = "Credit Purchase"
            ChkReCashPur.Text = "Cash RePurchase"
            ChkReCreditPur.Text = "Credit RePurchase"
            Chk.Text = "Delevery Invoice"
            CheckBox8.Text = "Recebit Invoice"

            ChkDelvryDoc.Text = "Delevery Document"
            ChkReceiptDoc.Text = "Recebit Document"
        End If
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond.Click
        TCondNo = 8101
        Dim FILNAME As String = ""
        ' If both buttons or neither are visible, FILNAME stays empty and the query is built with
        ' no table name.
        If BtnIARep.Visible = True And B4.Visible = False Then
            FILNAME = "IAdes01"
        ElseIf BtnIARep.Visible = False And B4.Visible = True Then
            FILNAME = "Mides01"
        End If
        Form62.TxtDesFile.Text = FILNAME.Trim
        ' Both queries are identical except for the display column, HeadA for LANG 0 and HeadE for
        ' LANG 1, and any other LANG leaves CmbFields unfilled.
        If LANG = 0 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & FILNAME.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & FILNAME.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        ' With the MDI parent disabled, the user can work only in Form62 until the parent is
        ' enabled again.
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        ' The two branches cover both states, so BtnCond.Enabled always follows ChkCond.Checked.
        If ChkCond.Checked = True Then
            BtnCond.Enabled = True
        ElseIf ChkCond.Checked = False Then
            BtnCond.Enabled = False
        End If
    End Sub


End Class
