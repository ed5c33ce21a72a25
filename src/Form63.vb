Imports System.Data.OleDb

''' <summary>
''' Load ticks every location. BtnExe turns the checked boxes' names into Blnc column names, adds
''' those columns up per item and hands a finished table to Form32.
''' </summary>
Public Class Form63
    ' Stock count: the balance of every item in the chosen warehouses and showrooms (the Blnc
    ' columns of Whs, one per location), with its cost and value, shown in the report window.

    Private Sub Form63_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' BtnExe uses the location boxes by name, appending each name to "W.Blnc" to pick that
            ' location's column.
            FillGrbWithLocsAsChk(GRB3, False, True, True)
            ' Ticking it raises ChkAllLocs_CheckedChanged, which ticks every location box and
            ' locks the group.
            ChkAllLocs.Checked = True
            Prg1.Visible = False
        Catch ex As Exception
            ShowErr(ex, "Form63_Load")
        End Try
    End Sub

    Private Sub ChkAllLocs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAllLocs.CheckedChanged
        For Each ctl As Control In GRB3.Controls
            ' Clearing the box leaves each location as it was and only unlocks the group for a
            ' manual choice.
            If TypeOf ctl Is CheckBox And ChkAllLocs.Checked Then CType(ctl, CheckBox).Checked = True
        Next
        GRB3.Enabled = Not ChkAllLocs.Checked
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        TxtSqlCond.Enabled = ChkCond.Checked
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            Dim Locs As New List(Of String)
            For Each ctl As Control In GRB3.Controls
                If TypeOf ctl Is CheckBox Then
                    If CType(ctl, CheckBox).Checked Then Locs.Add(Trim(ctl.Name))
                End If
            Next
            If Locs.Count = 0 Then
                MsgBox("برجاء اختيار المستودعات" & vbCrLf & "Select the warehouses", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Prg1.Visible = True
            Prg1.Value = 10
            Dim QntStr As String = ""
            For Each L As String In Locs
                ' Checked boxes named A and B give "W.BlncA + W.BlncB", the item's total across
                ' those locations.
                QntStr &= If(QntStr = "", "", " + ") & "W.Blnc" & L
            Next
            ' The join sits in a derived table T so the Where below can filter on the alias Qnt.
            ' The left join keeps stock rows whose item is missing from Itms, with their cost and
            ' unit then empty.
            Dim SqlStr As String = "Select * From (Select W.ItmNo As ItmNo , W.ItmName1 As ItmName1 , W.ItmName2 As ItmName2 , (" & QntStr & ") As Qnt , I.ItmUNIT1 As ItmUNIT1 , I.ItmCost As ItmCost From Whs" & Brn_NO & " W Left Join Itms" & Brn_NO & " I On I.ItmNo = W.ItmNo) T"
            ' With ChkZero ticked, items whose total is zero are listed too.
            Dim SqlCond As String = If(ChkZero.Checked, "", "Qnt <> 0")
            ' The typed condition is wrapped in parentheses and joined by And, so it narrows the
            ' zero filter rather than replacing it. It can use any column of T.
            If ChkCond.Checked And Trim(TxtSqlCond.Text) <> "" Then SqlCond &= If(SqlCond = "", "", " And ") & "(" & Trim(TxtSqlCond.Text) & ")"
            If SqlCond <> "" Then SqlStr &= " Where " & SqlCond
            Dim cn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter(SqlStr & " Order by ItmNo", cn)
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            da.Dispose()
            cn.Close()
            Prg1.Value = 60

            Dim rep As New DataTable
            For Each h As String In If(LANG = 0, New String() {"م", "رقم الصنف", "اسم الصنف", "الوحدة", "الكمية", "التكلفة", "القيمة"}, _
                                                New String() {"Ser", "Item No", "Item", "Unit", "Quantity", "Cost", "Value"})
                rep.Columns.Add(h)
            Next
            Dim TQnt, TVal As Double
            For Each r As DataRow In dt.Rows
                ' An empty cost reads as 0 through Val, so such an item adds its quantity but no
                ' value.
                Dim Q As Double = Val(r.Item("Qnt").ToString), C As Double = Val(r.Item("ItmCost").ToString)
                ' For 5 units at cost 2.5 the line shows 12.50, and 5 is added to TQnt and 12.5 to
                ' TVal.
                TQnt += Q : TVal += Q * C
                ' The serial is the number of rows already added plus one, starting at 1. The name
                ' column takes ItmName1 for LANG 0 and ItmName2 otherwise.
                rep.Rows.Add(rep.Rows.Count + 1, r.Item("ItmNo").ToString, r.Item(If(LANG = 0, "ItmName1", "ItmName2")).ToString, r.Item("ItmUNIT1").ToString, _
                             FormatNumber(Q, 2), FormatNumber(C, 2), FormatNumber(Q * C, 2))
            Next
            ' The total row, marked "***", is added after the loop so it follows every item.
            rep.Rows.Add("***", "", If(LANG = 0, "الاجمــألي", "Total"), "", FormatNumber(TQnt, 2), "", FormatNumber(TVal, 2))
            Prg1.Value = 90
            Form32.ShowRep(rep, If(LANG = 0, "تقرير : جرد البضاعة في ", "Report: stock count at ") & Format(Now.Date, "dd/MM/yyyy"))
            Prg1.Visible = False
        Catch ex As Exception
            ' The progress bar is hidden on failure as well, so it does not stay on screen.
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form63_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
