Imports System.Data.OleDb

''' <summary>
''' Administrative control (menu "الرقابة الاداريه"): the voucher lines of the branch (VOU table)
''' that a user entered between two entry dates (U_DATE_A), with who entered and last edited
''' them, for the manager's review. The first user entry, "all users", lists every user.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' With LANG = 1 the labels switch to English and the layout to left-to-right. Any other value
    ''' keeps the designer texts and layout.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                Lbl1.Text = "User"
                Lbl2.Text = "From"
                Lbl3.Text = "To"
                BtnShow.Text = "Show"
                BtnExit.Text = "Exit"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
            End If
            CmbUser.Items.Clear()
            ' "All users" must stay at index 0, because BtnShow_Click treats SelectedIndex 0 as no
            ' user filter.
            CmbUser.Items.Add(If(LANG = 0, "كل المستخدمين", "All users"))
            Dim Cn As New OleDbConnection(SqlProviderStr)
            ' The user list is every distinct non-null USERNAME found in the branch's voucher
            ' table. Fill opens and closes the connection itself.
            Dim Da As New OleDbDataAdapter("SELECT DISTINCT USERNAME FROM VOU" & Brn_NO & " WHERE USERNAME IS NOT NULL ORDER BY USERNAME ", Cn)
            Dim Dt As New DataTable("CustTbl")
            Da.Fill(Dt)
            Da.Dispose()
            Cn.Close()
            For I As Integer = 0 To Dt.Rows.Count - 1
                ' Names that are blank after trimming are skipped, so the list holds only real
                ' user names after entry 0.
                If Trim(Dt.Rows(I).Item("USERNAME").ToString) <> "" Then CmbUser.Items.Add(Trim(Dt.Rows(I).Item("USERNAME").ToString))
            Next
            ' The screen starts with all users and today as both dates.
            CmbUser.SelectedIndex = 0
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing the screen brings back the home page.
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click
        Try
            ' Both dates must parse, because both always go into the query.
            If IsDate(MskFrom.Text) = False Or IsDate(MskTo.Text) = False Then
                MsgBox(" التاكد من قيم التاريخ * .. Check the date values ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Both ends of the entry-date range are included. The 14 selected columns are shown by
            ' position in the grid below.
            Dim SSql As String = "SELECT U_DATE_A , U_TIME_A , USERNAME , DoctypeName , ONUMBER , FDATE , FCODE , FNAME , TCODE , TNAME , AMOUNT , REMARK , U_DATE_E , U_TIME_E FROM VOU" & Brn_NO & " WHERE U_DATE_A >= ? And U_DATE_A <= ? "
            ' The user condition is added only for a real user. Its value is added at the matching
            ' position after the two dates.
            If CmbUser.SelectedIndex > 0 Then SSql = SSql & " And USERNAME = ? "
            SSql = SSql & " ORDER BY U_DATE_A ASC , U_TIME_A ASC , ONUMBER ASC "
            Dim Cn As New OleDbConnection(SqlProviderStr)
            Dim Da As New OleDbDataAdapter(SSql, Cn)
            ' The values are added in the order of the ? marks: from, to, then the user when
            ' chosen.
            Da.SelectCommand.Parameters.AddWithValue("?", DateValue(MskFrom.Text))
            Da.SelectCommand.Parameters.AddWithValue("?", DateValue(MskTo.Text))
            If CmbUser.SelectedIndex > 0 Then Da.SelectCommand.Parameters.AddWithValue("?", Trim(CmbUser.Text))
            Dim Dt As New DataTable("CustTbl")
            Da.Fill(Dt)
            Da.Dispose()
            Cn.Close()

            Dim THeads() As String
            If LANG = 0 Then
                THeads = New String() {"تاريخ الادخال", "وقت الادخال", "المستخدم", "المستند", "رقم المستند", "تاريخ المستند", "رقم الحساب المدين", "الحساب المدين", "رقم الحساب الدائن", "الحساب الدائن", "المبلغ", "البيان", "تاريخ التعديل", "وقت التعديل"}
            Else
                THeads = New String() {"Entry date", "Entry time", "User", "Document", "Doc. No.", "Doc. date", "Debit acc. No.", "Debit account", "Credit acc. No.", "Credit account", "Amount", "Remark", "Edit date", "Edit time"}
            End If
            ' The grid's columns are rebuilt on every run. The 14 headings match the 14 selected
            ' columns by position, and sorting is turned off.
            DGV1.Columns.Clear()
            DGV1.ColumnCount = THeads.Length
            For I As Integer = 0 To THeads.Length - 1
                DGV1.Columns(I).HeaderText = THeads(I)
                DGV1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Rows are copied cell by cell rather than bound, so each column can be formatted on
            ' its own.
            For I As Integer = 0 To Dt.Rows.Count - 1
                Dim TVals(THeads.Length - 1) As Object
                For K As Integer = 0 To THeads.Length - 1
                    Dim TVal As Object = Dt.Rows(I).Item(K)
                    If TypeOf TVal Is Date Then
                        ' Date values in columns 1 and 13 (entry time and edit time) are shown as
                        ' times, and every other date as a short date. Any other value, including
                        ' a null, is shown as its text.
                        TVals(K) = If(K = 1 Or K = 13, CDate(TVal).ToLongTimeString, CDate(TVal).ToShortDateString)
                    Else
                        TVals(K) = TVal.ToString
                    End If
                Next
                DGV1.Rows.Add(TVals)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
