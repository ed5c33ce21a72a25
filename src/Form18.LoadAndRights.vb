' Sets up a form built around the DesIvt grid and limits its buttons by the current user's stored
' rights. On load it applies the shared form and grid designs, styles the grid headers, hides and
' locks controls, wires focus handlers and may rescale the form. It then calls F18Validty, which
' reads one UserValdty row and only ever disables buttons, so it has to run after any setup that
' turns them on. On close the form closes FORM, FORMT and FORMC and calls HomePageShow. Each
' method reports exceptions through ERROR_CODE with the error text, the form and method name, the
' error number and the tail of the stack trace.
#Region "Imports"
Imports System
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Font
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports VB = Microsoft.VisualBasic
Imports System.Reflection
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms
#End Region

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    Private Sub Form79_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' These three are closed before HomePageShow, so if any Close throws, the home page is
            ' not shown and the handler falls to ERROR_CODE.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            '________
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The last argument is the part of the trace text that follows its final letter "e".
            ERROR_CODE("'" & VB.Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", VB.Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        End Try
    End Sub

    Private Sub Ftree_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            msges()
            GForm_DESIGN("DesIvt", "DesIvt", Me, 1)
            '==========================================
            GDataGV_PREPARE("DesIvt", "DesIvt", Me, DGV1, "تجهيز شبكة جرد البضاعة", "102")
            '==========================================
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' With header visual styles on, WinForms ignores custom header colours, so this must
            ' be False for the light blue below to appear.
            DGV1.EnableHeadersVisualStyles = False
            ' Define the background color of column header.
            Dim columnHeaderCellStyle102 As New DataGridViewCellStyle()
            ' One style object is shared by every column header, so changing it later changes all
            ' headers together.
            columnHeaderCellStyle102.BackColor = Color.LightBlue
            For X01 = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(X01).HeaderCell.Style = columnHeaderCellStyle102
            Next
            '==========================================
            c1_18_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesIvt.Mdb", "DesIvt")
            '==========================================
            C1.Visible = False
            ' Delete and Save start off on every load, whatever the user's rights allow, because
            ' F18Validty can only disable buttons.
            If BtnDelete.Enabled Then BtnDelete.Enabled = False
            If BtnSave.Enabled Then BtnSave.Enabled = False
            LOCK_OBJECTS()
            '----------
            CombNo.Visible = False
            '----------
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 1801
            form27list = 18
            windno(18) = 1
            Me.KeyPreview = True 'using key board 
            ButonsSize()
            CombNoCopy01.Visible = False
            '===================================================================================
            Dim stxtGrid As String = ""
            ' Only MaskedTextBoxes that sit directly inside a GroupBox placed directly on the form
            ' get the GotFocus handler. Boxes nested deeper, or placed outside any GroupBox, are
            ' not wired.
            For Each ctl As Control In Me.Controls
                If TypeOf (ctl) Is GroupBox Then
                    For Each ctl1 As Control In ctl.Controls
                        If TypeOf (ctl1) Is MaskedTextBox Then
                            AddHandler ctl1.GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next
            ' When ScreenFit is set, the form is rescaled from a 1024 by 768 base.
            If ScreenFit Then
                Dim RsScr As New FormResizer
                RsScr.ResizeForm(Me, 1024, 768)
            End If
            ' The rights check runs after the buttons are set up, so a right that is stored as
            ' False ends with its button disabled.
            F18Validty()
            CheckChange()
            Me.Cursor = Cursors.Arrow
            C1.Visible = False
            CmbCurrency.Visible = False
            '==========================
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            '========================== From Moveresize
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & VB.Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", VB.Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        End Try
    End Sub

    Private Sub F18Validty()
        Try
            Dim ConV01 As New OleDbConnection
            Dim DataAdapterV01 As New OleDbDataAdapter
            Dim CustTBLV01 As New DataTable
            ConV01 = New OleDbConnection(SqlProviderStr)
            ' OleDb matches "?" markers by position, not by name, so the four values below must be
            ' added in this same order.
            DataAdapterV01 = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", ConV01)
            DataAdapterV01.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            DataAdapterV01.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            DataAdapterV01.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            DataAdapterV01.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            CustTBLV01 = New DataTable("CustTbl")
            DataAdapterV01.Fill(CustTBLV01)
            ' When no row matches, the V18 flags and the buttons keep whatever state they had
            ' before this call. When rows do match, only the first is read.
            If CustTBLV01.Rows.Count > 0 Then
                'V18New
                If Not Trim(CustTBLV01.Rows(0).Item("Chk091").ToString) = "" Then
                    ' A blank rights column is skipped, so that flag keeps its earlier value
                    ' instead of being overwritten.
                    V18New = CustTBLV01.Rows(0).Item("Chk091")
                End If
                'V18Edit
                If Not Trim(CustTBLV01.Rows(0).Item("Chk092").ToString) = "" Then
                    V18Edit = CustTBLV01.Rows(0).Item("Chk092")
                End If
                'V18Del
                If Not Trim(CustTBLV01.Rows(0).Item("Chk093").ToString) = "" Then
                    V18Del = CustTBLV01.Rows(0).Item("Chk093")
                End If
                'V18Rev
                If Not Trim(CustTBLV01.Rows(0).Item("Chk094").ToString) = "" Then
                    V18Rev = CustTBLV01.Rows(0).Item("Chk094")
                End If
                'V18Sav
                If Not Trim(CustTBLV01.Rows(0).Item("Chk095").ToString) = "" Then
                    V18Sav = CustTBLV01.Rows(0).Item("Chk095")
                End If
                'V18Prt
                If Not Trim(CustTBLV01.Rows(0).Item("Chk096").ToString) = "" Then
                    V18Prt = CustTBLV01.Rows(0).Item("Chk096")
                End If
                ' A False flag disables its button, but a True flag never re-enables one. Stored
                ' rights can therefore only narrow what the load step left enabled.
                If V18New = False Then
                    BtnNew.Enabled = False
                End If

                If V18Edit = False Then
                    BtnEdit.Enabled = False
                End If

                If V18Del = False Then
                    BtnDelete.Enabled = False
                End If

                If V18Rev = False Then
                    BtnReview.Enabled = False
                End If
                If V18Sav = False Then
                    BtnSave.Enabled = False
                End If
                If V18Prt = False Then
                    Btnprint.Enabled = False
                End If
            End If
            ' These clean-up calls run only on success. On an exception the catch block below
            ' handles the error instead.
            CustTBLV01.Clear()
            DataAdapterV01.Dispose()
            ConV01.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V18New = False : V18Edit = False : V18Del = False
            V18Rev = False : V18Sav = False : V18Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & VB.Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", VB.Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        End Try
    End Sub

End Class
