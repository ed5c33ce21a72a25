' Prints a single item label whose layout comes from a stored design table and whose values come
' from one item record. It can also hand the form's controls to a move-and-resize designer. A
' print button sets the shared BrcPrntCase, shows the print dialog and starts printing. The
' PrintPage handler then reads BrcPrntCase to choose which code, price and unit columns to print.
' The right-click menu opens the redesign window, which enables every control and binds controls
' for moving and resizing only on its first use.
Imports System.Data.OleDb
Imports MoveResizeControl
Imports Zen.Barcode
Imports System.Drawing.Printing

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one page, because e.HasMorePages is never set. The design picked in CmbBrcList gives a
    ''' list of elements: each layout row names an element in ObjName, gives its rectangle in
    ''' Pleft/PTop/PWidth/PHeight, and its SDis flag controls drawing. Only row 0 of the item query
    ''' feeds the values.
    ''' </summary>
    Private Sub docToPrint01_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DocToPrint02.PrintPage

        On Error Resume Next

        ' Without a design name there is no layout table to read, so the page is left blank.
        If Trim(CmbBrcList.Text) = "" Then
            MsgBox("رجاء اختيار التصميم", MsgBoxStyle.OkCancel, "رسالة تنبيه") : Exit Sub
        End If

        Dim p As String = ""
        ' The layout table's name is "PDesBRC" followed by the DesNum stored for the chosen design
        ' in DsnLst. For example, DesNum 3 gives PDesBRC3. Doubling single quotes keeps a name
        ' such as O'Neil from breaking the literal.
        p = "PDesBRC" & GetGeneralString(DATA_PATH & "\DsnLst.mdb", " DsnLst ", "Select * From DsnLst Where DesName  = '" & CmbBrcList.Text.Trim.Replace("'", "''") & "' ", "DesNum")
        ' Stops when the check for the layout table in the SQL database returns False, before any
        ' query against that table is built.
        If GetSpTblInSqlDB01(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(p), Trim(SqlUserName), Trim(SqlPwd)) = False Then
            MsgBox(MSGS93(16), MsgBoxStyle.Critical, MSGS93(0)) : Exit Sub
        End If

        ' Name, size and style come from the OItmNo row only, and that single font is used for
        ' every text element on the label.
        Dim FntName As String = GetGeneralString(p.Trim, p.Trim, "Select TFontName,ObjName from " & Trim(p) & " Where ObjName = 'OItmNo'", "TFontName")
        Dim FntSize As Single = GetGeneralString(p.Trim, p.Trim, "Select TFontSize,ObjName from " & Trim(p) & " Where ObjName = 'OItmNo'", "TFontSize")
        ' Val turns a missing or non-numeric style into 0, which fnEstiloFuente maps to regular.
        Dim FntStl As Byte = Val(GetGeneralString(p.Trim, " PDes ", "Select TFontStyle,ObjName from " & Trim(p) & " Where ObjName = 'OItmNo'", "TFontStyle"))
        Dim PrntFont = New Drawing.Font(FntName, FntSize, fnEstiloFuente(FntStl))

        Dim Brc128 As Code128BarcodeDraw = BarcodeDrawFactory.Code128WithChecksum
        Dim Barcode As Image
        Dim bComFld As String = ""
        Dim bpriceFld As String = ""
        Dim F11Fld As String = ""


        ' BrcPrntCase comes from the button pressed in BtnPrnt01_Click and picks the matching
        ' code, price and unit columns. Case 3, for example, reads ItmCode3, ItmSPRICE3 and
        ' ItmUNIT3. Any other value leaves all three names empty.
        If BrcPrntCase = 1 Then
            bComFld = "ItmNo"
            bpriceFld = "ItmSPRICE1"
            F11Fld = "ItmUNIT1"
        ElseIf BrcPrntCase = 2 Then
            bComFld = "ItmCode2"
            bpriceFld = "ItmSPRICE2"
            F11Fld = "ItmUNIT2"
        ElseIf BrcPrntCase = 3 Then
            bComFld = "ItmCode3"
            bpriceFld = "ItmSPRICE3"
            F11Fld = "ItmUNIT3"
        ElseIf BrcPrntCase = 4 Then
            bComFld = "ItmCode4"
            bpriceFld = "ItmSPRICE4"
            F11Fld = "ItmUNIT4"
        ElseIf BrcPrntCase = 5 Then
            bComFld = "ItmCode5"
            bpriceFld = "ItmSPRICE5"
            F11Fld = "ItmUNIT5"

        End If


        Dim oCon84 As OleDbConnection = New OleDbConnection
        Dim oDA84 As OleDbDataAdapter = New OleDbDataAdapter
        Dim oDT84 As DataTable = New DataTable
        oCon84 = New OleDbConnection(SqlProviderStr)
        ' Ordering by ID fixes the order in which elements are drawn, so a later element paints
        ' over an earlier one where they overlap.
        oDA84 = New OleDbDataAdapter("Select * From " & Trim(p) & " Order By ID ASC", oCon84)
        oDT84 = New DataTable("Descust")
        oDA84.Fill(oDT84)
        ' An empty layout means nothing can be placed, so resources are released here before the
        ' early exit.
        If oDT84.Rows.Count <= 0 Then
            MsgBox(MSGS93(15), MsgBoxStyle.Critical, MSGS93(0))
            oDT84.Clear()
            oDA84.Dispose()
            oCon84.Close()
            PrntFont.Dispose()
            Exit Sub
        End If
        Dim WNd09 As String = ""
        Dim ItmNoVal As String = ""
        ' The item number comes from TxtCode when it is visible, otherwise from CombNo. If neither
        ' is visible there is no Where clause and the first row of the whole item table is
        ' printed.
        If TxtCode.Visible = True Then
            WNd09 = " Where ItmNo = ? "
            ItmNoVal = TxtCode.Text.Trim
        ElseIf CombNo.Visible = True Then
            WNd09 = " Where ItmNo = ? "
            ItmNoVal = CombNo.Text.Trim
        End If


        Dim oPrtCon84 As OleDbConnection = New OleDbConnection
        Dim oPrtDA84 As OleDbDataAdapter = New OleDbDataAdapter
        Dim oPrtDT84 As DataTable = New DataTable
        oPrtCon84 = New OleDbConnection(SqlProviderStr)
        ' The item table is chosen per branch by appending Brn_NO to "Itms".
        oPrtDA84 = New OleDbDataAdapter("Select * from Itms" & Brn_NO & " " & WNd09.Trim, oPrtCon84)
        ' OleDb binds parameters by position, so the single "?" takes ItmNoVal.
        If WNd09 <> "" Then oPrtDA84.SelectCommand.Parameters.AddWithValue("?", ItmNoVal)
        oPrtDT84 = New DataTable("Cust84I")
        oPrtDA84.Fill(oPrtDT84)
        If oPrtDT84.Rows.Count <> 0 Then
            If oDT84.Rows.Count > 0 Then

                For mI As Integer = 0 To oDT84.Rows.Count - 1
                    ' Rows without an ObjName are not elements and are skipped.
                    If Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "" Then Continue For

                    If Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OItmNo" Then
                        ' An empty code value skips the element even when SDis allows drawing it.
                        If Trim(oPrtDT84.Rows(0).Item(bComFld.Trim).ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oPrtDT84.Rows(0).Item(bComFld.Trim).ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OItmBarcode" Then
                        If Trim(oPrtDT84.Rows(0).Item(bComFld.Trim).ToString) = "" Then Continue For
                        ' The barcode is Code 128 with checksum, with bar height taken from the
                        ' element's PHeight and a scale of 1. It is built even when SDis hides it,
                        ' and it is disposed right after.
                        Barcode = Brc128.Draw(Trim(oPrtDT84.Rows(0).Item(bComFld.Trim).ToString), oDT84.Rows(mI).Item("PHeight"), 1)
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            ' Drawn unscaled, so the image keeps the size Brc128 produced and is
                            ' placed at Pleft/PTop.
                            e.Graphics.DrawImageUnscaled(Barcode, oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight"))
                        End If
                        Barcode.Dispose()

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OCompanyNo" Then

                        If oDT84.Rows(mI).Item("SDis") = True Then
                            ' Prints the CompName value and needs no item field, so nothing here
                            ' checks for empty text.
                            e.Graphics.DrawString(CompName.Trim, PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "ODesc1" Then
                        If Trim(oPrtDT84.Rows(0).Item("ItmName1").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oPrtDT84.Rows(0).Item("ItmName1").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "ODesc2" Then
                        If Trim(oPrtDT84.Rows(0).Item("ItmName2").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oPrtDT84.Rows(0).Item("ItmName2").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "Oprice" Then
                        If Trim(oPrtDT84.Rows(0).Item(bpriceFld.Trim).ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            ' The price is formatted with DECIMAL_NO decimal places. For example,
                            ' 12.5 with DECIMAL_NO = 2 prints as 12.50.
                            e.Graphics.DrawString(FormatNumber(oPrtDT84.Rows(0).Item(bpriceFld.Trim), DECIMAL_NO), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "Outil" Then
                        If Trim(oPrtDT84.Rows(0).Item(F11Fld.Trim).ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oPrtDT84.Rows(0).Item(F11Fld.Trim).ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "ODesc3" Then
                        If Trim(oPrtDT84.Rows(0).Item("ItmName3").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oPrtDT84.Rows(0).Item("ItmName3").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OTxt1" Then
                        ' The OTxt elements print fixed text stored in the layout row's TitleA
                        ' instead of an item field.
                        If Trim(oDT84.Rows(mI).Item("TitleA").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oDT84.Rows(mI).Item("TitleA").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If
                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OTxt2" Then
                        If Trim(oDT84.Rows(mI).Item("TitleA").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oDT84.Rows(mI).Item("TitleA").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If
                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "OTxt3" Then
                        If Trim(oDT84.Rows(mI).Item("TitleA").ToString) = "" Then Continue For
                        If oDT84.Rows(mI).Item("SDis") = True Then
                            e.Graphics.DrawString(Trim(oDT84.Rows(mI).Item("TitleA").ToString), PrntFont, Brushes.Black, New Rectangle(oDT84.Rows(mI).Item("Pleft"), oDT84.Rows(mI).Item("PTop"), oDT84.Rows(mI).Item("PWidth"), oDT84.Rows(mI).Item("PHeight")))
                        End If

                    ElseIf Trim(oDT84.Rows(mI).Item("ObjName").ToString) = "Psiz" Then
                        ' The Psiz row is a page-size setting, not a drawn element. Each
                        ' PWidth/PHeight unit is multiplied by 37.795 to get PaperSize units, so a
                        ' width of 10 becomes 377.95, stored as 378. The size goes onto the
                        ' document's default settings, which later pages and print jobs read.
                        Dim PSize As PaperSize = New PaperSize("Legal", CSng(oDT84.Rows(mI).Item("PWidth")) * 37.795, CSng(oDT84.Rows(mI).Item("PHeight")) * 37.795)
                        DocToPrint02.DefaultPageSettings.PaperSize = PSize
                    End If
                Next
            End If
        End If

        ' Both data tables, adapters and connections are released, along with the font created at
        ' the start.
        oDT84.Clear()
        oDA84.Dispose()
        oCon84.Close()

        oPrtDT84.Clear()
        oPrtDA84.Dispose()
        oPrtCon84.Close()
        PrntFont.Dispose()
    End Sub

    ''' <summary>
    ''' Maps a stored style index to a FontStyle: 0 is regular, 1 bold and 2 italic. Any other index
    ''' matches no Case, so the function returns its default of 0, which is regular.
    ''' </summary>
    Private Function fnEstiloFuente(ByVal Indice As Byte) As FontStyle

        Try
            Select Case Indice
                Case 0
                    fnEstiloFuente = 0 'FontStyle.Regular = 0
                Case 1
                    fnEstiloFuente = FontStyle.Bold
                Case 2
                    fnEstiloFuente = FontStyle.Italic
            End Select
        Catch ex As Exception
            fnEstiloFuente = 0
        End Try

    End Function

    ''' <summary>
    ''' One handler serves all five print buttons and tells them apart by control name. Buttons 2 to
    ''' 5 do nothing unless their matching ChkU box is checked. The chosen number is stored in
    ''' BrcPrntCase for docToPrint01_PrintPage to read.
    ''' </summary>
    Private Sub BtnPrnt01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnt01.Click, BtnPrnt02.Click, BtnPrnt03.Click, BtnPrnt04.Click, BtnPrnt05.Click
        If sender.name = "BtnPrnt01" Then
            BrcPrntCase = 1
        ElseIf sender.name = "BtnPrnt02" Then
            If ChkU2.Checked = False Then Exit Sub
            BrcPrntCase = 2
        ElseIf sender.name = "BtnPrnt03" Then
            If ChkU3.Checked = False Then Exit Sub
            BrcPrntCase = 3
        ElseIf sender.name = "BtnPrnt04" Then
            If ChkU4.Checked = False Then Exit Sub
            BrcPrntCase = 4
        ElseIf sender.name = "BtnPrnt05" Then
            If ChkU5.Checked = False Then Exit Sub
            BrcPrntCase = 5
        End If

        ' The dialog starts from the document's current printer settings. The user's choices are
        ' copied back only on OK, so a cancel leaves the document unchanged and prints nothing.
        PD2.Document = DocToPrint02
        PD2.PrinterSettings = DocToPrint02.PrinterSettings
        PD2.AllowSomePages = True
        If PD2.ShowDialog = DialogResult.OK Then
            DocToPrint02.PrinterSettings = PD2.PrinterSettings
            DocToPrint02.Print()
        End If
    End Sub

    Private Sub Form93_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            ' Only the right button opens the popup menu, placed at the current screen cursor
            ' position.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' The log entry gets the error text, the form title and method name, the error number,
            ' and the part of the stack trace text after its last "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form85 for the item-card design, with DesItmCard as both design file and table and
    ''' this form's name as the target. It then enables every control so each can be selected while
    ''' being redesigned.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow93TSM.Click
        oList93.Clear()              'List of form controls.
        oList93 = FindAllChildren(Me) 'List of form controls.
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesItmCard"
        Form85.TxtDsnTbl.Text = "DesItmCard"
        Form85.Show()
        ' The controls are bound and given the handlers below only the first time this item is
        ' used; they stay bound until the window closes.
        Dim Bound93 As Boolean = worker.boundControls.Count > 0
        For Ic As Integer = 0 To oList93.Count - 1
            oList93(Ic).Enabled = True
            If Bound93 Then Continue For
            ' Command buttons matched by these names are left out of both kinds of binding.
            If Trim(oList93(Ic).Name) = "BtnNew" Or Trim(oList93(Ic).Name) = "BtnEdit" Or Trim(oList93(Ic).Name) = "BtnDelete" Or Trim(oList93(Ic).Name) = "BtnReview" Or Trim(oList93(Ic).Name) = "BtnSave" Or Trim(oList93(Ic).Name) = "Btnprint" Or Trim(oList93(Ic).Name) = "BtnExit" Then Continue For
            If TypeOf oList93(Ic) Is Label Or TypeOf oList93(Ic) Is Windows.Forms.CheckBox Then
                ' Labels and check boxes are wrapped by ResizeableControl instead of worker. rc93
                ' keeps only the most recent wrapper.
                rc93 = New ResizeableControl(oList93(Ic))          'MoveResizeControl
            Else
                worker.boundControls.Add(New controlHandler.boundControl(oList93(Ic).Parent, oList93(Ic)))
            End If
        Next
        ' Runs on every use, including when Bound93 skipped adding controls.
        worker.bindControls()                         'for Moved and/or resized event.
        If Bound93 Then Exit Sub
        ' Form2_Paint is attached to Click, Move and Resize of every control, including the
        ' skipped buttons. The early exit above keeps the handlers from being attached twice.
        For I = 0 To oList93.Count - 1
            AddHandler oList93(I).Click, AddressOf Me.Form2_Paint
            AddHandler oList93(I).Move, AddressOf Me.Form2_Paint
            AddHandler oList93(I).Resize, AddressOf Me.Form2_Paint
        Next
    End Sub

End Class
