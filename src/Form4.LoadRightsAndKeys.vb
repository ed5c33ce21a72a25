' Prepares Form4's daily-entries screen when it opens, applies the current user's rights to its
' six toolbar buttons, and maps keys to those buttons' actions. Ftree_Load lays out the form and
' grid, fills c1_MaxLen through DGV_Coln_MaxLen, and then calls F04Validty, which loads the V04
' flags from UserValdty. The V04 flags then drive three places: the startup disabling, the
' EnabledChanged handler that disables any button again when its flag is False, and the
' function-key handler that runs an action only when its flag allows it. With Option Strict Off,
' members of sender and Object variables are bound at run time. Every method reports its
' exceptions through ERROR_CODE and carries on.
Option Strict Off
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.Math
Imports MoveResizeControl.controlHandler
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the FORM, FORMT and FORMC forms and returns to the home page. If one Close throws,
    ''' the later closes and HomePageShow are skipped.
    ''' </summary>
    Private Sub FJVC_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            Call HomePageShow()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: layout and grid come first, then locking and hiding, then the rights
    ''' check, and last the control handler binding.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call msges()

        Call GForm_DESIGN("DSJVC", "DSJVC", Me, 1)

        ' The grid is prepared for task "102", the same task DGV_Coln_MaxLen reads its column
        ' lengths for.
        Call GDataGV_PREPARE("DSJVC", "DSJVC", Me, DGV1, "تجهيز شبكة القيود اليومية", "102")
        Call DGV_Coln_MaxLen()
        C1.Visible = False
        CmbCurrency.Visible = False

        ' Delete and Save start disabled. The rights logic only ever disables buttons, so some
        ' other code has to enable these two later.
        If BtnDelete.Enabled = True Then
            BtnDelete.Enabled = False
        End If

        If BtnSave.Enabled = True Then
            BtnSave.Enabled = False
        End If

        Call LOCK_OBJECTS()

        CombNo.Visible = False
        BDN.Visible = False
        BUP.Visible = False
        BtnSearch.Visible = False
        BtnImpData.Visible = False
        Call PrepareDGVPopMenu(0)

        form6list = 6
        form15list = 401
        form27list = 4
        windno(4) = 1
        KeyPreview = True
        Call ButonsSize()

        ' Fills CmbCurrency while it is hidden. Its visibility is set again at the end of the
        ' load.
        Call curr_items(CmbCurrency)
        CombNoCopy01.Visible = False

        Dim articlefilter As String = ""
        ' Only MaskedTextBoxes that sit directly inside a top-level GroupBox get the
        ' select-all-on-focus handler. Boxes nested deeper, or placed directly on the form, do not
        ' get it.
        For Each cntrl As Control In Me.Controls
            If TypeOf cntrl Is GroupBox Then
                For Each ctrl3 As Control In cntrl.Controls
                    If TypeOf ctrl3 Is MaskedTextBox Then
                        AddHandler ctrl3.GotFocus, AddressOf txtTextChanged
                    End If
                Next
            End If
        Next

        ' When ScreenFit is set, the form is scaled from a 1024x768 design size.
        If ScreenFit Then
            Dim formresizer4 As New FormResizer

            formresizer4.ResizeForm(Me, 1024, 768)
        End If

        ' Rights are applied after LOCK_OBJECTS and the other setup calls, so any button those
        ' calls enabled gets disabled again when its flag is False.
        F04Validty()
        CheckChange()

        worker = New MoveResizeControl.controlHandler
        worker.bindControls()
        worker.deselectAll()
        ' C1 and CmbCurrency are hidden again here, so they end up hidden whatever the calls in
        ' between did.
        C1.Visible = False
        CmbCurrency.Visible = False

    End Sub

    ''' <summary>
    ''' Reads one UserValdty row for the current user, location type, location code and branch. Its
    ''' Chk027 to Chk032 columns become the New, Edit, Delete, Review, Save and Print flags.
    ''' </summary>
    Private Sub F04Validty()
        Try
            Dim CONN4VALV As OleDbConnection = Nothing
            Dim DACVi As OleDbDataAdapter = Nothing
            Dim DATAVi As DataTable = Nothing

            CONN4VALV = New OleDbConnection(SqlProviderStr)
            ' OleDb binds the "?" placeholders by position, not by name. The AddWithValue calls
            ' must stay in the same order as the placeholders.
            DACVi = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", CONN4VALV)
            DACVi.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            DACVi.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            DACVi.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            DACVi.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            DATAVi = New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it again after reading.
            DACVi.Fill(DATAVi)

            ' With no matching row, every V04 flag keeps its earlier value and no button is
            ' touched.
            If DATAVi.Rows.Count > 0 Then
                ' An empty or null column leaves its flag unchanged, and only the first matching
                ' row is read.
                If Not Trim(DATAVi.Rows(0).Item("Chk027").ToString) = "" Then
                    V04New = DATAVi.Rows(0).Item("Chk027")
                End If
                If Not Trim(DATAVi.Rows(0).Item("Chk028").ToString) = "" Then
                    V04Edit = DATAVi.Rows(0).Item("Chk028")
                End If

                If Not Trim(DATAVi.Rows(0).Item("Chk029").ToString) = "" Then
                    V04Del = DATAVi.Rows(0).Item("Chk029")
                End If

                If Not Trim(DATAVi.Rows(0).Item("Chk030").ToString) = "" Then
                    V04Rev = DATAVi.Rows(0).Item("Chk030")
                End If
                If Not Trim(DATAVi.Rows(0).Item("Chk031").ToString) = "" Then
                    V04Sav = DATAVi.Rows(0).Item("Chk031")
                End If
                If Not Trim(DATAVi.Rows(0).Item("Chk032").ToString) = "" Then
                    V04Prt = DATAVi.Rows(0).Item("Chk032")
                End If

                ' A False flag disables its button. A True flag never re-enables one.
                If V04New = False Then
                    BtnNew.Enabled = False
                End If
                If V04Edit = False Then
                    BtnEdit.Enabled = False
                End If
                If V04Del = False Then
                    BtnDelete.Enabled = False
                End If

                If V04Rev = False Then
                    BtnReview.Enabled = False
                End If

                If V04Sav = False Then
                    BtnSave.Enabled = False
                End If

                If V04Prt = False Then
                    Btnprint.Enabled = False
                End If
            End If


            DATAVi.Clear()
            DACVi.Dispose()
            CONN4VALV.Close()

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps rights in force whenever code re-enables one of the six buttons. Setting Enabled to
    ''' False on a button that is already disabled raises no new event, so this handler cannot loop.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, Btnprint.EnabledChanged, BtnSave.EnabledChanged, BtnReview.EnabledChanged, BtnDelete.EnabledChanged, BtnEdit.EnabledChanged
        Try
            ' sender.name is resolved at run time. The comparison is case-sensitive, so "Btnprint"
            ' must match the control name exactly.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V04New = False Then
                        BtnNew.Enabled = False
                    End If

                Case "BtnEdit"
                    If V04Edit = False Then
                        BtnEdit.Enabled = False
                    End If

                Case "BtnDelete"
                    If V04Del = False Then
                        BtnDelete.Enabled = False
                    End If

                Case "BtnReview"
                    If V04Rev = False Then
                        BtnReview.Enabled = False
                    End If

                Case "BtnSave"
                    If V04Sav = False Then
                        BtnSave.Enabled = False
                    End If

                Case "Btnprint"
                    If V04Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Works because Ftree_Load sets KeyPreview, so the form sees keys before the focused control
    ''' does. Enter moves focus forward through tab stops, including nested controls, and wraps at
    ''' the end.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim o As Control = DirectCast(sender, Control)
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F4 Then
                ' F4 to F10 run New, Edit, Delete, Review, Save and Print only when the matching
                ' flag is True. Each also clears the grid's current cell and hides C1.
                If V04New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If

            ElseIf e.KeyCode = Keys.F6 Then
                If V04Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If

            ElseIf e.KeyCode = Keys.F7 Then
                If V04Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    ' Delete is marked Checked only while its click handler runs, then cleared.
                    ' The other actions leave their button Checked.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If

            ElseIf e.KeyCode = Keys.F8 Then
                If V04Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If

            ElseIf e.KeyCode = Keys.F9 Then
                If V04Sav = True Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly instead of going through a Save button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If


            ElseIf e.KeyCode = Keys.F10 Then
                If V04Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If

            ElseIf e.KeyCode = Keys.F11 Then
                ' F11 exits without any rights check.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False

            End If
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Selects all the text when a MaskedTextBox gets focus. Declaring the variable as Object makes
    ''' Selectall bind at run time. If sender is not a MaskedTextBox, DirectCast throws and the
    ''' error is reported.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim ctrls As Object = DirectCast(sender, MaskedTextBox)
            ctrls.Selectall()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows FORM as an MDI child of this form in normal window state. If this form is not an MDI
    ''' container, the assignment throws and the error is reported.
    ''' </summary>
    Private Sub LOAD_SEARCH()
        Try
            FORM.MdiParent = Me
            FORM.WindowState = FormWindowState.Normal
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Appends a MAXLEN value to c1_MaxLen for each task-102 row, in DNum order. A row is skipped
    ''' when its FIELD or MAXLEN is empty. Positions in the list therefore follow the kept rows, not
    ''' the FIELD numbers. For example, rows with DNum 1, 2, 3 and MAXLEN 10, empty, 20 give the
    ''' list [10, 20], so row 3's length sits at index 1.
    ''' </summary>
    Private Sub DGV_Coln_MaxLen()
        Try
            Dim xc As Integer = 0
            Dim Conn As OleDbConnection = Nothing
            Dim Dac2 As OleDbDataAdapter = Nothing
            Dim Data2 As DataTable = Nothing

            Conn = New OleDbConnection(SqlProviderStr)
            Dac2 = New OleDbDataAdapter("SELECT * FROM DSJVC WHERE TASK = '102' ORDER BY DNum ASC", Conn)
            Data2 = New DataTable("Cust401bl")
            Dac2.Fill(Data2)
            If Data2.Rows.Count > 0 Then
                For i As Integer = 0 To Data2.Rows.Count - 1
                    If Not Trim(Data2.Rows(i).Item("FIELD").ToString) = "" Then
                        xc = Val(Data2.Rows(i).Item("FIELD").ToString)
                        If Not Trim(Data2.Rows(i).Item("MAXLEN").ToString) = "" Then
                            ' The list is appended to and never cleared here. Calling this method
                            ' again adds the same lengths a second time.
                            c1_MaxLen.Add(Data2.Rows(i).Item("MAXLEN"))
                        End If
                    End If
                Next
            End If
            Data2.Clear()
            Dac2.Dispose()
            Conn.Close()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
