' Edits the program's folder settings, which are held in the "path" table reached through the
' global SqlProviderStr connection. On load, IMPORT_DATA fills the boxes from the first row of
' that table, or from default folders under the startup path when the table is empty. The boxes
' can then be changed by the browse buttons, by Button4's local defaults, or by Button3, which
' copies the settings from a Path.Mdb on a network folder. BTNOK checks three required folders and
' writes every box back to the table. Closing the form by any route calls HomePageShow.
Imports System.IO
Imports ADODB
Public Class Apppath


    ''' <summary>
    ''' The box is set only when the dialog returns OK. On Cancel it keeps its value, and
    ''' FBD1 is shared by all eight browse buttons.
    ''' </summary>
    Private Sub BTN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN1.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then TXT1.Text = FBD1.SelectedPath

        Exit Sub
er:
        ' Any error raised while the dialog is open lands here, and the sub ends without showing a
        ' message or changing the box.
        Dim x As String = ErrorProvider1.GetHashCode

    End Sub

    Private Sub BTN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN2.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then TXT2.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub

    Private Sub BTN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN3.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then TXT3.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub

    Private Sub BTN4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN4.Click
        ' TXT4 has no browse dialog, so it is filled only by IMPORT_DATA, Button3 or Button4.
        Exit Sub
    End Sub

    Private Sub BTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNOK.Click
        ' Only the data, design and temp folders (TXT1, TXT2, Txt5) must exist before saving; the
        ' other boxes are saved without any check. The first missing folder shows a critical
        ' message and stops the save before the database is opened.
        If Directory.Exists(TXT1.Text) = False Then
            MsgBox("واحد اواكثر من المجلدات الاساسيه مطلوب" & vbCrLf & "مجلد البيانات", MsgBoxStyle.Critical, "رساله تنبيه")
            Exit Sub
        End If
        If Directory.Exists(TXT2.Text) = False Then
            MsgBox("واحد اواكثر من المجلدات الاساسيه مطلوب" & vbCrLf & "مجلد التصميم", MsgBoxStyle.Critical, "رساله تنبيه")
            Exit Sub
        End If
        If Directory.Exists(Txt5.Text) = False Then
            MsgBox("واحد اواكثر من المجلدات الاساسيه مطلوب" & vbCrLf & "مجلد المؤقت", MsgBoxStyle.Critical, "رساله تنبيه")
            Exit Sub
        End If

        Dim TEM As Integer
        Dim mSQLCON As New ADODB.Connection
        Dim mReco As New ADODB.Recordset

        mSQLCON.Open(SqlProviderStr) 'DATA BASE PROVUDER    
        ' A keyset cursor with pessimistic locking gives an updatable recordset, so the field
        ' assignments below can be written back with Update.
        mReco.Open("SELECT * from path", mSQLCON, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        With mReco
            ' When BOF and EOF are both true the table is empty, so a new row is added and the
            ' global path variables are set at once from the boxes. When a row exists, the globals
            ' keep their old values and only the first row's fields change, which is why the
            ' restart prompt follows.
            If .BOF And .EOF Then
                .AddNew()
                DATA_PATH = Trim(TXT1.Text)
                DES_PATH = Trim(TXT2.Text)
                PHOTO_PATH = Trim(TXT3.Text)
                shear_PHOTO = Trim(TXT4.Text)
                temp_path = Trim(Txt5.Text)
                BAK_PATH = Trim(Txt6.Text)
                UPDATE_PATH = Trim(Txt7.Text)

            End If
            ' These assignments run in both cases, so they go to the row just added or to the
            ' current first row. Each value is trimmed, the same way IMPORT_DATA trims it when
            ' reading.
            .Fields("datapath").Value = Trim(TXT1.Text)
            .Fields("despath").Value = Trim(TXT2.Text)
            .Fields("shearpath").Value = Trim(TXT4.Text)
            .Fields("PHOTOPATH").Value = Trim(TXT3.Text)
            .Fields("tempPATH").Value = Trim(Txt5.Text)
            .Fields("bakPATH").Value = Trim(Txt6.Text)
            .Fields("UpdatePATH").Value = Trim(Txt7.Text)
            .Fields("XlsExpPath").Value = Trim(Txt8.Text)

            .Update()
            .Close()
        End With

        mSQLCON.Close()


        TEM = MsgBox("لاتمام عملية تغيير المسارات يتوجي اعادة تشغيل البرنامج" & vbCrLf & "هل تريد اغلاق البرنامج الان ", MsgBoxStyle.YesNo, "رسالة تنبيه")
        ' Yes ends the whole process with End. Any other answer only closes this form, which
        ' raises FormClosed and returns to the home page.
        If TEM = vbYes Then
            End
        End If
        Me.Close()

    End Sub
    Private Sub IMPORT_DATA()

        Dim mSQLCON As New ADODB.Connection
        Dim mReco As New ADODB.Recordset

        mSQLCON.Open(SqlProviderStr) 'DATA BASE PROVUDER    
        mReco.Open("SELECT * from path", mSQLCON, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        With mReco
            ' With no saved row, default folders under the startup path are offered and TXT4 keeps
            ' whatever it held. The Excel export box defaults to the same Bak folder as the backup
            ' box.
            If .BOF And .EOF Then
                TXT1.Text = Application.StartupPath & "\DATA"
                TXT2.Text = Application.StartupPath & "\DES"
                TXT3.Text = Application.StartupPath & "\PHOTO"
                Txt5.Text = Application.StartupPath & "\Temp"
                Txt6.Text = Application.StartupPath & "\Bak"
                Txt7.Text = Application.StartupPath & "\Update"
                Txt8.Text = Application.StartupPath & "\Bak"
            Else
                ' Only the first row is read; ToString turns each field value into text before
                ' Trim, and the recordset and connection are closed before the form is shown.
                .MoveFirst()
                TXT1.Text = Trim(.Fields("datapath").Value.ToString)
                TXT2.Text = Trim(.Fields("despath").Value.ToString)
                TXT3.Text = Trim(.Fields("PHOTOPATH").Value.ToString)
                TXT4.Text = Trim(.Fields("shearpath").Value.ToString)
                Txt5.Text = Trim(.Fields("temppath").Value.ToString)
                Txt6.Text = Trim(.Fields("BakPath").Value.ToString)
                Txt7.Text = Trim(.Fields("UpdatePath").Value.ToString)
                Txt8.Text = Trim(.Fields("XlsExpPath").Value.ToString)
            End If
            .Close()
        End With
        mSQLCON.Close()
    End Sub

    Private Sub path_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        HomePageShow()
    End Sub

    Private Sub path_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The boxes are filled before EngDes runs, so the English layout is applied to an already
        ' populated form.
        IMPORT_DATA()
        EngDes()
    End Sub

    Private Sub BTNNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNNO.Click

        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A new dialog is created on each click so that the root folder changed by
        ' GetNetworkFolders does not carry over to FBD1, which the local browse buttons share.
        Dim BrowseForFolder As New FolderBrowserDialog
        ' Cancel returns "", which clears the network box, and Button3 then does nothing.
        TxtNetworkPath.Text = GetNetworkFolders(BrowseForFolder)
    End Sub


    ''' <summary>
    ''' Obtein an UNC path chosen by user at FolderBrowser Dialog
    ''' </summary>
    ''' <param name="oFolderBrowserDialog"></param>
    ''' <returns>User´s UNC path if OK or "" if cancel</returns>
    ''' <remarks></remarks>
    Public Shared Function GetNetworkFolders(ByVal oFolderBrowserDialog As FolderBrowserDialog) As String
        Dim fieldInfo As System.Reflection.FieldInfo
        Dim myType As System.Type = oFolderBrowserDialog.GetType
        ' The root folder is written into the dialog's private "rootFolder" field by reflection,
        ' so browsing starts at that root and the tree shows only what lies under it.
        fieldInfo = myType.GetField("rootFolder", Reflection.BindingFlags.NonPublic + Reflection.BindingFlags.Instance)
        ' 18 is the network neighborhood root folder
        fieldInfo.SetValue(oFolderBrowserDialog, CType(18, Environment.SpecialFolder))
        If oFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            Return oFolderBrowserDialog.SelectedPath
        Else
            Return ""
        End If
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Both a non-empty network folder and a Path.Mdb file inside it are required; otherwise
        ' the click returns without changing any box.
        If Trim(TxtNetworkPath.Text) = "" Then
            Return
        End If
        ' Network Data 
        If IO.File.Exists(Trim(TxtNetworkPath.Text) & "\Path.Mdb") = False Then
            Return
        End If
        Dim mPath As String = ""
        ' Each setting is read from the network Path.Mdb, and only its last path segment is kept
        ' and put under the network folder. For example, a stored "C:\Prog\DATA" with network
        ' folder "\\srv\Prog" becomes "\\srv\Prog\DATA". A stored value ending in "\" gives an
        ' empty segment, leaving just the network folder followed by "\".
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select DataPath From Path", "DataPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        TXT1.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select DesPath From Path", "DesPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        TXT2.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select PhotoPath From Path", "PhotoPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        TXT3.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select shearpath From Path", "shearpath")
        ' The shear entry is put under the photo folder just written to TXT3, not under the
        ' network root. A stored "C:\Prog\Photo\Shear_Photo.Bmp" becomes
        ' "\\srv\Prog\Photo\Shear_Photo.Bmp".
        mPath = Trim(TXT3.Text) & "\" & Path.GetFileName(mPath)
        TXT4.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select TempPath From Path", "TempPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        Txt5.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select BakPath From Path", "BakPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        Txt6.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select UpdatePath From Path", "UpdatePath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        Txt7.Text = mPath
        mPath = ""
        mPath = GetGeneralString(Trim(TxtNetworkPath.Text) & "\Path.Mdb", "Path", "Select XlsExpPath From Path", "XlsExpPath")
        mPath = Trim(TxtNetworkPath.Text) & "\" & Path.GetFileName(mPath)
        Txt8.Text = mPath
        mPath = ""

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Each box gets its folder under the startup path only if that folder exists on disk;
        ' otherwise it is emptied, so a later save stops at the first required box left empty.
        If System.IO.Directory.Exists(Application.StartupPath & "\Data") Then
            TXT1.Text = Application.StartupPath & "\Data"
        Else
            TXT1.Text = ""
        End If

        If System.IO.Directory.Exists(Application.StartupPath & "\Des") Then
            TXT2.Text = Application.StartupPath & "\Des"
        Else
            TXT2.Text = ""
        End If

        If System.IO.Directory.Exists(Application.StartupPath & "\Photo") Then
            TXT3.Text = Application.StartupPath & "\Photo"
        Else
            TXT3.Text = ""
        End If


        ' The shear box holds a file, not a folder, so File.Exists is used, for Shear_Photo.Bmp
        ' inside the local Photo folder.
        If System.IO.File.Exists(Application.StartupPath & "\Photo" & "\Shear_Photo.Bmp") Then
            TXT4.Text = Application.StartupPath & "\Photo" & "\Shear_Photo.Bmp"
        Else
            TXT4.Text = ""
        End If

        If System.IO.Directory.Exists(Application.StartupPath & "\Temp") Then
            Txt5.Text = Application.StartupPath & "\Temp"
        Else
            Txt5.Text = ""
        End If

        If System.IO.Directory.Exists(Application.StartupPath & "\Bak") Then
            Txt6.Text = Application.StartupPath & "\Bak"
        Else
            Txt6.Text = ""
        End If

        If System.IO.Directory.Exists(Application.StartupPath & "\Update") Then
            Txt7.Text = Application.StartupPath & "\Update"
        Else
            Txt7.Text = ""
        End If

        ' The Excel export box uses the same Bak folder as the backup box.
        If System.IO.Directory.Exists(Application.StartupPath & "\Bak") Then
            Txt8.Text = Application.StartupPath & "\Bak"
        Else
            Txt8.Text = ""
        End If
    End Sub

    Private Sub BTN5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN5.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then Txt5.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub

    Private Sub BTN6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN6.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then Txt6.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then Txt7.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub

    Private Sub Btn8_Click(sender As Object, e As EventArgs) Handles Btn8.Click
        On Error GoTo er
        If FBD1.ShowDialog() = DialogResult.OK Then Txt8.Text = FBD1.SelectedPath

        Exit Sub
er:
        Dim x As String = ErrorProvider1.GetHashCode
    End Sub
    Private Sub EngDes()
        ' When LANG is 1, every control returned by FindAllChildren is switched to left-to-right,
        ' the captions are set in English, and labels, boxes and buttons are moved to fixed left
        ' positions in three columns. For any other LANG value the form keeps its designer text
        ' and layout.
        If LANG = 1 Then
            Dim l As New List(Of Control)
            l.Clear()
            l = FindAllChildren(Me)
            For i = 0 To l.Count - 1
                l(i).RightToLeft = RightToLeft.No
            Next
            Me.Text = "Path"
            GroupBox1.Text = "Select Program Folder on Network"
            Label4.Left = 5
            Label4.Text = "Select Prog. Folder On Server"
            TxtNetworkPath.Left = 199
            Button2.Left = 582
            Button3.Left = 199
            GBR1.Text = "Select Prog. Path"
            L1.Left = 5
            L1.Text = "select Data Path"
            L2.Left = 5
            L2.Text = "select Design Path"
            L3.Left = 5
            L3.Text = "select Photo Path"
            Label1.Left = 5
            Label1.Text = "select Shear Path"
            LblTemp.Left = 5
            LblTemp.Text = "select Temp Path"
            Label2.Left = 5
            Label2.Text = "select Bakup Path"
            Label3.Left = 5
            Label3.Text = "select Update Path"
            Label5.Left = 5
            Label5.Text = "select Excel Path"
            TXT1.Left = 190
            TXT2.Left = 190
            TXT3.Left = 190
            TXT4.Left = 190
            Txt5.Left = 190
            Txt6.Left = 190
            Txt7.Left = 190
            Txt8.Left = 190
            BTN1.Left = 572
            BTN2.Left = 572
            BTN5.Left = 572
            BTN4.Left = 572
            BTN3.Left = 572
            BTN6.Left = 572
            Btn7.Left = 572
            Btn8.Left = 572
            BTNNO.Left = 500
            BTNNO.Text = "Exit"
            BTNOK.Left = 320
            BTNOK.Text = "Save"
            Button4.Left = 10
            Button4.Text = "Aproval Local Path"
        End If
    End Sub


End Class
