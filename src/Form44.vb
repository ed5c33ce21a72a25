Imports System.Data.OleDb

''' <summary>
''' Rebuilds the branch's stored item balances, for all items or for one item chosen by name, by
''' number or through the shared search window. Load lists the type-0 items in the current language,
''' the radio buttons switch the single-item controls on and off, and picking a name writes its
''' number into TxtItmNo, which BtnExe_Click uses as its filter. BtnExe_Click collects the warehouse
''' and showroom location keys, then runs one update per location on a single open connection while
''' advancing the progress bar. Every handler reports failures through ShowErr.
''' </summary>
Public Class Form44
    ' Database maintenance: each item's balance in every warehouse and showroom of the branch is
    ' set again from its opening, in and out quantities (Blnc = OpenQnt + InQnt - OutQnt), for one
    ' item or for all of them.

    Private Sub Form44_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ItmName1 is shown when LANG is 0 and ItmName2 otherwise; all-items mode is then
            ' selected as the default.
            GFILL_cmbbox("", "Select * From Itms" & Brn_NO & " Where ItmType = 0 Order by ItmNo", If(LANG = 0, "ItmName1", "ItmName2"), CombItmname)
            RDALL.Checked = True
            Prg1.Visible = False
        Catch ex As Exception
            ShowErr(ex, "Form44_Load")
        End Try
    End Sub

    Private Sub RDALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDALL.CheckedChanged, RdInd.CheckedChanged
        TxtItmNo.Enabled = RdInd.Checked
        CombItmname.Enabled = RdInd.Checked
        BtnItmSearch.Enabled = RdInd.Checked
    End Sub

    Private Sub CombItmname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombItmname.SelectedIndexChanged
        Try
            Dim cn As New OleDbConnection(SqlProviderStr)
            ' Both name columns are matched, so text in either language finds the item; the first
            ' match wins, and with no match TxtItmNo keeps its old value.
            Dim da As New OleDbDataAdapter("Select ItmNo From Itms" & Brn_NO & " Where ItmName1 = ? Or ItmName2 = ?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", Trim(CombItmname.Text))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(CombItmname.Text))
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count > 0 Then TxtItmNo.Text = dt.Rows(0).Item("ItmNo").ToString
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ShowErr(ex, "CombItmname_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub BtnItmSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItmSearch.Click
        Try
            ' Form45 fills CombItmname and TxtItmNo (case 4405).
            form6list = 4405
            Form45.searchTxt.Text = ""
            ' The main window stays disabled while Form45 is open.
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            ShowErr(ex, "BtnItmSearch_Click")
        End Try
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            ' Only single-item mode needs a number; in all-items mode the updates carry no Where
            ' clause.
            If RdInd.Checked And Trim(TxtItmNo.Text) = "" Then
                MsgBox("برجاء اختيار الصنف" & vbCrLf & "Select the item", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Locations are the location type followed by the number: "4" for warehouses, "5" for
            ' showrooms, as the Whs columns are named.
            Dim Locs As List(Of String) = GetAllWhsInBranch(Brn_NO, True)
            For Each s As String In GetAllShrInBranch(Brn_NO)
                Locs.Add("5" & Trim(s))
            Next
            Prg1.Visible = True
            ' The maximum is one above the location count, so the bar stops short of full before
            ' it is hidden. For example, 3 warehouses and 2 showrooms give 5 locations, a maximum
            ' of 6 and a final value of 5.
            Prg1.Maximum = Locs.Count + 1
            Prg1.Value = 0
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            For Each L As String In Locs
                ' The key picks the column set: showroom 2 becomes "52", so Blnc52 is set from
                ' OpenQnt52, InQnt52 and OutQnt52.
                Dim SqlStr As String = "Update Whs" & Brn_NO & " Set Blnc" & Trim(L) & " = OpenQnt" & Trim(L) & " + InQnt" & Trim(L) & " - OutQnt" & Trim(L)
                ' Each location is a separate statement, so a failure leaves earlier locations
                ' already updated.
                Dim cmd As New OleDbCommand(SqlStr & If(RdInd.Checked, " Where ItmNo = ?", ""), cn)
                If RdInd.Checked Then cmd.Parameters.AddWithValue("?", Trim(TxtItmNo.Text))
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                Prg1.Value += 1
            Next
            cn.Close()
            Prg1.Visible = False
            ' The message reports locations processed, not rows changed.
            LblInfo.Text = "تمت صيانة ارصدة " & Locs.Count & " موقع" & vbCrLf & "Balances of " & Locs.Count & " location(s) rebuilt"
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form44_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The home page returns however the window is closed.
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
