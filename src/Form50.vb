' Shows a combo list of costcod names (rows with DSECONDRY = 0) and, when one is picked, fills its
' code, address and street details and map URL from costcod. It then loads a note from the
' LandPhotos table in a per-branch Access file. Button1 saves the note back to that file as a
' delete followed by an insert, keyed by TxtLandNo. Printing goes through a preview dialog whose
' page handler filters LandPhotos by the same land number and DataType 1 used when saving.
Imports System.Data.OleDb
Public Class Form50

    ''' <summary>
    ''' Empties the land number, details and note boxes, but leaves TxtPhoto as it is.
    ''' </summary>
    Private Sub Clea_all()
        TxtLandNo.Text = ""
        TxtlandInfo2.Text = ""
        TxtNotes.Text = ""
    End Sub
    Private Sub BtnDbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDbSearch.Click
        ' Any error jumps to L1, which logs it and resumes at L0 to exit, so settings already
        ' applied to Form6 stay in place.
        On Error GoTo L1
        form6list = 5001
        Form6.Visible = True
        Form6.TXTSEARCH.Text = Trim(Cmbland.Text)
        ' Both MDIParent1 and this form's MdiParent are disabled, so the user can work only in
        ' Form6 until something enables them again.
        MDIParent1.Enabled = False
        Form6.CombBrn.SelectedIndex = 0
        Form6.TXTSEARCH.Select()
        Me.MdiParent.Enabled = False
L0:
        Exit Sub
L1:
        ERROR_CODE(Err.Description, "Form29", "Button1_Click", Err.Number, "29-22")
        Resume L0
    End Sub
    Private Sub Form50_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub Form50_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " اشعــارات "

        FILL_Lands_LIST()
        ' Slot 50 of the shared windno array is set to 1 only after the list has been filled.
        windno(50) = 1
    End Sub
    ''' <summary>
    ''' Items are appended without clearing Cmbland first, so each extra call adds the names again.
    ''' </summary>
    Private Sub FILL_Lands_LIST()
        Dim conn As OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim da As OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        Dim dt As New DataTable()

        conn = New OleDbConnection(SqlProviderStr)

        da = New OleDbDataAdapter("SELECT  DCODE1 , DNAME  FROM costcod WHERE DSECONDRY = 0 ", conn)

        dt = New DataTable("CustTbl")
        ' Fill opens the closed connection itself and closes it again when done.
        da.Fill(dt)
        ' A nonzero count counts as True, so an empty result skips the loop.
        If dt.Rows.Count Then
            For i = 0 To dt.Rows.Count - 1
                Me.Cmbland.Items.Add(dt.Rows(i).Item("Dname"))
            Next i
        Else
        End If
        dt.Clear()
        da.Dispose()
        conn.Close()
    End Sub

    Private Sub Cmbland_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbland.SelectedIndexChanged
        ' The lookup runs only for nonblank text; if it is skipped, TxtLandNo keeps its earlier
        ' value and ImportPhotos reloads notes for that value.
        If Trim(Cmbland.Text) <> "" Then Get_Land_Info(Trim(Cmbland.Text))
        TxtNotes.Text = ""
        ImportPhotos(Trim(TxtLandNo.Text))
    End Sub
    ''' <summary>
    ''' Only the first matching row is used, and each nonblank column adds a labelled line. Example:
    ''' if daddress is blank and daddress2 is "X", the text begins with a newline followed by the
    ''' second label and "X".
    ''' </summary>
    Private Sub Get_Land_Info(ByVal LanName As String)
        TxtLandNo.Text = ""
        TxtPhoto.Text = ""
        TxtlandInfo2.Text = ""

        Dim landinfo As String = ""
        Dim landinfo2 As String = ""
        Dim conn As OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim da As OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        Dim dt As New DataTable()

        conn = New OleDbConnection(SqlProviderStr)

        da = New OleDbDataAdapter("SELECT dcode1 , daddress , daddress2 , dphone , dphone2 , dtelx , dtelother , email , PhotoPath , StreetName , MapURL  FROM costcod WHERE dname = ? and DSECONDRY = 0 ", conn)
        ' OleDb fills ? placeholders by position, here with the trimmed combo text.
        da.SelectCommand.Parameters.AddWithValue("?", Trim(Cmbland.Text))

        dt = New DataTable("CustTbl")
        da.Fill(dt)
        If dt.Rows.Count Then
            If Trim(dt.Rows(0).Item("dcode1").ToString) <> "" Then TxtLandNo.Text = CStr(dt.Rows(0).Item("dcode1"))
            If Trim(dt.Rows(0).Item("daddress").ToString) <> "" Then landinfo = " المدينة " & CStr(dt.Rows(0).Item("daddress"))
            If Trim(dt.Rows(0).Item("daddress2").ToString) <> "" Then landinfo = landinfo & vbNewLine & " الحي " & CStr(dt.Rows(0).Item("daddress2"))
            If Trim(dt.Rows(0).Item("dphone").ToString) <> "" Then landinfo = landinfo & vbNewLine & " شمالا " & CStr(dt.Rows(0).Item("dphone"))
            If Trim(dt.Rows(0).Item("dphone2").ToString) <> "" Then landinfo = landinfo & vbNewLine & " جنوبا " & CStr(dt.Rows(0).Item("dphone2"))
            If Trim(dt.Rows(0).Item("dtelx").ToString) <> "" Then landinfo = landinfo & vbNewLine & " شرقا " & CStr(dt.Rows(0).Item("dtelx"))
            If Trim(dt.Rows(0).Item("dtelother").ToString) <> "" Then landinfo = landinfo & vbNewLine & " غربا " & CStr(dt.Rows(0).Item("dtelother"))

            ' The map URL goes into TxtPhoto, and Button2 opens it from there.
            If Trim(dt.Rows(0).Item("MapURL").ToString) <> "" Then TxtPhoto.Text = CStr(dt.Rows(0).Item("MapURL"))
            If Trim(dt.Rows(0).Item("StreetName").ToString) <> "" Then landinfo = landinfo & vbNewLine & " الشارع " & CStr(dt.Rows(0).Item("StreetName"))

            Me.TxtlandInfo2.Text = landinfo
        End If
        dt.Clear()
        da.Dispose()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Reads every LandPhotos row for the land number from the .MDB named after DATA_PATH and
    ''' Brn_NO. TxtNotes ends up holding the last nonblank PhotoNotes, so notes "a", "", "b" give
    ''' "b", and no match leaves it as it was.
    ''' </summary>
    Private Sub ImportPhotos(ByVal ILandno As String)
        Dim PhotosAdapter As OleDbDataAdapter
        Dim PhotosConnection As OleDbConnection

        Dim MaindataSet As DataSet
        Dim dtbs As DataTableCollection

        Dim MyBindingSource As New BindingSource
        PhotosConnection = New System.Data.OleDb.OleDbConnection()
        PhotosConnection.ConnectionString = "PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & DATA_PATH & "\LandPhotos" & Brn_NO & ".MDB"
        MaindataSet = New DataSet
        dtbs = MaindataSet.Tables
        PhotosAdapter = New OleDb.OleDbDataAdapter(" Select * from LandPhotos Where LandNo = ?  ", PhotosConnection)
        PhotosAdapter.SelectCommand.Parameters.AddWithValue("?", ILandno)
        PhotosAdapter.Fill(MaindataSet, "itms")
        If MaindataSet.Tables(0).Rows.Count > 0 Then
            For x = 0 To MaindataSet.Tables(0).Rows.Count - 1
                If Trim(MaindataSet.Tables(0).Rows(x).Item("PhotoNotes").ToString) <> "" Then

                    TxtNotes.Text = MaindataSet.Tables(0).Rows(x).Item("PhotoNotes").ToString
                End If
            Next
        End If

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any DataType 1 rows for this land are deleted before the new note row is inserted, so
        ' saving replaces them. Single quotes are doubled to keep the SQL literals intact, e.g.
        ' O'Hara becomes O''Hara.
        GeneralOleDbCommand("delete * from LandPhotos where DataType = 1 And LandNo = '" & Replace(Trim(TxtLandNo.Text), "'", "''") & "'", 0, "LandPhotos", Brn_NO)
        GeneralOleDbCommand("Insert Into LandPhotos (DataType ,  LandNo , PhotoNotes ) values ('1' , '" & Replace(Trim(TxtLandNo.Text), "'", "''") & "' , '" & Replace(Trim(TxtNotes.Text), "'", "''") & "'  )", 0, "LandPhotos", Brn_NO)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A blank URL opens nothing.
        If Trim(Me.TxtPhoto.Text) <> "" Then ShowUrl(Trim(Me.TxtPhoto.Text))
    End Sub

    ''' <summary>
    ''' The filter matches the land number and DataType 1 rows written by Button1.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        '''''''''''''''''''''''''''''''''''''''''''''''' printing options ''''''''''''''''''''''
        g_pdocCoreSample_PrintPage("PDes5001", "PDes", "LandPhotos", "LandPhotos", "LandNo =  '" & Replace(Trim(TxtLandNo.Text), "'", "''") & "' And DataType = 1 ", e)

    End Sub
    Private Sub btnPreview()
        ' An error while sizing jumps to L1, which logs it and resumes at L0, so the dialog is
        ' still shown. After the dialog closes, the shared mn and page_no are reset to 0 and 1.
        On Error GoTo L1
        ppdCoreSample.Width = 800
        ppdCoreSample.Height = 600
        CType(ppdCoreSample, Form).WindowState = FormWindowState.Maximized
L0:     ppdCoreSample.ShowDialog()
        mn = 0
        page_no = 1
        Exit Sub
L1:     ERROR_CODE(Err.Description, "Form2", "btnPreview", Err.Number, "02-24")
        Resume L0
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        btnPreview()
    End Sub

End Class
