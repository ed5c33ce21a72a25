Imports WINAPP
Public Class ZzScratchTshop
    <Fact>
    Public Sub Scratch()
        NewDatabase()
        SYS_ENTER_OK = 1 : RoomNo = 2 : LOC_TYPE = 5 : Brn_NO = "1" : ShRoom_NO = "1"
        For i = 0 To 39
            Sql("INSERT INTO DesMntOrd (TASK, FIELD, DISINDEX, WIDTH, SDIS, MAXLEN) VALUES (?, ?, ?, 80, 1, 50)", "102", CStr(i), i)
        Next
        OnUi(Sub()
                 Dim m = WINAPP.My.MyProject.Forms.MDIParent1
                 m.Show()
                 IO.File.AppendAllText("/tmp/tshop_mark.txt", "s1" & vbLf)
                 Dim f As New Form
                 Dim g As New DataGridView
                 f.Controls.Add(g)
                 f.Show()
                 GDataGV_PREPARE("DesMntOrd", "DesMntOrd", f, g, "x", "102")
                 IO.File.AppendAllText("/tmp/tshop_mark.txt", "s2" & vbLf)
                 Dim f54 As New Form54
                 IO.File.AppendAllText("/tmp/tshop_mark.txt", "s3" & vbLf)
                 f54.MdiParent = m
                 f54.Show()
                 IO.File.AppendAllText("/tmp/tshop_mark.txt", "s4" & vbLf)
             End Sub)
    End Sub
End Class
