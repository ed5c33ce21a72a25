Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' The shared report window. The report screens and Module1's RepGridBuilt* routines fill DGV1,
''' set the title in Lbl1 and Text, and keep the report's state in the hidden boxes: TxtDesFile /
''' TxtDesTbl name the column-design table, TxtTemp the temporary data table, and TXTCURRLEVEL,
''' TXTMinLEVEL and TXTHLEVEL the account level shown and its lowest and highest values.
''' </summary>
Public Class Form8

    Private Sub Form8_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                BtnExit.Text = "Exit"
                BtnPrint.Text = "Print"
                BtnExcel.Text = "Export to Excel"
                BtnColNames.Text = "Rename columns"
                BtnLevelUp.Text = "Next level"
                BtnLevelDn.Text = "Previous level"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
                DGV1.RightToLeft = Windows.Forms.RightToLeft.No
            End If
            SetLevelButtons()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The level buttons work only for reports whose data table carries account levels, that is
    ''' those that set TXTHLEVEL.
    ''' </summary>
    Private Sub SetLevelButtons()
        BtnLevelUp.Enabled = Val(TXTHLEVEL.Text) > 0 And Trim(TxtTemp.Text) <> "" And Val(TXTCURRLEVEL.Text) < Val(TXTHLEVEL.Text)
        BtnLevelDn.Enabled = Val(TXTHLEVEL.Text) > 0 And Trim(TxtTemp.Text) <> "" And Val(TXTCURRLEVEL.Text) > Math.Max(1, Val(TXTMinLEVEL.Text))
    End Sub

    Private Sub TXTLEVEL_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXTCURRLEVEL.TextChanged, TXTHLEVEL.TextChanged, TXTMinLEVEL.TextChanged, TxtTemp.TextChanged
        SetLevelButtons()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the report's temporary table at the new level with RepGridBuilt01
    ''' and the report's own layout, as the report built it: the lowest level as the report showed
    ''' it (Root 0, with its totals row), a deeper one with every account down to that level in
    ''' account order. The totals do not change with the level shown, so the totals row is kept
    ''' and put back; so are the title and the lowest level.
    ''' </summary>
    Private Sub ShowLevel(ByVal NewLevel As Integer)
        Dim TMinLevel As String = TXTMinLEVEL.Text
        Dim TTitle As String = Lbl1.Text, TText As String = Text
        Dim Totals As New List(Of Object)
        If DGV1.RowCount > 0 Then
            For Each C As DataGridViewCell In DGV1.Rows(DGV1.RowCount - 1).Cells
                Totals.Add(C.Value)
            Next
        End If
        If NewLevel <= Math.Max(1, Val(TMinLevel)) Then
            RepGridBuilt01(Trim(TxtDesFile.Text), Trim(TxtDesTbl.Text), "", Trim(TxtTemp.Text), Trim(TxtTemp.Text), 0, "", "")
        Else
            RepGridBuilt01(Trim(TxtDesFile.Text), Trim(TxtDesTbl.Text), "", Trim(TxtTemp.Text), Trim(TxtTemp.Text), 2, "", " WHERE DLEVEL <= " & NewLevel & " ORDER BY DCODE1 ASC")
            If DGV1.RowCount > 0 And DGV1.ColumnCount = Totals.Count Then
                For I As Integer = 0 To Totals.Count - 1
                    DGV1.Rows(DGV1.RowCount - 1).Cells(I).Value = Totals(I)
                Next
            End If
        End If
        TXTMinLEVEL.Text = TMinLevel
        TXTCURRLEVEL.Text = NewLevel
        Lbl1.Text = TTitle
        Text = TText
        LEVEL.Text = NewLevel
        SetLevelButtons()
    End Sub

    Private Sub BtnLevelUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLevelUp.Click
        Try
            If Val(TXTCURRLEVEL.Text) < Val(TXTHLEVEL.Text) Then ShowLevel(Val(TXTCURRLEVEL.Text) + 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnLevelDn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLevelDn.Click
        Try
            If Val(TXTCURRLEVEL.Text) > Math.Max(1, Val(TXTMinLEVEL.Text)) Then ShowLevel(Val(TXTCURRLEVEL.Text) - 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExcel.Click
        Try
            TransToExc(DGV1, Trim(Lbl1.Text))
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form62 in its rename mode (ColumnReNam 8): it lists this report's columns from the
    ''' design table and writes the new headings back to DGV1.
    ''' </summary>
    Private Sub BtnColNames_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnColNames.Click
        Try
            If DGV1.ColumnCount = 0 Or Trim(TxtDesFile.Text) = "" Then Exit Sub
            TCondNo = 0
            ColumnReNam = 8
            ColReNamFile = Trim(TxtDesFile.Text)
            ColReNamTbl = Trim(TxtDesFile.Text)
            Form62.DGV1.Rows.Clear()
            Form62.DGV1.RowCount = DGV1.ColumnCount
            Form62.GRB1.Visible = True
            Form62.GRB2.Visible = False
            MDIParent1.Enabled = False
            Form62.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Wide reports print landscape.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        Try
            If DGV1.RowCount = 0 Then Exit Sub
            pdocCoreSample.DefaultPageSettings.Landscape = (DGV1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) > 750)
            ppdCoreSample.Document = pdocCoreSample
            CType(ppdCoreSample, Form).WindowState = FormWindowState.Maximized
            ppdCoreSample.ShowDialog()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        G_PrintReport01(Trim(Lbl1.Text), Me, DGV1, sender, e, If(pdocCoreSample.DefaultPageSettings.Landscape, 1, 0))
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
