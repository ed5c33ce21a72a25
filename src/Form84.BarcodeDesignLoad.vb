' Loads, clears, copies and previews barcode label designs on this form. Each design is named in
' the DsnLst catalog, which maps the name to a number. Its layout is read from a table called
' "PDesBRC" plus that number, and its file is PDesBRC plus the number with ".mdb". Picking a
' design clears the layout controls, checks that the table exists, fills the controls row by row
' and restores the stored printer. Save-as copies the current design file under the next free
' number and adds the new name to the catalog. Preview turns the entered page width and height
' into a custom paper size for the print preview dialog.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.Drawing.Drawing2D.Matrix
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.OleDb


Imports Zen.Barcode

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ' Declare the PrintPreviewDialog control.
    '================
    '===========================================================

    Private Sub ImportBRCData(ByVal BrcDesName As String)
        ' Reads every row of the named design table and copies each known object's left, top,
        ' width, height and display flag into that object's controls. Rows whose ObjName matches
        ' no branch change nothing.
        Dim PCnStr As OleDbConnection = New OleDbConnection
        Dim PAdaptr As OleDbDataAdapter = New OleDbDataAdapter
        Dim PTbL As DataTable = New DataTable

        PCnStr = New OleDbConnection(SqlProviderStr)
        ' Rows come back in ID order. If two rows share an ObjName, the one with the higher ID is
        ' applied last and its values win.
        PAdaptr = New OleDbDataAdapter("Select * From " & Trim(BrcDesName) & " Order By ID ASC", PCnStr)

        PTbL = New DataTable("CustTbl")
        ' Fill opens the closed connection itself and closes it again afterwards.
        PAdaptr.Fill(PTbL)

        ' An empty table changes no control, so the form keeps whatever BrcClearAll or the user
        ' left in it.
        If PTbL.Rows.Count > 0 Then
            For j As Integer = 0 To PTbL.Rows.Count - 1
                ' Blank object names are skipped before any comparison is made.
                If Trim(PTbL.Rows(j).Item("ObjName").ToString) = "" Then Continue For
                '==========================================================
                If Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OItmNo" Then
                    ' Each column value is converted on assignment. A null cell cannot become a
                    ' number or a Boolean and raises an exception, so every field read for a
                    ' matched object must hold a value.
                    N010101.Value = PTbL.Rows(j).Item("Pleft")
                    ' Control suffixes map 01 to left, 02 to top, 03 to width and 04 to height.
                    ' The assignments follow the column order, not the suffix order.
                    N010103.Value = PTbL.Rows(j).Item("PWidth")
                    N010102.Value = PTbL.Rows(j).Item("PTop")
                    N010104.Value = PTbL.Rows(j).Item("PHeight")
                    Chk1.Checked = PTbL.Rows(j).Item("SDis")
                    ' Only the item-number object stores font settings. The style is kept as the
                    ' combo's index, not as text.
                    CmbFontName.Text = PTbL.Rows(j).Item("TFontName")
                    CmbFontSize.Text = PTbL.Rows(j).Item("TFontSize")
                    CmbFontStyle.SelectedIndex = PTbL.Rows(j).Item("TFontStyle")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OItmBarcode" Then
                    ' The barcode object has position, size and a display flag but no font or
                    ' caption.
                    N010201.Value = PTbL.Rows(j).Item("Pleft")
                    N010203.Value = PTbL.Rows(j).Item("PWidth")
                    N010202.Value = PTbL.Rows(j).Item("PTop")
                    N010204.Value = PTbL.Rows(j).Item("PHeight")
                    Chk2.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OCompanyNo" Then
                    N010301.Value = PTbL.Rows(j).Item("Pleft")
                    N010303.Value = PTbL.Rows(j).Item("PWidth")
                    N010302.Value = PTbL.Rows(j).Item("PTop")
                    N010304.Value = PTbL.Rows(j).Item("PHeight")
                    Chk3.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "ODesc1" Then
                    N010401.Value = PTbL.Rows(j).Item("Pleft")
                    N010403.Value = PTbL.Rows(j).Item("PWidth")
                    N010402.Value = PTbL.Rows(j).Item("PTop")
                    N010404.Value = PTbL.Rows(j).Item("PHeight")
                    Chk4.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "ODesc2" Then
                    N010501.Value = PTbL.Rows(j).Item("Pleft")
                    N010503.Value = PTbL.Rows(j).Item("PWidth")
                    N010502.Value = PTbL.Rows(j).Item("PTop")
                    N010504.Value = PTbL.Rows(j).Item("PHeight")
                    Chk5.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "Oprice" Then
                    N010601.Value = PTbL.Rows(j).Item("Pleft")
                    N010603.Value = PTbL.Rows(j).Item("PWidth")
                    N010602.Value = PTbL.Rows(j).Item("PTop")
                    N010604.Value = PTbL.Rows(j).Item("PHeight")
                    Chk6.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "Outil" Then
                    N010701.Value = PTbL.Rows(j).Item("Pleft")
                    N010703.Value = PTbL.Rows(j).Item("PWidth")
                    N010702.Value = PTbL.Rows(j).Item("PTop")
                    N010704.Value = PTbL.Rows(j).Item("PHeight")
                    Chk7.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "ODesc3" Then
                    N010801.Value = PTbL.Rows(j).Item("Pleft")
                    N010803.Value = PTbL.Rows(j).Item("PWidth")
                    N010802.Value = PTbL.Rows(j).Item("PTop")
                    N010804.Value = PTbL.Rows(j).Item("PHeight")
                    Chk8.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OTxt1" Then
                    N020101.Value = PTbL.Rows(j).Item("Pleft")
                    N020103.Value = PTbL.Rows(j).Item("PWidth")
                    N020102.Value = PTbL.Rows(j).Item("PTop")
                    N020104.Value = PTbL.Rows(j).Item("PHeight")
                    ' The three free-text objects also carry their caption, taken from the TitleA
                    ' column.
                    Txt201.Text = PTbL.Rows(j).Item("TitleA")
                    Chk201.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OTxt2" Then
                    N020201.Value = PTbL.Rows(j).Item("Pleft")
                    N020203.Value = PTbL.Rows(j).Item("PWidth")
                    N020202.Value = PTbL.Rows(j).Item("PTop")
                    N020204.Value = PTbL.Rows(j).Item("PHeight")
                    Txt202.Text = PTbL.Rows(j).Item("TitleA")
                    Chk202.Checked = PTbL.Rows(j).Item("SDis")
                    '=========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "OTxt3" Then
                    N020301.Value = PTbL.Rows(j).Item("Pleft")
                    N020303.Value = PTbL.Rows(j).Item("PWidth")
                    N020302.Value = PTbL.Rows(j).Item("PTop")
                    N020304.Value = PTbL.Rows(j).Item("PHeight")
                    Txt203.Text = PTbL.Rows(j).Item("TitleA")
                    Chk203.Checked = PTbL.Rows(j).Item("SDis")
                    '==========================================================
                ElseIf Trim(PTbL.Rows(j).Item("ObjName").ToString) = "PSiz" Then
                    ' The PSiz row is the page itself, not a printed object. Its width and height
                    ' go to the text boxes that the preview uses to build the paper size.
                    TxtNWidth.Text = PTbL.Rows(j).Item("PWidth")
                    TxtNHeight.Text = PTbL.Rows(j).Item("PHeight")
                    '==========================================================
                End If
            Next
        End If

        ' Releases the table rows, the adapter and the connection once every row has been applied.
        PTbL.Clear()
        PAdaptr.Dispose()
        PCnStr.Close()
    End Sub
    '===========================================================

    Private Sub BrcClearAll()
        '==========================================================
        N010101.Value = 0
        ' Zeros every position control, blanks the three captions and deselects the printer, so a
        ' design that lacks an object does not inherit the previous design's values. Check boxes,
        ' font combos and the page size boxes are left unchanged.
        N010102.Value = 0
        N010103.Value = 0
        N010104.Value = 0
        '==========================================================
        N010201.Value = 0
        N010202.Value = 0
        N010203.Value = 0
        N010204.Value = 0
        '==========================================================
        N010301.Value = 0
        N010302.Value = 0
        N010303.Value = 0
        N010304.Value = 0
        '==========================================================
        N010401.Value = 0
        N010402.Value = 0
        N010403.Value = 0
        N010404.Value = 0
        '==========================================================
        N010501.Value = 0
        N010502.Value = 0
        N010503.Value = 0
        N010504.Value = 0
        '==========================================================
        N010601.Value = 0
        N010602.Value = 0
        N010603.Value = 0
        N010604.Value = 0
        '==========================================================
        N010701.Value = 0
        N010702.Value = 0
        N010703.Value = 0
        N010704.Value = 0
        '==========================================================
        N010801.Value = 0
        N010802.Value = 0
        N010803.Value = 0
        N010804.Value = 0
        '==========================================================
        Txt201.Text = ""
        Txt202.Text = ""
        Txt203.Text = ""
        '==========================================================
        N020101.Value = 0
        N020102.Value = 0
        N020103.Value = 0
        N020104.Value = 0
        '==========================================================
        N020201.Value = 0
        N020202.Value = 0
        N020203.Value = 0
        N020204.Value = 0
        '==========================================================
        N020301.Value = 0
        N020302.Value = 0
        N020303.Value = 0
        N020304.Value = 0
        '==========================================================
        CmbInstPrnts.SelectedIndex = -1
        '==========================================================
    End Sub
    ''' <summary>
    ''' Loads the design now chosen in the list. Clearing runs first, so a failed lookup leaves the
    ''' form cleared rather than showing a mix of designs.
    ''' </summary>
    Private Sub CmbBrcList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FileNm As String
        '========================================
        BrcClearAll()
        ' Builds the table name from the catalog number of the chosen name; for example, design
        ' number 7 gives PDesBRC7. Single quotes in the name are doubled so the SQL string literal
        ' stays intact.
        FileNm = "PDesBRC" & GetGeneralString(DATA_PATH & "\DsnLst.Mdb", " DsnLst ", " Select DesType , DesNum , DesName From DsnLst Where DesName = '" & Replace(Trim(CmbBrcList.Text), "'", "''") & "' ", " DesNum ")
        ' Stops with a bilingual alert if the design table is not in the configured SQL database.
        If Not GetSpTblInSqlDB01(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(FileNm), _
               Trim(SqlUserName), Trim(SqlPwd)) Then Call MsgBox("ملف التصميم غير موجود" & vbCrLf & "Design File Not Found", MsgBoxStyle.Critical, "رسالة تنبيه -- Alert Message") : Exit Sub
        '=========================================================
        Call ImportBRCData(Trim(FileNm))
        ' The stored printer name is restored by setting the combo's text after the layout has
        ' loaded.
        CmbInstPrnts.Text = GetGeneralString(DATA_PATH & "\DsnLst.mdb", " DsnLst ", "Select CurrPrnter,DesName from DsnLst Where DesName = '" & Replace(Me.CmbBrcList.Text.Trim, "'", "''") & "' ", "CurrPrnter")
        '==========================================================
    End Sub

    ''' <summary>
    ''' Copies the current design's file to a new numbered file and registers a new catalog name
    ''' that points to it.
    ''' </summary>
    Private Sub BtnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveAs.Click
        Dim MyFileNm1 As String
        Dim MyFileNm2 As String
        Dim FNo As String
        Dim CurFN As String
        '==========================================================
        If Me.CmbBrcList.Text.Trim = "" Then Call MsgBox("لا يوجد تصميم حالي" & vbCrLf & "No current design", MsgBoxStyle.Critical, "رسالة تاكيد..Alert Message") : Exit Sub
        CurFN = GetGeneralString(DATA_PATH & "\DsnLst.Mdb", " DsnLst ", " Select DesType , DesNum , DesName From DsnLst Where DesName = '" & Replace(Trim(CmbBrcList.Text), "'", "''") & "' ", " DesNum ")
        ' Same catalog lookup as the load path, with ".mdb" added, so design 7 resolves to
        ' PDesBRC7.mdb in the data folder.
        MyFileNm1 = "PDesBRC" & GetGeneralString(DATA_PATH & "\DsnLst.Mdb", " DsnLst ", " Select DesType , DesNum , DesName From DsnLst Where DesName = '" & Replace(Trim(CmbBrcList.Text), "'", "''") & "' ", " DesNum ") & ".mdb"
        '==========================================================
        If File.Exists(DATA_PATH & "\" & MyFileNm1.Trim) = False Then Call MsgBox("ملف التصميم الحالي غير موجود") : Exit Sub
        ' The prompt's default answer is "1".
        MyFileNm2 = InputBox("برجاء تسجيل اسم التصميم الجديد" & vbCrLf & "Please register the name of the new design", "نسخ التصميم .. Desgin Copy", 1)
        '==========================================================
        If MyFileNm2.Trim = "" Or Len(MyFileNm2.Trim) <= 3 Then Call MsgBox("خطا بتسمية الملف رجاء المحاولة مره اخري" & vbCrLf & "Error naming file please try again", MsgBoxStyle.OkCancel, "رسالة تاكيد .. ALert Message") : Exit Sub
        '==========================================================
        If GetGeneralBoolean(DATA_PATH & "\DsnLst.mdb", "DsnLst", "Select DesName from DsnLst Where DesName = '" & Replace(MyFileNm2.Trim, "'", "''") & "'") = True Then Call MsgBox("اسم الملف " & MyFileNm2.Trim & " مكرر رجاء المحاوله مره اخري" & vbCrLf & "File Name " & MyFileNm2.Trim & " Repeated Please try again", MsgBoxStyle.OkCancel, "رسالة تاكيد .. ALert Message") : Exit Sub
        '==========================================================
        Dim I As Integer = 0
        Dim X As Integer
Run_Again:
        X = GetGeneralString(DATA_PATH & "\DsnLst.Mdb", " DsnLst ", " Select DesType , DesNum , DesName From DsnLst Where DesType = 'BRC' order by DesNum DESC", "DesNum")
        X += I
        If File.Exists(DATA_PATH & "\" & "PDesBRC" & (X + 1) & ".mdb".Trim) Then
            I += 1
            GoTo Run_Again
        End If
        '=========================================================
        File.Copy(Trim(DATA_PATH & "\" & MyFileNm1.Trim), DATA_PATH & "\" & "PDesBRC" & (X + 1) & ".mdb")
        '=========================================================
        GeneralOleDbCommand01("Insert Into DsnLst (DesType,DesNum,DesName) values ('BRC' , " & (X + 1) & " , '" & Replace(MyFileNm2.Trim, "'", "''") & "' )", DATA_PATH & "\DsnLst.mdb")
        ' Reports the new design name and the completion time in the status label.
        LblInfo04.Text = "Copy New Design " & MyFileNm2.Trim & " Complete At " & Date.Now
        '=========================================================
    End Sub

    ''' <summary>
    ''' Shows a print preview of DocToPrint01 with zero top and left margins and a page sized from
    ''' the two size boxes.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrvw.Click
        '==========================================================================================================
        ' Set the Document property to the PrintDocument control
        '==========================================================================================================
        DocToPrint01.DefaultPageSettings.Margins.Top = 0
        DocToPrint01.DefaultPageSettings.Margins.Left = 0
        ' The top margin is also cleared in the printer settings' own default page settings.
        DocToPrint01.PrinterSettings.DefaultPageSettings.Margins.Top = 0
        '==========================================================================================================
        If Trim(TxtNWidth.Text) = "" Then TxtNWidth.Text = 0
        If Trim(TxtNHeight.Text) = "" Then TxtNHeight.Text = 0
        '==========================================================================================================
        Dim pgS As New PaperSize("Legal", CType((CSng(TxtNWidth.Text) * 37.795), Int32), CType((CSng(TxtNHeight.Text) * 37.795), Int32))
        '==========================================================================================================
        DocToPrint01.DefaultPageSettings.PaperSize = pgS
        ' The preview opens at 100% zoom.
        PPD.PrintPreviewControl.Zoom = 1.0
        PPD.Document = DocToPrint01
        ' Opens the preview modally; the method returns when the dialog is closed.
        PPD.ShowDialog()
        '==========================================================================================================
    End Sub

    ''' <summary>
    ''' Filters typing in the page width and height boxes so that only digits, a dot and backspace
    ''' reach them.
    ''' </summary>
    Private Sub txtnwidht_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtNHeight.KeyPress, TxtNWidth.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim SKey1 As String = Chr(KeyAscii)
            ' Every other character is turned into code 0 and marked as handled, which drops the
            ' keystroke.
            If (SKey1 < "0" Or SKey1 > "9") And SKey1 <> vbBack And SKey1 <> "." Then
                KeyAscii = 0
            End If
            ' Allowed characters are written back unchanged, and rejected ones become character 0.
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ' Errors go to ERROR_CODE with the form title, the method name and the trimmed text of
            ' the stack trace that follows its last letter "e".
            Dim st As Object = New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - (st.ToString().LastIndexOf("e")) - 1)))
        End Try
    End Sub
End Class
