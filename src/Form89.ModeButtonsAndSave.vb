Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The card's text boxes and lists and the DefCars columns that hold them (the cars report,
    ''' Form92, and the cars search, Form27, read them by these names).
    ''' </summary>
    Private Function CarTextBoxes() As Control()
        Return New Control() {CmbCarType, CmbCarModel, CmbCarFactory, TxtShasiNo, TxtLwhano, CmbcarColor, CmbcarColor01, TxtCarYear, TxtCarNotes01,
                              CmbOwnerType, TxtOwnerNo, TxtOwnerName, TxtCustMobileNo, CmbRegType, TxtMntnceName, Txtref, Txtnots,
                              CmbCardCity01, TxtcardNotes01, TxtCustNo, TxtCustName, CmbvehicleCase,
                              TxtLicenseNo, CmbLicenseCity, TxtLicenseNotes01, CmbInsufactory, TxtPolicy, TxtInsuMan}
    End Function
    Private ReadOnly CarTextCols() As String = {"CarType", "CarModel", "CarFactory", "CarVehicleNo", "CarLwhano", "CarColor", "CarColor01", "CarYear", "CarNotes",
                                                "OwnerType", "OwnerNo", "OwnerName", "OwnerMobile", "RegType", "MntnceName", "Ref", "Notes",
                                                "CardCity01", "CardNotes01", "CustNo", "CustName", "VehicleCase",
                                                "LicenseNo", "LicenseCity", "LicenseNotes", "InsuFactory", "Policy", "InsuMan"}
    Private Function CarDateBoxes() As MaskedTextBox()
        ' These boxes pair by position with CarDateCols, the same way the text boxes pair with
        ' CarTextCols.
        Return New MaskedTextBox() {MskFDATE, MskPurDate, MskCard01From, MskCard01To, MskOwnerDate, MskLicenseFrom, MskLicenseTo, MskInsuFrom, MskInsuTo}
    End Function
    Private ReadOnly CarDateCols() As String = {"FDate", "PurDate", "Card01From", "Card01To", "OwnerDate", "LicenseFrom", "LicenseTo", "InsuFrom", "InsuTo"}
    ' True while FIL_DOCNO_LIST binds the number list, whose first item would otherwise be loaded.
    Private Filling89 As Boolean = False

    ''' <summary>
    ''' Sends an exception to ERROR_CODE, labelled with the form's title and the given procedure
    ''' name. The handlers in this form pass their Catch here, so one bad step ends that handler
    ''' without crashing the form.
    ''' </summary>
    Private Sub Err89(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub

    ''' <summary>
    ''' The lists of the card, and the number list, search and Save/Delete off until New, Edit or
    ''' Review is pressed, as the other card screens start.
    ''' </summary>
    Private Sub Form89_Load30(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The fixed lists are rebuilt in the current language, but their item order is the
            ' same in both. CmbOwnerType_SelectedIndexChanged depends on index 0 being the
            ' establishment and index 1 a customer. Where a list is DropDownList, IMPORTDATA picks
            ' items by exact text, so a value stored in the other language selects nothing.
            CmbOwnerType.Items.Clear() : CmbRegType.Items.Clear() : CmbvehicleCase.Items.Clear()
            If LANG = 1 Then
                CmbOwnerType.Items.AddRange(New Object() {"Establishment", "Customer"})
                CmbRegType.Items.AddRange(New Object() {"Private", "Private transport", "Public transport", "Taxi"})
                CmbvehicleCase.Items.AddRange(New Object() {"In service", "Stopped", "Sold"})
            Else
                CmbOwnerType.Items.AddRange(New Object() {"ملك المنشأة", "ملك عميل"})
                CmbRegType.Items.AddRange(New Object() {"خصوصي", "نقل خاص", "نقل عام", "أجرة"})
                CmbvehicleCase.Items.AddRange(New Object() {"في الخدمة", "متوقفة", "مباعة"})
            End If
            ' The free lists offer the values the stored cars already use.
            Dim Lists() As ComboBox = {CmbCarType, CmbCarModel, CmbCarFactory, CmbcarColor, CmbcarColor01, CmbCardCity01, CmbLicenseCity, CmbInsufactory, TxtOwnerName, TxtCustName}
            Dim Fields() As String = {"CarType", "CarModel", "CarFactory", "CarColor", "CarColor01", "CardCity01", "LicenseCity", "InsuFactory", "OwnerName", "CustName"}
            ' Lists and Fields pair by position. DISTINCT drops repeated values, and the WHERE
            ' clause leaves out blanks, so each list holds each stored value once, sorted.
            For I As Integer = 0 To Lists.Length - 1
                FILL_cmbbox01("", "SELECT DISTINCT " & Fields(I) & " FROM DefCars" & Trim(Brn_NO) & " WHERE " & Fields(I) & " <> '' ORDER BY " & Fields(I), Fields(I), Lists(I))
            Next
            CmbDocNo.Visible = False
            CombNoCopy01.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            ' Save and Delete stay off until a mode button sets BTN_STAT. SAVEE and
            ' BtnDelete_Click also check that mode themselves.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            BTN_STAT = 1 '1 means new addition
            TxtDocNo.Visible = True
            If CmbDocNo.Visible = True Then
                CmbDocNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            BtnImpData.Visible = True
            ' CLEAR_ALL runs first because it resets the date and the user. The number from
            ' SERIAL_CAR is filled in after it, so the clear does not wipe the number.
            CLEAR_ALL()
            ' The number list stays filled behind the scenes: a card picked with BtnImpData is copied.
            FIL_DOCNO_LIST()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The proposed number is the highest stored number plus one. TxtDocNo_LostFocus and
            ' SAVEE both check it again before it is used.
            TxtDocNo.Text = SERIAL_CAR()
            TxtDocNo.Select()
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Edit and review both pick a stored card from the number list; only edit can save, only
    ''' review can delete.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnReview.Click
        Try
            ' 2 means edit and 3 means review. SAVEE accepts only 1 or 2, and BtnDelete_Click
            ' accepts only 3, so this value alone decides what Save and Delete can do.
            BTN_STAT = If(sender Is BtnEdit, 2, 3)
            ' In edit and review the card number comes from CmbDocNo. SAVEE reads CmbDocNo instead
            ' of TxtDocNo when BTN_STAT is 2.
            TxtDocNo.Visible = False
            If CmbDocNo.Visible = False Then
                CmbDocNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            BtnSave.Enabled = (BTN_STAT = 2)
            BtnDelete.Enabled = (BTN_STAT = 3)
            ' The list is refilled after the clear, with Filling89 set, so no card loads until the
            ' user picks or types a number.
            FIL_DOCNO_LIST()
            CmbDocNo.Select()
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' Or evaluates both sides here, which does no harm because neither side has a side
            ' effect.
            If BTN_STAT <> 3 Or Trim(CmbDocNo.Text) = "" Then Exit Sub
            If MsgBox("هل تريد حذف بطاقة المركبة ؟" & vbCrLf & "Delete this car card?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            Dim cmd As New OleDbCommand("DELETE FROM DefCars" & Trim(Brn_NO) & " WHERE DocNo = ?", cn)
            cmd.Parameters.AddWithValue("?", Val(CmbDocNo.Text))
            cmd.ExecuteNonQuery()
            cmd.Dispose() : cn.Close()
            ' Re-entering review clears the deleted card from the screen and rebuilds the number
            ' list without its number.
            BtnReview.Checked = True
            BtnEdit_Click(BtnReview, EventArgs.Empty)
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Search (edit/review) and import (new, to copy a stored card) both pick a car in the cars
    ''' search (Form27, case 8901 puts its number in CmbDocNo).
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click, BtnImpData.Click
        Try
            ' The code 8901 tells Form27 which screen asked for the search. Both shared values are
            ' set before Show, so Form27 has them when it opens.
            form27list = 8901
            form2701list = Trim(Me.Tag)
            Form27.Show()
            MDIParent1.Enabled = False
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a number shows that card; in new mode the chosen card is copied under the new
    ''' number and date.
    ''' </summary>
    Private Sub CmbDocNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDocNo.SelectedIndexChanged, CmbDocNo.LostFocus
        Try
            ' This handler also runs on LostFocus and, through CmbDocNo_KeyDown, on Enter, so a
            ' typed number loads as well as a picked one. Each run reloads the card from the
            ' database and replaces what the boxes show.
            If Filling89 Or Trim(CmbDocNo.Text) = "" Or BTN_STAT = 0 Then Exit Sub
            If BTN_STAT = 1 Then
                ' IMPORTDATA overwrites MskFDATE with the source card's date, so the new card's
                ' date is put back afterwards. The copy also takes the source's chassis and plate,
                ' and SAVEE rejects those as duplicates until they are changed.
                Dim NewNo As String = TxtDocNo.Text, NewDate As String = MskFDATE.Text
                IMPORTDATA(Trim(CmbDocNo.Text))
                TxtDocNo.Text = NewNo : MskFDATE.Text = NewDate
            Else
                CLEAR_ALL()
                IMPORTDATA(Trim(CmbDocNo.Text))
            End If
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub CmbDocNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbDocNo.KeyDown
        If e.KeyCode = Keys.Enter Then CmbDocNo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' In new mode a typed number that another card already uses is replaced by the next one.
    ''' </summary>
    Private Sub TxtDocNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocNo.LostFocus
        Try
            If BTN_STAT <> 1 Then Exit Sub
            ' As SAVEE uses it, CheckCarData with its first flag set returns True when the number
            ' is already stored. Example: a blank entry or 0 gives Val 0 and is replaced, and so
            ' is a number that is already in use.
            If Val(TxtDocNo.Text) <= 0 OrElse CheckCarData(True, CStr(Val(TxtDocNo.Text)), False, "", False, "") Then
                MsgBox("رقم السند مستخدم" & vbCrLf & "This number is already used", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                TxtDocNo.Text = SERIAL_CAR()
            End If
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' A car of the establishment has the establishment as owner; a customer's car takes its
    ''' owner from the accounts search (BtnOwnerSearch).
    ''' </summary>
    Private Sub CmbOwnerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOwnerType.SelectedIndexChanged
        Try
            ' Only a customer's car can be searched for its owner. For the establishment, the
            ' owner fields are filled from CompName below.
            BtnOwnerSearch.Enabled = (CmbOwnerType.SelectedIndex = 1)
            If CmbOwnerType.SelectedIndex = 0 Then
                TxtOwnerNo.Text = "" : TxtCustMobileNo.Text = ""
                TxtOwnerName.Text = Trim(CompName)
            ElseIf CmbOwnerType.SelectedIndex = 1 And Trim(TxtOwnerName.Text) = Trim(CompName) Then
                TxtOwnerName.Text = ""
            End If
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub CLEAR_ALL()
        Try
            For Each C As Control In CarTextBoxes()
                ' A DropDownList combo cannot take free text, so it is cleared by having nothing
                ' selected. Text boxes and editable combos are cleared through Text.
                If TypeOf C Is ComboBox AndAlso CType(C, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
                    CType(C, ComboBox).SelectedIndex = -1
                Else
                    C.Text = ""
                End If
            Next
            For Each M As MaskedTextBox In CarDateBoxes()
                M.Text = ""
            Next
            ' These three boxes are outside the column lists, so they are cleared here by hand.
            ' SAVEE writes only the first two of them.
            TxtPurAmount.Text = "" : TxtcarDep.Text = "" : TxtCarCurrAmount.Text = ""
            ' A new card starts dated today and credited to the current user. In edit and review,
            ' IMPORTDATA then replaces both with the stored values.
            MskFDATE.Text = Now.Date
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Function SERIAL_CAR() As String
        ' On an empty table MAX returns null, ToString gives "", Val gives 0 and the result is
        ' "1". If the highest DocNo is 57, the result is "58". The number is not reserved, so
        ' SAVEE checks it again before inserting.
        Dim dt As DataTable = Qry("SELECT MAX(DocNo) AS MaxNo FROM DefCars" & Trim(Brn_NO))
        Return CStr(Val(dt.Rows(0).Item("MaxNo").ToString) + 1)
    End Function

    Private Sub FIL_DOCNO_LIST()
        Try
            ' Binding a data source selects the first row, which would fire
            ' CmbDocNo_SelectedIndexChanged. The flag makes that handler return, and it is cleared
            ' after End Try so an error cannot leave it set.
            Filling89 = True
            CmbDocNo.DataSource = Nothing
            Dim DT As DataTable = Qry("SELECT DocNo FROM DefCars" & Trim(Brn_NO) & " ORDER BY DocNo")
            CmbDocNo.ValueMember = "DocNo"
            CmbDocNo.DisplayMember = "DocNo"
            CmbDocNo.DataSource = DT
            ' These two lines undo the first-row selection that binding makes, so the box starts
            ' blank.
            CmbDocNo.SelectedIndex = -1
            CmbDocNo.Text = ""
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
        Filling89 = False
    End Sub

    ''' <summary>
    ''' Shows the stored card (its DefCars row, read back the way SAVEE writes it).
    ''' </summary>
    Private Sub IMPORTDATA(ByVal TDocNo As String)
        Try
            ' Val turns the text into the number that DocNo is matched against. When no row
            ' matches, the boxes keep what they already show.
            Dim dt As DataTable = Qry("SELECT * FROM DefCars" & Trim(Brn_NO) & " WHERE DocNo = ?", Val(TDocNo))
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            Dim Boxes() As Control = CarTextBoxes()
            For I As Integer = 0 To Boxes.Length - 1
                Dim V As String = Trim(R0.Item(CarTextCols(I)).ToString)
                If TypeOf Boxes(I) Is ComboBox AndAlso CType(Boxes(I), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
                    ' FindStringExact returns -1 when no item matches, so an unknown stored value
                    ' leaves the list with nothing selected.
                    CType(Boxes(I), ComboBox).SelectedIndex = CType(Boxes(I), ComboBox).FindStringExact(V)
                Else
                    Boxes(I).Text = V
                End If
            Next
            Dim Dates() As MaskedTextBox = CarDateBoxes()
            For I As Integer = 0 To Dates.Length - 1
                ' A null or non-date value gives an empty box. .Date drops any stored time of day
                ' before the date is shown.
                Dates(I).Text = If(IsDate(R0.Item(CarDateCols(I))), CStr(CDate(R0.Item(CarDateCols(I))).Date), "")
            Next
            ' The amount is shown with DECIMAL_NO decimals and may include group separators. SAVEE
            ' removes the commas before reading it back.
            TxtPurAmount.Text = FormatNumber(Val(R0.Item("PurAmount").ToString), DECIMAL_NO)
            TxtcarDep.Text = R0.Item("CarDep").ToString
            TxtEstUserNo.Text = R0.Item("USER_NO").ToString
            TxtEstUserName.Text = Trim(R0.Item("UserName").ToString)
            ' This handler runs last, after the amount and CarDep are in place, just as it would
            ' after the user left the amount box.
            TxtPurAmount_LostFocus(TxtPurAmount, EventArgs.Empty)
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the card shown as its DefCars row: a new card under TxtDocNo, an edited one over the
    ''' row of CmbDocNo. Model, chassis, plate and ownership are required, and no two cards share a
    ''' number, a chassis or a plate.
    ''' </summary>
    Private Sub SAVEE()
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            ' A blank or non-numeric number gives Val 0, which is reported below as a missing
            ' Number.
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TxtDocNo.Text, CmbDocNo.Text))
            Dim Msg As String = ""
            If DocNo <= 0 Then Msg = Msg & vbCrLf & "رقم السند .. Number"
            If Not IsDate(MskFDATE.Text) Then Msg = Msg & vbCrLf & "تاريخ السند .. Date"
            If Trim(CmbCarModel.Text) = "" Then Msg = Msg & vbCrLf & "طراز المركبة .. Model"
            If Trim(TxtShasiNo.Text) = "" Then Msg = Msg & vbCrLf & "رقم الهيكل .. Chassis"
            If Trim(TxtLwhano.Text) = "" Then Msg = Msg & vbCrLf & "رقم اللوحة .. Plate"
            If CmbOwnerType.SelectedIndex = -1 Then Msg = Msg & vbCrLf & "نوع الملكية .. Ownership"
            ' Duplicate checks run only once every required field is present. In edit mode, each
            ' query leaves out the card's own row. Example: saving card 12 with its own plate
            ' finds no other DocNo, so no message is added.
            If Msg = "" Then
                If BTN_STAT = 1 Then
                    If CheckCarData(True, CStr(DocNo), False, "", False, "") Then Msg = Msg & vbCrLf & "رقم السند مكرر .. Number used"
                    If CheckCarData(False, "", True, Trim(TxtLwhano.Text), False, "") Then Msg = Msg & vbCrLf & "رقم اللوحة مكرر .. Plate used"
                    If CheckCarData(False, "", False, "", True, Trim(TxtShasiNo.Text)) Then Msg = Msg & vbCrLf & "رقم الهيكل مكرر .. Chassis used"
                Else
                    If Qry("SELECT DocNo FROM DefCars" & Trim(Brn_NO) & " WHERE CarLwhano = ? AND DocNo <> ?", Trim(TxtLwhano.Text), DocNo).Rows.Count > 0 Then Msg = Msg & vbCrLf & "رقم اللوحة مكرر .. Plate used"
                    If Qry("SELECT DocNo FROM DefCars" & Trim(Brn_NO) & " WHERE CarVehicleNo = ? AND DocNo <> ?", Trim(TxtShasiNo.Text), DocNo).Rows.Count > 0 Then Msg = Msg & vbCrLf & "رقم الهيكل مكرر .. Chassis used"
                End If
            End If
            If Msg <> "" Then
                MsgBox("برجاء مراجعة .. Please check" & Msg, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If

            ' Names and Vals grow in step, because OleDb fills each ? by position and not by name.
            ' Text is saved trimmed, an empty string stays empty, and a date box that is not a
            ' valid date stores DBNull.
            Dim Names As New List(Of String)(CarTextCols)
            Dim Vals As New List(Of Object)
            For Each C As Control In CarTextBoxes()
                Vals.Add(Trim(C.Text))
            Next
            Names.AddRange(CarDateCols)
            For Each M As MaskedTextBox In CarDateBoxes()
                Vals.Add(If(IsDate(M.Text), CObj(DateValue(M.Text)), DBNull.Value))
            Next
            Names.AddRange(New String() {"PurAmount", "CarDep", "USER_NO", "UserName"})
            ' The commas are removed first because Val stops at the first comma. For example,
            ' "1,500.00" would read as 1, and after the replace it reads as 1500.
            Vals.AddRange(New Object() {Val(Replace(TxtPurAmount.Text, ",", "")), Val(TxtcarDep.Text), Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text)})

            Dim SqlStr As String
            If BTN_STAT = 1 Then
                Names.Add("DocNo") : Vals.Add(DocNo)
                ' There is one ? per name. DocNo is added last to both lists, so it stays paired
                ' with its own value.
                SqlStr = "INSERT INTO DefCars" & Trim(Brn_NO) & " (" & String.Join(" , ", Names) & ") VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Count)) & ")"
            Else
                Vals.Add(DocNo)
                ' Joining names A and B gives "SET A = ? , B = ? WHERE DocNo = ?". The DocNo
                ' appended to Vals is the last value and fills the WHERE placeholder.
                SqlStr = "UPDATE DefCars" & Trim(Brn_NO) & " SET " & String.Join(" = ? , ", Names) & " = ? WHERE DocNo = ?"
            End If
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            Dim cmd As New OleDbCommand(SqlStr, cn)
            For Each V As Object In Vals
                cmd.Parameters.AddWithValue("?", V)
            Next
            cmd.ExecuteNonQuery()
            cmd.Dispose() : cn.Close()

            ' After an insert the screen starts the next new card with a fresh number. After an
            ' edit, edit mode clears the boxes and rebuilds the list, then the saved card is shown
            ' again so the user stays on it.
            If BTN_STAT = 1 Then
                BtnNew_Click(BtnNew, EventArgs.Empty) : BtnNew.Checked = True
            Else
                Dim EditNo As String = CStr(DocNo)
                BtnEdit_Click(BtnEdit, EventArgs.Empty) : BtnEdit.Checked = True
                CmbDocNo.Text = EditNo
                IMPORTDATA(EditNo)
            End If
        Catch ex As Exception
            Err89(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

End Class
