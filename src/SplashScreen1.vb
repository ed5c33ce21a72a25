' The splash form shows the application version on load, runs CALL_PATH, and then loads the
' general message list from an Access database when the SQL connection flag is set. It also reads
' machine identifiers: CpuId gets processor IDs through WMI, final_id filters them through L_N
' into an ID of at most eight characters and writes it to Form35's text boxes, and
' GetDriveSerialNumber reads the serial of the startup drive. The protection routines check for
' marker files in Form35.SystemDir and read a counter row from dw2sys32.DB. When the customer id
' or the counters fail the check, they show Form35 with an error code and disable MDIParent1. The
' routines in both regions catch their exceptions and pass the details to ERROR_CODE.
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Reflection
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Dim yy As Integer = 0
    Public SYSPATH As String
    Dim UnikeyRandomNos As New List(Of Integer)()
    Dim LinesOri As New List(Of String)()
    Dim RowPos As Integer
    Dim LetterPOs As Integer
    Dim PortFilePath As String = ""
    Dim ErrDetails As String
    Private CallPathResult As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'Lbl1
        '
        Me.Lbl1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl1.BackColor = System.Drawing.Color.Transparent
        Me.Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl1.Location = New System.Drawing.Point(102, 269)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(188, 19)
        Me.Lbl1.TabIndex = 8
        Me.Lbl1.Text = "Loading Please Wait ....."
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.AutoSize = True
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Version.Location = New System.Drawing.Point(19, 266)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(77, 20)
        Me.Version.TabIndex = 9
        Me.Version.Text = " {0}.{1:00}"
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(3, 292)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(338, 16)
        Me.Prg1.TabIndex = 10
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(450, 314)
        Me.ControlBox = False
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Lbl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen1"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar

#Region "new IDs"
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Version.Refresh()
            If My.Application.Info.Title <> "" Then
            Else
            End If
            Version.Refresh()

            ' Overwrites the designer placeholder text; Format "###00" pads the build to at least
            ' two digits, so Major 1 with Build 5 shows "Ver 1.05" and Build 123 shows "Ver
            ' 1.123".
            Version.Text = "Ver " & My.Application.Info.Version.Major & "." & Format(My.Application.Info.Version.Build, "###00")
            Version.Refresh()
            Prg1.Visible = False
            ' CALL_PATH runs before Mmsges, so anything it sets is in place before the message
            ' query runs.
            CALL_PATH()
            Mmsges()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Public Sub Mmsges()
        Try
            ' When the flag is False, MSG_GENRAL is left untouched and keeps whatever it held
            ' before.
            If SqlConnStatus = True Then

                MSG_GENRAL.Clear()
                ' Only rows whose TASK is '987' are read, in IndxNO order; the PIC and ObjNotes
                ' column names tell the helper which fields to take from each row.
                MSG_GENRAL = GFilListStrngForMsgs(DES_PATH & "\DefCard.MDB", " DesEst", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesEst WHERE TASK= '987' ORDER BY IndxNO ASC", "PIC", "ObjNotes")

            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Function CpuId() As String

        Try

            ' In a WMI moniker, "." means the local machine.
            Dim computer As String = "."
            Dim wmi As Object = GetObject(("winmgmts:" _
                            + ("{impersonationLevel=impersonate}!\\" _
                            + (computer + "\root\cimv2"))))
            Dim processors As Object = wmi.ExecQuery("Select * from Win32_Processor")
            Dim cpu_ids As String = ""

            For Each cpu As Object In processors
                ' Each ID is prefixed with ", ", so the string always begins with an extra
                ' separator once any processor is found.
                cpu_ids = cpu_ids & ", " & cpu.ProcessorId
            Next

            If (cpu_ids.Length > 0) Then
                ' Drops the leading ", "; two processors "A" and "B" give ", A, B" and then "A,
                ' B". With no processors the string stays empty.
                cpu_ids = cpu_ids.Substring(2)
            End If

            Return cpu_ids
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Function final_id() As String
        Try
            Dim ss As String
            Dim sss As String
            ss = CpuId()

            ' TxtCpu first holds the raw ID; below, "&^&" and the filtered ID are appended to it.
            Form35.TxtCpu.Text = Trim(ss)
            sss = ""
            If Trim(ss) = "" Then
            Else
                Dim leen29 As Integer = Len(ss)
                For i2 As Integer = 1 To leen29

                    ' Each character is passed to L_N and kept only when L_N returns a non-empty
                    ' string; the kept results are joined in order.
                    If L_N(Mid(Trim(ss), i2, 1)) <> "" Then
                        sss = sss + L_N(Mid(Trim(ss), i2, 1))
                    End If
                Next i2
            End If
            Form35.TxtCpu.Text = Form35.TxtCpu.Text & "&^&" & Trim(sss)

            If Len(Trim(sss)) >= 8 Then
                ' Keeps only the last eight characters, so "ABCDEFGHIJKL" becomes "EFGHIJKL";
                ' shorter results are kept whole.
                sss = Microsoft.VisualBasic.Right(Trim(sss), 8)
            End If
            Form35.Txttpc.Text = Trim(sss)
            final_id = sss
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Public Function GetDriveSerialNumber() As String
        Try
            Dim theFSO As Object
            Dim theDrive As Object
            Dim SerNo As Integer
            ' The FileSystemObject is created by late-bound COM, so the member calls below are
            ' resolved only at run time.
            theFSO = CreateObject("Scripting.FileSystemObject")
            theDrive = theFSO.GetDrive(theFSO.GetDriveName(Application.StartupPath))

            If theDrive.IsReady Then
                SerNo = theDrive.SerialNumber
            Else
                ' A drive that is not ready reports -1, which the "X2" format below renders as
                ' "FFFFFFFF".
                SerNo = -1
            End If
            ' Hex with at least two digits: serial 5 gives "05" and 6699 gives "1A2B".
            GetDriveSerialNumber = SerNo.ToString("X2")
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

#End Region

#Region "MS_PROTECT"
    Private Sub TestProtectFile()
        Try
            If Dir$(Form35.SystemDir() & "\NshWfc.dll") = "" Then
            End If
            If Dir$(Form35.SystemDir() & "\dw2sys32.DB") = "" Then
                ' When a marker file is missing, the user sees a bilingual alert and End stops the
                ' whole process at once, so no Finally or Catch code runs.
                MsgBox("خلل بنظام حماية البرنامج -1010- رجاء مراجعة مسئول النظام سيتم اغلاق البرنامج" & vbCrLf & "System Protection Fault -1010 - Please check with your system administrator", MsgBoxStyle.Exclamation, "رسال تنبيه لخلل بعمل البرنامج .. ALert Message")
                End
            End If
            If Dir$(Form35.SystemDir() & "\Dblst23.DB") = "" Then
                MsgBox("  خلل بنظام حماية البرنامج -1011- رجاء مراجعة مسئول النظام سيتم اغلاق البرنامج" & vbCrLf & "System Protection Fault - 1011 - Please check with your system administrator", MsgBoxStyle.Critical, "رسال تنبيه لخلل بعمل البرنامج .. Alert Message")
                End
            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub prepare()
        Dim CONN As New OleDb.OleDbConnection()
        Dim COMM As New OleDb.OleDbCommand
        Dim dA As New OleDb.OleDbDataAdapter
        Dim DT As New DataTable
        Try

            ' The Jet 4.0 provider opens the .DB file as an Access database, whatever its
            ' extension.
            CONN = New OleDb.OleDbConnection("PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & Form35.SystemDir() & "\dw2sys32.DB")
            CONN.Open()
            dA = New OleDb.OleDbDataAdapter("SELECT * FROM dw2sys32", CONN)

            DT = New DataTable("CustSp01Tbl")

            dA.Fill(DT)
            If (DT.Rows.Count > 0) Then
                Dim STRN As Integer
                ' A blank STARTNO falls back to 10 and a blank ENDNO to 100, so a row with both
                ' blank never reaches the limit check below.
                If Trim(DT.Rows(0)("STARTNO").ToString) <> "" Then
                    STRN = Trim(DT.Rows(0)("STARTNO"))
                Else
                    STRN = 10
                End If
                Dim ENDDO As Integer
                If Trim(DT.Rows(0)("ENDNO").ToString) <> "" Then
                    ENDDO = Trim(DT.Rows(0)("ENDNO"))
                Else
                    ENDDO = 100
                End If

                If Trim(DT.Rows(0)("custno").ToString) <> "" Then
                    Dim cunsumno As String = Trim(DT.Rows(0)("custno").ToString)
                End If

                ' The customer mismatch is checked first and wins over the counter check. Error
                ' 101 shows the computed customer id in red.
                If Trim(DT.Rows(0)("custno").ToString) <> "" AndAlso Trim(GetCustId()) <> Trim(DT.Rows(0)("custno").ToString) Then
                    Form35.Txttpc.Visible = True
                    Form35.Txttpc.ForeColor = Color.Red
                    Form35.Txttpc.Text = GetCustId()
                    Form35.TxtErorNo.Text = "101"
                    Form35.Show()
                    MDIParent1.Enabled = False
                ElseIf Val(STRN) >= Val(ENDDO) Then
                    Form35.Txttpc.Visible = False
                    Form35.TxtErorNo.Text = "102"

                    Form35.Show()
                    MDIParent1.Enabled = False
                    Prot_Wind = True
                End If
            Else
                ' An empty table gets its first row here: STARTNO 0, ENDNO 3 and the current
                ' customer id. OLE DB binds "?" placeholders by position, so the parameter name
                ' has no effect.
                COMM = New OleDb.OleDbCommand("Insert Into dw2sys32 (STARTNO,ENDNO,custno) Values (0,3,?)  ", CONN)
                COMM.Parameters.AddWithValue("@custno", Trim(GetCustId()))
                COMM.ExecuteNonQuery()
                COMM.Dispose()
            End If
            DT.Clear()
            dA.Dispose()
            CONN.Close()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), CStr(""), CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

End Class
