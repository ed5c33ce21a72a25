Partial Module Module1

    ''' <summary>
    ''' The cost centres report: the costCOD rows of one level in Form8's grid, in the columns
    ''' that sub_acc10 inserts when a row is opened (code, name, opening, debit, credit, balance,
    ''' opening debit and credit, total debit and credit, level, English name, parent, secondary).
    ''' A centre's debit and credit are the voucher lines that name it or one of its sub-centres in
    ''' COST_CENTER (by name, as the cost-centre statement Form32 reads them): a line with a debit
    ''' account (FCODE) a debit, any other a credit.
    ''' </summary>
    Public Sub MainCostRpt(ByVal TLevel As Integer)
        Dim Tb As DataTable = GQueryTable("SELECT * FROM costCOD WHERE DLEVEL = ? ORDER BY DNum ASC", TLevel)
        Dim HeadsA() As String = {"الرقم", "اسم المركز", "رصيد اول المدة", "مدين", "دائن", "الرصيد", "اول المدة مدين", "اول المدة دائن", "اجمالي مدين", "اجمالي دائن", "المستوى", "الاسم E", "الرئيسي", "فرعي"}
        Dim HeadsE() As String = {"No.", "Cost Center", "Opening", "Debit", "Credit", "Balance", "Open. Debit", "Open. Credit", "Total Debit", "Total Credit", "Level", "Name E", "Parent", "Sub"}
        Form8.DGV1.Rows.Clear()
        Form8.DGV1.ColumnCount = HeadsA.Length
        Form8.TXTHLEVEL.Text = 0
        For c As Integer = 0 To HeadsA.Length - 1
            Form8.DGV1.Columns(c).HeaderText = If(LANG = 1, HeadsE(c), HeadsA(c))
            Form8.DGV1.Columns(c).Visible = (c <= 9)
        Next
        For Each R As DataRow In Tb.Rows
            Dim doldacc As Double = Val(R.Item("doldacc").ToString)
            Dim ddacc As Double = 0
            Dim dcacc As Double = 0
            Dim Tree As New List(Of DataRow) From {R}
            Dim k As Integer = 0
            Do While k < Tree.Count
                Tree.AddRange(GQueryTable("SELECT * FROM costCOD WHERE DCODE2 = ?", Trim(Tree(k).Item("dcode1").ToString)).Rows.Cast(Of DataRow))
                For Each V As DataRow In GQueryTable("SELECT FCODE , AMOUNT FROM Vou" & Brn_NO & " WHERE COST_CENTER <> '' And (COST_CENTER = ? Or COST_CENTER = ?)", Trim(Tree(k).Item("dname").ToString), Trim(Tree(k).Item("DNAME2").ToString)).Rows
                    If Trim(V.Item("FCODE").ToString) <> "" Then ddacc += Val(V.Item("AMOUNT").ToString) Else dcacc += Val(V.Item("AMOUNT").ToString)
                Next
                k += 1
            Loop
            Dim doldacc1 As Double = Val(R.Item("doldacc1").ToString)
            Dim doldacc2 As Double = Val(R.Item("doldacc2").ToString)
            Form8.DGV1.Rows.Add(Trim(R.Item("dcode1").ToString), Space(TLevel) + Trim(R.Item("dname").ToString), FUN_BALNCE(doldacc), ddacc, dcacc, FUN_BALNCE(doldacc - ddacc + dcacc),
                                doldacc1, doldacc2, doldacc1 + ddacc, doldacc2 + dcacc, TLevel, Trim(R.Item("DNAME2").ToString), Trim(R.Item("dcode2").ToString), Val(R.Item("DSECONDRY").ToString))
        Next
        Form8.MdiParent = MDIParent1
        Form8.Text = If(LANG = 1, "Cost centers balances", "ارصدة مراكز التكلفة")
        Form8.Lbl1.Text = Form8.Text
        Form8.WindowState = FormWindowState.Normal
        Form8.Show()
    End Sub

End Module
