''' <summary>
''' Runs in two modes picked by TCondNo when the form loads. When it is 0, the form loads column
''' captions for another open form; BtnOKk then copies new header texts or visibility flags back to
''' that form, chosen by ColumnReNam. Otherwise the form builds a filter. The user picks a field, an
''' operator, a value and an And/Or connector. BtnAddCond adds a readable title to DGV2 and appends
''' an SQL fragment to CondSyntaxFinal. BtnCondExe hands the text to the calling form, replaces the
''' saved rows in AddCond, and ReturnCond reloads them the next time the form opens.
''' </summary>
Public Class Form62
    ''' <summary>
    ''' For ColumnReNam 9, LoadData fills these three lists and CmbFields from the same query rows.
    ''' Each list skips its own blank values, so equal positions line up only when no value in a row
    ''' was blank.
    ''' </summary>
    Dim TFldsNme As New List(Of String)           ' اسم الحقل 
    Dim TIndxNo As New List(Of Integer)           ' ترقيم الحقل
    Dim TFldsTyp As New List(Of String)           ' نوع الحقل
    ''' <summary>
    ''' Readable text of the condition being built, which is the connector, the caption, the
    ''' operator and the value. It is also the duplicate key checked against DGV2.
    ''' </summary>
    Dim CondTitle As String = ""
    ''' <summary>
    ''' SQL piece for the condition being built, such as " And  PRICE  &gt; 10 ". BtnAddCond resets
    ''' it on every click.
    ''' </summary>
    Dim CondSyntaxtest As String = ""
    ''' <summary>
    ''' WHERE text gathered from every added condition. ReturnCond seeds it, BtnAddCond appends to
    ''' it, BtnDelCond clears it, and BtnCondExe sends it to the calling form.
    ''' </summary>
    Dim CondSyntaxFinal As String = ""

    Private Sub BtnOKk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOKk.Click
        Try
            Select Case ColumnReNam
                Case 8
                    Dim TFormObj As Form8 = CType(Application.OpenForms("Form8"), Form8)
                    Dim Ifor As Integer
                    ' Row i of this grid describes column i of the target grid. The loop bound
                    ' comes from the Form8 default instance, while headers are written to the
                    ' instance found in OpenForms.
                    For Ifor = 0 To Form8.DGV1.ColumnCount - 1
                        ' A non-blank cell 2 holds the user's new caption; otherwise the caption
                        ' in cell 1 is kept.
                        If Trim(DGV1.Rows(Ifor).Cells(2).Value) <> "" Then
                            TFormObj.DGV1.Columns(Ifor).HeaderText = DGV1.Rows(Ifor).Cells(2).Value
                        Else
                            TFormObj.DGV1.Columns(Ifor).HeaderText = DGV1.Rows(Ifor).Cells(1).Value
                        End If
                    Next
                    Me.Close()
                    MDIParent1.Enabled = True
                    Form8.Select()

                Case 53
                    Dim TFormObj As Form53 = CType(Application.OpenForms("Form53"), Form53)
                    Dim Ifor As Integer
                    For Ifor = 0 To Form53.DGV1.ColumnCount - 1
                        ' The value in cell 0 is converted to Boolean by VB rules and becomes the
                        ' column's Visible flag.
                        TFormObj.DGV1.Columns(Ifor).Visible = DGV1.Rows(Ifor).Cells(0).Value
                    Next
                    Me.Close()
                    MDIParent1.Enabled = True
                    Form53.Select()

            End Select
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - (New StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form14_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing by any route, including Me.Close in BtnOKk and BtnCondExe, runs this and
            ' re-enables MDIParent1.
            MDIParent1.Enabled = True
            Select Case ColumnReNam

                Case 8
                    Form8.Select()

                Case 53
                    Form53.Select()

            End Select
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - (New StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form14_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try

            ' TCondNo 0 means column-rename mode; any other value means condition-builder mode.
            If TCondNo = 0 Then

                If LANG = 0 Then
                    Me.Text = "إعــــــــــادة تسمية الاعمدة"
                Else
                    Me.Text = "Rename Coulumns"
                End If

                Select Case ColumnReNam

                    Case 8
                        If Trim(ColumnReNam) <> "" Then ' ملف اعادة تسمية اعمدة 
                            LoadData(ColReNamFile, ColReNamTbl, 0)
                        End If
                    Case 9
                        If Trim(ColumnReNam) <> "" Then
                            LoadData(ColReNamFile, ColReNamTbl, 1)
                        End If
                End Select

            ElseIf TCondNo <> 0 Then

                If LANG = 0 Then
                    ' Item order matters: BtnAddCond reads SelectedIndex 0 as And and 1 as Or,
                    ' whatever the language.
                    CmbLetter.Items.Add("و")
                Else
                    CmbLetter.Items.Add("And")
                End If

                If LANG = 0 Then
                    CmbLetter.Items.Add("أو")
                Else
                    CmbLetter.Items.Add("OR")
                End If

                CmbLetter.Text = ""
                ' The connector stays hidden until DGV2 holds at least one condition, because the
                ' first condition has no connector.
                CmbLetter.Visible = False
                Dgv2Prepare()


                ' TxtDesFile must already hold the table name when the form loads. TCondNo values
                ' not listed here start with an empty grid and load no saved conditions.
                Select Case TCondNo
                    Case 701
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 1601
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 6301
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8001
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8101
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8201
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8301
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8302
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8701
                        ReturnCond(Trim(TxtDesFile.Text))
                    Case 8801
                        ReturnCond(Trim(TxtDesFile.Text))

                    Case 9201
                        ReturnCond(Trim(TxtDesFile.Text))

                    Case 9202
                        ReturnCond(Trim(TxtDesFile.Text))

                    Case 9203
                        ReturnCond(Trim(TxtDesFile.Text))


                    Case 9204
                        ReturnCond(Trim(TxtDesFile.Text))

                    Case 9205
                        ReturnCond(Trim(TxtDesFile.Text))

                End Select

            End If

        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - (New StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub LoadData(ByVal DesFileFull As String, ByVal DesTbl As String, ByVal TrgetCase As Byte)
        Try

            ' Clearing first keeps repeated loads from adding to earlier results.
            TFldsNme.Clear()
            TFldsTyp.Clear()
            TIndxNo.Clear()
            CmbFields.Items.Clear()

            Dim SqlConn As New OleDb.OleDbConnection
            Dim ODA As New OleDb.OleDbDataAdapter
            Dim DT As New DataTable

            SqlConn = New OleDb.OleDbConnection(SqlProviderStr)

            ' Only rows with TASK '102' are read, ordered by IndxNO. That order is the order of
            ' the grid rows or combo items.
            ODA = New OleDb.OleDbDataAdapter("SELECT HEADA , HEADA1 , HEADE , FIELD , FTYPE , IndxNo FROM " + DesTbl + " Where  TASK = '102' order by IndxNO ASC", SqlConn)

            DT = New DataTable("CustTbl")

            ODA.Fill(DT)

            If DT.Rows.Count <> 0 Then

                For Ifor As Integer = 0 To (DT.Rows.Count) - 1
                    If ColumnReNam = 8 Then

                        If Trim(DT.Rows(Ifor).Item("IndxNO").ToString) <> "" Then
                            ' DGV1 rows are addressed by position, so the grid needs at least as
                            ' many rows as the query returns. A missing row raises an exception
                            ' and lands in the Catch.
                            DGV1.Rows(Ifor).Cells(0).Value = DT.Rows(Ifor).Item("IndxNO").ToString
                        End If

                        If Trim(DT.Rows(Ifor).Item("HEADA").ToString) <> "" Then
                            DGV1.Rows(Ifor).Cells(1).Value = DT.Rows(Ifor).Item("HEADA").ToString
                        End If

                        If Trim(DT.Rows(Ifor).Item("HEADA1").ToString) <> "" Then
                            DGV1.Rows(Ifor).Cells(2).Value = DT.Rows(Ifor).Item("HEADA1").ToString
                        End If

                    ElseIf ColumnReNam = 9 Then

                        ' The caption column follows LANG, HEADA for 0 and HEADE otherwise,
                        ' matching the column CmbFields_SelectedIndexChanged searches.
                        If Trim(DT.Rows(Ifor).Item(If(LANG = 0, "HEADA", "HEADE")).ToString) <> "" Then
                            CmbFields.Items.Add(DT.Rows(Ifor).Item(If(LANG = 0, "HEADA", "HEADE")).ToString())
                        End If

                        If Trim(DT.Rows(Ifor).Item("FIELD").ToString) <> "" Then
                            TFldsNme.Add(DT.Rows(Ifor).Item("FIELD").ToString())
                        End If

                        If Trim(DT.Rows(Ifor).Item("FTYPE").ToString) <> "" Then
                            ' Types are upper-cased here, so "n" is stored as "N".
                            TFldsTyp.Add(UCase(DT.Rows(Ifor).Item("FTYPE").ToString()))
                        End If

                        If Trim(DT.Rows(Ifor).Item("IndxNo").ToString) <> "" Then
                            TIndxNo.Add(CType(DT.Rows(Ifor).Item("IndxNo"), Integer))
                        End If

                    End If

                Next

            End If

            DT.Clear()
            ODA.Dispose()
            SqlConn.Close()

        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - (New StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFields.SelectedIndexChanged
        ' Also fires when Dgv2Prepare sets the index to -1, and this early exit makes that reset a
        ' no-op.
        If CmbFields.SelectedIndex = -1 Or Trim(CmbFields.Text) = "" Then
            Exit Sub
        End If

        TxtValue.Text = ""
        ' Both value boxes are cleared and hidden until an operator is picked in CmbFun.
        MskValue.Text = Date.Now
        TxtValue.Visible = False
        MskValue.Visible = False
        ' Cleared so MathFunsFill does not stack a second set of operators onto the previous
        ' field's list.
        CmbFun.Items.Clear()

        TxtFieldName.Text = ""
        TxtFieldType.Text = ""

        Dim TFiled As String = ""
        Dim SqlNam As String = ""

        If LANG = 0 Then
            TFiled = "HeadA"
        Else
            TFiled = "HeadE"
        End If

        ' The real column name and type are found by matching the displayed caption in the table
        ' named in TxtDesFile. Apostrophes are doubled so a caption like O'Neil stays inside the
        ' quotes.
        SqlNam = GetGeneralString("", Trim(TxtDesFile.Text), "Select Field From " + Trim(TxtDesFile.Text) + " Where " + TFiled.Trim + " = '" + Replace(Trim(CmbFields.Text), "'", "''") + "' ", "Field")

        Dim SqlType As String = ""

        SqlType = GetGeneralString("", Trim(TxtDesFile.Text), "Select Ftype From " + Trim(TxtDesFile.Text) + " Where " + TFiled.Trim + " = '" + Replace(Trim(CmbFields.Text), "'", "''") + "' ", "Ftype")

        If Trim(SqlNam) = "" Then
            MsgBox("لا يمكن الاستدلال علي اسم الحقل .. رجاء الاتصال بموزع النظام" + vbCrLf + _
            "Field Name cannot be inferred. Please contact your system distributor", vbCritical, "رسالة تنبيه .. Alert Message")
            Exit Sub
        Else
            TxtFieldName.Text = SqlNam.Trim
        End If

        ' Only C (text), N (number) and D (date) are accepted; any other code stops here with
        ' CmbFun left empty.
        If Trim(SqlType) = "" Or (Trim(SqlType) <> "N" And Trim(SqlType) <> "C" And Trim(SqlType) <> "D") Then
            MsgBox("لا يمكن الاستدلال علي نوع الحقل .. رجاء الاتصال بموزع النظام" + vbCrLf + _
            "Field type cannot be inferred. Please contact your system distributor", vbCritical, "رسالة تنبيه .. Alert Message")
            Exit Sub
        Else
            TxtFieldType.Text = Trim(SqlType)
            MathFunsFill(Trim(SqlType))
        End If

    End Sub

    ''' <summary>
    ''' The item texts added here must match the Case labels in GetMathFun exactly, because
    ''' GetMathFun maps the chosen text back to an SQL operator. A type other than C, N or D adds
    ''' nothing.
    ''' </summary>
    Private Function MathFunsFill(ByVal FildType As String)
        TxtValue.Text = ""
        MskValue.Text = Date.Now
        Select Case Trim(FildType).ToUpper
            Case "C"
                If LANG = 0 Then
                    CmbFun.Items.Add("يحتوي")
                Else
                    CmbFun.Items.Add("Contain")
                End If
                If LANG = 0 Then
                    CmbFun.Items.Add("لا يحتوي")
                Else
                    CmbFun.Items.Add("Not Contain")
                End If
                If LANG = 0 Then
                    CmbFun.Items.Add("يبدأ")
                Else
                    CmbFun.Items.Add("Start With")
                End If

            ' Numbers and dates share the six comparison operators; text gets only the three
            ' Like-based ones.
            Case "N", "D"
                If LANG = 0 Then
                    CmbFun.Items.Add("يساوي")
                Else
                    CmbFun.Items.Add("Equal")
                End If

                If LANG = 0 Then
                    CmbFun.Items.Add("لا يساوي")
                Else
                    CmbFun.Items.Add("Not equal")
                End If

                If LANG = 0 Then
                    CmbFun.Items.Add("اكبر من")
                Else
                    CmbFun.Items.Add("Bigger than")
                End If

                If LANG = 0 Then
                    CmbFun.Items.Add("اكبر من او يساوي")
                Else
                    CmbFun.Items.Add("Greater than or equal to")
                End If
                If LANG = 0 Then
                    CmbFun.Items.Add("اصغر من")
                Else
                    CmbFun.Items.Add("Younger than")
                End If


                If LANG = 0 Then
                    CmbFun.Items.Add("اصفر من او يساوي")
                Else
                    CmbFun.Items.Add("Less than or equal to")
                End If
        End Select
    End Function

    Private Sub CmbFun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFun.SelectedIndexChanged
        TxtValue.Visible = False
        MskValue.Visible = False

        ' Which box is visible decides which value BtnAddCond validates and uses. TxtValue is
        ' shown for C and N, and the masked date box for D.
        Select Case Trim(TxtFieldType.Text).ToUpper
            Case "C"
                TxtValue.Visible = True
            Case "N"
                If Trim(TxtFieldType.Text).ToUpper = "N" Then
                    If TxtValue.Visible = False Then
                        TxtValue.Visible = True
                    End If
                End If

            Case "D"
                If Trim(TxtFieldType.Text).ToUpper = "D" Then
                    If MskValue.Visible = False Then
                        MskValue.Visible = True
                    End If
                End If

        End Select
    End Sub

    Private Sub BtnAddCond_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddCond.Click
        CondTitle = ""
        CondSyntaxtest = ""
        Dim ConError As String = ""

        ' Every failed check is added to ConError so all reasons appear in one message.
        If Trim(CmbFields.Text) = "" Or CmbFields.SelectedIndex = -1 Then
            If ConError = "" Then
                ConError = "يجب اختيار اسم الحقل"
            Else
                ConError += vbCrLf + "يجب اختيار اسم الحقل"
            End If
        End If

        If Trim(CmbFun.Text) = "" Or CmbFun.SelectedIndex = -1 Then
            If ConError = "" Then
                ConError = "يجب اختيار العلاقة الرياضيه "
            Else
                ConError += vbCrLf + "يجب اختيار العلاقة الرياضية الحقل"
            End If
        End If

        If TxtValue.Visible = True And Trim(TxtValue.Text) = "" Then
            If ConError = "" Then
                ConError = "يجب  تسجيل قيمة الشرط "
            Else
                ConError += vbCrLf + "يجب  تسجيل قيمة الشرط "
            End If
        End If

        Dim TNumValue As Double
        ' Parsing uses the invariant culture, so "1.5" passes and "1,5" is rejected. The number is
        ' checked but the original text is what goes into the SQL.
        If TxtValue.Visible = True And Trim(TxtValue.Text) <> "" And Trim(TxtFieldType.Text).ToUpper = "N" AndAlso _
           Not Double.TryParse(Trim(TxtValue.Text), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, TNumValue) Then
            If ConError = "" Then
                ConError = "يجب ان تكون قيمة الشرط رقمية "
            Else
                ConError += vbCrLf + "يجب ان تكون قيمة الشرط رقمية "
            End If
        End If

        If MskValue.Visible = True And (Trim(MskValue.Text) = "" Or IsDate(MskValue.Text) = False) Then
            If ConError = "" Then
                ConError = "يجب  تسجيل قيمة الشرط "
            Else
                ConError += vbCrLf + "يجب  تسجيل قيمة الشرط "
            End If
        End If

        ' From the second condition on, a connector must be chosen.
        If DGV2.RowCount >= 1 And (Trim(CmbLetter.Text) = "" Or CmbLetter.SelectedIndex = -1) Then
            If ConError = "" Then
                ConError = "يجب  حرف الوصل لبنود الشرط "
            Else
                ConError += vbCrLf + "يجب  حرف الوصل لبنود الشرط "
            End If
        End If

        If Trim(ConError) <> "" Then
            MsgBox("لا يمكن اضافة الشرط لواحد او اكثر من الاسباب التاليه" + vbCrLf + _
              "The condition cannot be added for one or more of the following reasons" + vbCrLf + vbCrLf & _
               Trim(ConError), vbCritical, "رسالة تنبيه .. Alert Message")

            Exit Sub

        End If

        If DGV2.RowCount >= 1 Then
            CondTitle = Trim(CmbLetter.Text)
            ' The connector is picked by index, not text, so the Arabic and English items give the
            ' same " And " or " Or ".
            If CmbLetter.SelectedIndex = 0 Then
                CondSyntaxtest += " And "
            ElseIf CmbLetter.SelectedIndex = 1 Then
                CondSyntaxtest += " Or "
            End If
        End If

        ' Worked example: with And, caption Price, Bigger than and 10, the title becomes "And
        ' Price Bigger than  10" after the value is added below.
        CondTitle = CondTitle + " " + Trim(CmbFields.Text) + " " + Trim(CmbFun.Text) + " "
        If TxtValue.Visible = True Then
            CondTitle = CondTitle + " " + Trim(TxtValue.Text)
            CondSyntaxtest += " " + Trim(TxtFieldName.Text) + " " + Trim(GetMathFun(Trim(CmbFun.Text), Trim(TxtValue.Text)))
        End If
        If MskValue.Visible = True Then
            CondTitle = CondTitle + " " + Trim(MskValue.Text)
            ' DateValue keeps only the date, so the time part is always 00:00:00. The date is
            ' wrapped in quotes here because GetMathFun inserts comparison values unquoted.
            CondSyntaxtest += " " + Trim(TxtFieldName.Text) + " " + Trim(GetMathFun(Trim(CmbFun.Text), "'" + Format(DateValue(MskValue.Text), "MM/dd/yyyy HH:mm:ss") + "'"))
        End If


        ' With no rows, the bound is -1 and the loop does not run.
        For I As Short = 0 To CShort(DGV2.RowCount - 1)
            If DGV2.Rows(I).Cells(0).Value IsNot Nothing AndAlso DGV2.Rows(I).Cells(0).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV2.Rows(I).Cells(0).Value.ToString) Then
                ' The title includes the connector, so "And X" and "Or X" count as different
                ' conditions.
                If Trim(DGV2.Rows(I).Cells(0).Value.ToString) = Trim(CondTitle) Then
                    ConError = "الشرط موجود من قبل "
                    MsgBox("لا يمكن اضافة الشرط لواحد او اكثر من الاسباب التاليه" + vbCrLf + _
                       "The condition cannot be added for one or more of the following reasons" + vbCrLf & _
                       Trim(ConError), vbCritical, "رسالة تنبيه .. Alert Message")
                    Exit Sub
                End If

            End If
        Next


        ' DGV2 has the one title column (Dgv2Prepare); the syntax is kept in CondSyntaxFinal.
        DGV2.Rows.Add(Trim(CondTitle))
        ' CondSyntaxtest already starts with its connector, so appending keeps the clauses in
        ' order. The leading space is removed for display.
        CondSyntaxFinal += " " + CondSyntaxtest
        TxtCondSyntax.Text = CondSyntaxFinal.Trim
        If DGV2.RowCount >= 1 Then
            CmbLetter.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the operator and value for a caption from MathFunsFill, or "" for any other text.
    ''' Text operators escape apostrophes and add % wildcards, so GetMathFun("Contain", "ab'c")
    ''' gives " Like '%ab''c%' ". Comparison operators insert the value as given.
    ''' </summary>
    Private Function GetMathFun(ByVal TFunTitle As String, ByVal TValu As String) As String
        GetMathFun = ""

        Select Case TFunTitle.Trim
            Case "يحتوي", "Contain"
                GetMathFun = " Like " + "'%" + TValu.Trim.Replace("'", "''") + "%' "

            Case "لا يحتوي", "Not Contain"
                GetMathFun = " Not Like " + "'%" + TValu.Trim.Replace("'", "''") + "%' "

            Case "يبدأ", "Start With"
                GetMathFun = " Like " + "'" + TValu.Trim.Replace("'", "''") + "%' "

            Case "يساوي", "Equal"
                GetMathFun = " = " + TValu.Trim + " "

            Case "لا يساوي", "Not equal"
                GetMathFun = " <> " + TValu.Trim + " "

            Case "اكبر من", "Bigger than"
                GetMathFun = " > " + TValu.Trim + " "

            Case "اكبر من او يساوي", "Greater than or equal to"
                GetMathFun = " >= " + TValu.Trim + " "

            Case "اصغر من", "Younger than"
                GetMathFun = " < " + TValu.Trim + " "

            Case "اصفر من او يساوي", "Less than or equal to"
                GetMathFun = " <= " + TValu.Trim + " "

        End Select
    End Function

    Private Sub BtnDelCond_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelCond.Click
        ' Dgv2Prepare rebuilds the grid but does not touch CondSyntaxFinal, so it is reset here
        ' separately.
        Dgv2Prepare()
        CondSyntaxFinal = ""
    End Sub

    Private Sub Dgv2Prepare()
        ' Removing the columns also removes every row, so this empties the condition list as well
        ' as shaping it.
        DGV2.Columns.Clear()
        DGV2.ColumnCount = 1
        DGV2.Columns(0).HeaderText = "الشرط"
        DGV2.Columns(0).Width = 319
        TxtFieldName.Text = ""
        TxtFieldType.Text = ""
        TxtValue.Text = ""
        TxtValue.Visible = False
        MskValue.Text = Date.Now
        MskValue.Visible = False
        ' Resetting the connector and hiding it puts the form back in the state for a first
        ' condition.
        CmbLetter.SelectedIndex = -1
        CmbLetter.Visible = False
        CmbFields.SelectedIndex = -1
        CmbFun.SelectedIndex = -1
        TxtCondSyntax.Text = ""


    End Sub

    Private Sub BtnCondExe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCondExe.Click
        Try
            ' Each TCondNo names the open form that receives the filter. 9201 to 9205 each fill a
            ' different box on Form92. If that form is not open, OpenForms returns Nothing, the
            ' assignment throws, and the Catch skips the save below.
            Select Case TCondNo
                Case 8701
                    Dim TFormObj As Form87 = CType(Application.OpenForms("Form87"), Form87)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 1601
                    Dim TFormObj As Form16 = CType(Application.OpenForms("Form16"), Form16)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 701
                    Dim TFormObj As Form7 = CType(Application.OpenForms("Form7"), Form7)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal

                Case 8301, 8302
                    Dim TFormObj As Form83 = CType(Application.OpenForms("Form83"), Form83)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal

                Case 8801
                    Dim TFormObj As Form88 = CType(Application.OpenForms("Form88"), Form88)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 6301
                    Dim TFormObj As Form63 = CType(Application.OpenForms("Form63"), Form63)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 8001
                    Dim TFormObj As Form80 = CType(Application.OpenForms("Form80"), Form80)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 8101
                    Dim TFormObj As Form81 = CType(Application.OpenForms("Form81"), Form81)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal
                Case 8201
                    Dim TFormObj As Form82 = CType(Application.OpenForms("Form82"), Form82)
                    TFormObj.TxtSqlCond.Text = CondSyntaxFinal

                Case 9201
                    Dim TFormObj As Form92 = CType(Application.OpenForms("Form92"), Form92)
                    TFormObj.TxtSqlCond1.Text = CondSyntaxFinal

                Case 9202
                    Dim TFormObj As Form92 = CType(Application.OpenForms("Form92"), Form92)
                    TFormObj.TxtSqlCond2.Text = CondSyntaxFinal

                Case 9203
                    Dim TFormObj As Form92 = CType(Application.OpenForms("Form92"), Form92)
                    TFormObj.TxtSqlCond3.Text = CondSyntaxFinal


                Case 9204
                    Dim TFormObj As Form92 = CType(Application.OpenForms("Form92"), Form92)
                    TFormObj.TxtSqlCond4.Text = CondSyntaxFinal

                Case 9205
                    Dim TFormObj As Form92 = CType(Application.OpenForms("Form92"), Form92)
                    TFormObj.TxtSqlCond5.Text = CondSyntaxFinal

            End Select

            Dim SqlConn5 As New OleDb.OleDbConnection
            Dim Cmd5 As New OleDb.OleDbCommand
            SqlConn5 = New OleDb.OleDbConnection(SqlProviderStr)
            SqlConn5.Open()
            ' The saved conditions for this table are deleted and rewritten, so AddCond mirrors
            ' the grid exactly.
            Cmd5 = New OleDb.OleDbCommand("Delete From AddCond Where DesDbName = ? ", SqlConn5)
            Cmd5.Parameters.AddWithValue("DesDbName", Trim(TxtDesFile.Text))
            Cmd5.ExecuteNonQuery()
            Cmd5.Dispose()

            For Ifor As Integer = 0 To DGV2.RowCount - 1
                ' OleDb binds "?" by position, so the AddWithValue calls must follow the column
                ' order. Each row stores its own title, with RowNo as its grid index, and the
                ' whole combined syntax.
                Cmd5 = New OleDb.OleDbCommand("Insert Into AddCond(DType,DesDbName,RowNo,CondTitle,CondSyntax,FormNo) Values (?, ?, ?, ?, ?, ?)", SqlConn5)
                Cmd5.Parameters.AddWithValue("DType", 0)
                Cmd5.Parameters.AddWithValue("DesDbName", Trim(TxtDesFile.Text))
                Cmd5.Parameters.AddWithValue("RowNo", Ifor)
                Cmd5.Parameters.AddWithValue("CondTitle", DGV2.Rows(Ifor).Cells(0).Value.ToString)
                Cmd5.Parameters.AddWithValue("CondSyntax", Trim(TxtCondSyntax.Text))
                Cmd5.Parameters.AddWithValue("FormNo", Trim(TxtForm.Text))
                Cmd5.ExecuteNonQuery()
                Cmd5.Dispose()


            Next
            SqlConn5.Close()
            Me.Close()

        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - (New StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ReturnCond(ByVal TDbDesName As String)
        ' Starts from an empty grid; CondSyntaxFinal is replaced only if saved syntax is found.
        Dgv2Prepare()
        TxtCondSyntax.Text = ""

        Dim SqlConn9 As New OleDb.OleDbConnection
        Dim ODA9 As New OleDb.OleDbDataAdapter
        Dim DT9 As New DataTable
        SqlConn9 = New OleDb.OleDbConnection(SqlProviderStr)

        MsgBox("SELECT * FROM AddCond where DesDbName  ='" + TDbDesName.Trim + "' order By RowNo ASC   ")

        ' The "?" placeholder receives the table name through the parameter added on the next
        ' line.
        ODA9 = New OleDb.OleDbDataAdapter("SELECT * FROM AddCond where DesDbName  = ? order By RowNo ASC   ", SqlConn9)
        ODA9.SelectCommand.Parameters.AddWithValue("?", TDbDesName.Trim)
        DT9 = New DataTable("Cust6Tbl")
        ODA9.Fill(DT9)

        If DT9.Rows.Count > 0 Then
            For Ifor As Integer = 0 To DT9.Rows.Count - 1
                DGV2.Rows.Add(DT9.Rows(Ifor).Item("CondTitle"))
                ' Every saved row carries the full syntax, so taking it from the last row in RowNo
                ' order restores the complete filter.
                If Ifor = DT9.Rows.Count - 1 Then
                    TxtCondSyntax.Text = DT9.Rows(Ifor).Item("CondSyntax")
                End If
            Next

        End If

        DT9.Clear()
        ODA9.Dispose()
        SqlConn9.Close()
        If DGV2.RowCount >= 1 Then
            CmbLetter.Visible = True
        End If

        If Trim(TxtCondSyntax.Text) <> "" Then
            ' Seeding CondSyntaxFinal lets newly added conditions append to the restored filter
            ' instead of replacing it.
            CondSyntaxFinal = Trim(TxtCondSyntax.Text)
        End If

    End Sub

End Class
