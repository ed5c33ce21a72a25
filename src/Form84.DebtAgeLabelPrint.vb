Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Zen.Barcode

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both exit buttons route to the Btn9Exit handler and pass along their own sender and
    ''' arguments.
    ''' </summary>
    Private Sub Btn05Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn05Exit.Click, BtnExit3.Click
        Btn9Exit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the twelve debt-age periods of TP5 into DrPeriodes (IDs 1 to 12), the rows
    ''' IportRepsData reads back: the day boxes NUDnn01/NUDnn02 and the date boxes MSKnn01/MSKnn02.
    ''' </summary>
    Private Sub Btn05ReprsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn05ReprsSave.Click
        Try
            ' The Using block disposes the connection even when a statement throws. There is no
            ' transaction, so periods written before a failure stay written.
            Using Conn As New OleDbConnection(SqlProviderStr)
                Conn.Open()
                For I As Integer = 1 To 12
                    ' Boxes are found by a name built from the period number, so I = 3 gives
                    ' "NUD0301" and "NUD0302". A missing name yields Nothing, which the parameter
                    ' lines below turn into 0 or DBNull instead of throwing.
                    Dim NUD1 As NumericUpDown = GRB0501.Controls("NUD" & I.ToString("00") & "01")
                    Dim NUD2 As NumericUpDown = GRB0501.Controls("NUD" & I.ToString("00") & "02")
                    Dim MSK1 As MaskedTextBox = GRB0502.Controls("MSK" & I.ToString("00") & "01")
                    Dim MSK2 As MaskedTextBox = GRB0502.Controls("MSK" & I.ToString("00") & "02")
                    ' Counting the ID first decides between UPDATE and INSERT, so a missing period
                    ' row is created rather than skipped.
                    Dim Cmd As New OleDbCommand("SELECT COUNT(*) FROM DrPeriodes WHERE ID = ?", Conn)
                    Cmd.Parameters.AddWithValue("?", I)
                    Dim Found As Boolean = Val(Cmd.ExecuteScalar().ToString) > 0
                    Cmd.Dispose()
                    If Found Then
                        ' Both statements list DayStart, DayEnd, DateStart, DateEnd and ID in the
                        ' same order. OleDb binds "?" by position, so the five parameters added
                        ' below fit either statement. Reordering the columns in only one statement
                        ' would put values into the wrong fields.
                        Cmd = New OleDbCommand("UPDATE DrPeriodes SET DayStart = ? , DayEnd = ? , DateStart = ? , DateEnd = ? WHERE ID = ?", Conn)
                    Else
                        Cmd = New OleDbCommand("INSERT INTO DrPeriodes (DayStart , DayEnd , DateStart , DateEnd , ID) VALUES (? , ? , ? , ? , ?)", Conn)
                    End If
                    Cmd.Parameters.AddWithValue("?", If(NUD1 Is Nothing, 0, NUD1.Value))
                    Cmd.Parameters.AddWithValue("?", If(NUD2 Is Nothing, 0, NUD2.Value))
                    ' Text that IsDate rejects, such as an unfilled mask, is stored as DBNull.
                    ' CObj gives both branches of If the type Object, so a date and DBNull can
                    ' share one expression.
                    Cmd.Parameters.AddWithValue("?", If(MSK1 IsNot Nothing AndAlso IsDate(MSK1.Text), CObj(CDate(MSK1.Text)), DBNull.Value))
                    Cmd.Parameters.AddWithValue("?", If(MSK2 IsNot Nothing AndAlso IsDate(MSK2.Text), CObj(CDate(MSK2.Text)), DBNull.Value))
                    Cmd.Parameters.AddWithValue("?", I)
                    Cmd.ExecuteNonQuery()
                    Cmd.Dispose()
                Next
                Conn.Close()
            End Using
            ' This line is reached only after all twelve periods have saved. An exception jumps to
            ' the Catch and leaves the label unchanged.
            LblInfo05.Text = "Last saved successfully at " & Date.Now
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The item whose data the test label prints is picked in the item search (Form45, case
    ''' 8407 returns it into TxtItmNo).
    ''' </summary>
    Private Sub BtnSelectItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectItm.Click
        Try
            ' form6list is assigned before the search form is shown. The search text is cleared so
            ' an earlier query does not carry over.
            form6list = 8407
            Form45.searchTxt.Text = ""
            ' While MDIParent1 is disabled, only the search form takes input.
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ChkItm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkItm.CheckedChanged
        BtnSelectItm.Enabled = ChkItm.Checked
        ' Clearing the item number when unchecked means the next print draws no item fields, even
        ' if ChkItm is checked again without a new pick.
        If Not ChkItm.Checked Then TxtItmNo.Text = ""
    End Sub

    ''' <summary>
    ''' Prints the label of the design on screen, on the paper size of its boxes, as the preview
    ''' button shows it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            ' Blank sizes become 0 so CSng below does not throw. Any other non-numeric text still
            ' throws and is logged by the Catch.
            If Trim(TxtNWidth.Text) = "" Then TxtNWidth.Text = 0
            If Trim(TxtNHeight.Text) = "" Then TxtNHeight.Text = 0
            DocToPrint01.DefaultPageSettings.Margins.Top = 0
            DocToPrint01.DefaultPageSettings.Margins.Left = 0
            ' PaperSize takes hundredths of an inch. Each box value is multiplied by 37.795 and
            ' rounded, so 5 gives 188.975, stored as 189. "Legal" is only the size's name, and the
            ' numbers set the actual size.
            DocToPrint01.DefaultPageSettings.PaperSize = New PaperSize("Legal", CType((CSng(TxtNWidth.Text) * 37.795), Int32), CType((CSng(TxtNHeight.Text) * 37.795), Int32))
            ' With a blank choice the document keeps its current printer.
            If Trim(CmbInstPrnts.Text) <> "" Then DocToPrint01.PrinterSettings.PrinterName = Trim(CmbInstPrnts.Text)
            PD1.Document = DocToPrint01
            ' The dialog opens on the document's printer. The choice made there is copied back
            ' before Print, which raises PrintPage.
            PD1.PrinterSettings = DocToPrint01.PrinterSettings
            If PD1.ShowDialog = DialogResult.OK Then
                DocToPrint01.PrinterSettings = PD1.PrinterSettings
                DocToPrint01.Print()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Draws the label as laid out on TP4 (left, top, width, height boxes and the show box of
    ''' each object), in the chosen font, with the data of the item in TxtItmNo; without an item
    ''' only the company name and the fixed texts print. The drawing follows Form93's label print.
    ''' </summary>
    Private Sub DocToPrint01_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DocToPrint01.PrintPage
        ' HasMorePages is never set, so each Print call produces one page.
        Try
            ' Style index 1 is bold and 2 is italic. Any other index, including -1, is regular.
            Dim FntStl As FontStyle = FontStyle.Regular
            If CmbFontStyle.SelectedIndex = 1 Then FntStl = FontStyle.Bold
            If CmbFontStyle.SelectedIndex = 2 Then FntStl = FontStyle.Italic
            ' A blank name falls back to Microsoft Sans Serif. A size that Val reads as zero or
            ' less, such as "abc", falls back to 9.
            Dim PrntFont As New Font(If(Trim(CmbFontName.Text) = "", "Microsoft Sans Serif", Trim(CmbFontName.Text)), CSng(If(Val(CmbFontSize.Text) > 0, Val(CmbFontSize.Text), 9)), FntStl)

            Dim Itm As DataRow = Nothing
            If ChkItm.Checked And Trim(TxtItmNo.Text) <> "" Then
                Using Con As New OleDbConnection(SqlProviderStr)
                    ' The item table name carries the branch number, so Brn_NO "3" reads Itms3.
                    ' The item number itself is passed as a parameter.
                    Dim Da As New OleDbDataAdapter("Select * from Itms" & Brn_NO & " Where ItmNo = ? ", Con)
                    Da.SelectCommand.Parameters.AddWithValue("?", Trim(TxtItmNo.Text))
                    Dim Dt As New DataTable("Cust84I")
                    Da.Fill(Dt)
                    ' Only the first matching row is used. No match leaves Itm as Nothing, so no
                    ' item field prints.
                    If Dt.Rows.Count > 0 Then Itm = Dt.Rows(0)
                    Da.Dispose()
                End Using
            End If

            ' Text objects: item number, company, descriptions 1 to 3, price, unit, fixed texts.
            If Itm IsNot Nothing Then
                If Chk1.Checked Then DrawLblText(e, Itm.Item("ItmNo").ToString, PrntFont, N010101, N010102, N010103, N010104)
                If Chk2.Checked And Trim(Itm.Item("ItmNo").ToString) <> "" Then
                    Dim Brc128 As Code128BarcodeDraw = BarcodeDrawFactory.Code128WithChecksum
                    ' The barcode is Code 128 with checksum, and its bar height comes from the
                    ' height box N010204. It is drawn only for a non-blank item number.
                    Dim Barcode As Image = Brc128.Draw(Trim(Itm.Item("ItmNo").ToString), CInt(N010204.Value), 1)
                    e.Graphics.DrawImageUnscaled(Barcode, CInt(N010201.Value), CInt(N010202.Value), CInt(N010203.Value), CInt(N010204.Value))
                End If
                If Chk4.Checked Then DrawLblText(e, Itm.Item("ItmName1").ToString, PrntFont, N010401, N010402, N010403, N010404)
                If Chk5.Checked Then DrawLblText(e, Itm.Item("ItmName2").ToString, PrntFont, N010501, N010502, N010503, N010504)
                ' The price is formatted to DECIMAL_NO places, so 12.5 with DECIMAL_NO 2 prints
                ' "12.50". A blank price prints nothing.
                If Chk6.Checked And Trim(Itm.Item("ItmSPRICE1").ToString) <> "" Then DrawLblText(e, FormatNumber(Itm.Item("ItmSPRICE1"), DECIMAL_NO), PrntFont, N010601, N010602, N010603, N010604)
                If Chk7.Checked Then DrawLblText(e, Itm.Item("ItmUNIT1").ToString, PrntFont, N010701, N010702, N010703, N010704)
                If Chk8.Checked Then DrawLblText(e, Itm.Item("ItmName3").ToString, PrntFont, N010801, N010802, N010803, N010804)
            End If
            If Chk3.Checked Then DrawLblText(e, CompName, PrntFont, N010301, N010302, N010303, N010304)
            ' These fixed texts come from the same Txt201 to Txt203 boxes that BtnSave stores as
            ' TitleA, drawn as currently typed.
            If Chk201.Checked Then DrawLblText(e, Txt201.Text, PrntFont, N020101, N020102, N020103, N020104)
            If Chk202.Checked Then DrawLblText(e, Txt202.Text, PrntFont, N020201, N020202, N020203, N020204)
            If Chk203.Checked Then DrawLblText(e, Txt203.Text, PrntFont, N020301, N020302, N020303, N020304)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DrawLblText(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal TText As String, ByVal TFont As Font, ByVal TLeft As NumericUpDown, ByVal TTop As NumericUpDown, ByVal TWidth As NumericUpDown, ByVal THeight As NumericUpDown)
        ' Blank or all-space text draws nothing, so an empty field leaves no mark on the label.
        If Trim(TText) = "" Then Exit Sub
        ' The trimmed text is drawn in black inside the rectangle from the four boxes and wraps
        ' within its width. CInt rounds each decimal box value to a whole coordinate.
        e.Graphics.DrawString(Trim(TText), TFont, Brushes.Black, New Rectangle(CInt(TLeft.Value), CInt(TTop.Value), CInt(TWidth.Value), CInt(THeight.Value)))
    End Sub

End Class
