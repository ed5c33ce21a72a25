' Edits a form design laid out in group box GRB1: the arrow buttons nudge one child control a
' pixel at a time, another button takes a control off GRB1 and puts it back in grid DGV1, and the
' save button stores the layout. Each handler finds its target by comparing every GRB1 child's
' Name with Txt2.Text and acts only on the first match, so Txt2 must hold the selected control's
' name first. Saving can first register a new design number in the DsnLst Access file and copy the
' current design table into a new one, then passes the table name to SaveDes. Errors in each click
' method go to ERROR_CODE with the form title, method name and part of the stack trace.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Takes the control named in Txt2 off GRB1 and adds a DGV1 row holding that control's Text,
	''' after DGV1_Refresh has run.
	''' </summary>
	Private Sub Button7_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Try
			Dim I As Integer
			Dim S As String

			DGV1_Refresh()

			For I = 0 To GRB1.Controls.Count - 1
				If GRB1.Controls(I).Name = Txt2.Text Then
					S = GRB1.Controls(I).Text
					DGV1.Rows.Add(S)
					GRB1.Controls.RemoveAt(I)
					Form1_MouseDown(eventSender, eventArgs)
					Exit For
				End If
			Next

		Catch ex As Exception
			Dim st As New StackTrace(ex, True)
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        Try
            Dim I As Integer

            For I = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(I).Name = Me.Txt2.Text Then
                    ' Top grows downward, so subtracting 1 raises the control one pixel.
                    GRB1.Controls(I).Top -= 1
                    Exit For
                End If
            Next I
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDn.Click
        Try
            Dim I As Integer

            For I = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(I).Name = Me.Txt2.Text Then
                    ' Adding 1 to Top lowers the control one pixel.
                    GRB1.Controls(I).Top += 1
                    Exit For
                End If
            Next I
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnR.Click
        Try
            Dim I As Integer

            For I = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(I).Name = Me.Txt2.Text Then
                    ' Adding 1 to Left moves the control one pixel right; BtnL below subtracts
                    ' instead.
                    GRB1.Controls(I).Left += 1
                    Exit For
                End If
            Next I
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnL.Click
        Try
            Dim I As Integer

            For I = 0 To GRB1.Controls.Count - 1
                If GRB1.Controls(I).Name = Me.Txt2.Text Then
                    GRB1.Controls(I).Left -= 1
                    Exit For
                End If
            Next I
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Brackets the name and doubles any "]" so it stays one identifier, e.g. "a]b" becomes
    ''' "[a]]b]".
    ''' </summary>
    Private Function QuoteSqlName(ByVal name As String) As String
        Return "[" & Replace(name, "]", "]]") & "]"
    End Function

    Private Sub BtnDsnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDsnSave.Click
        Try
            Dim NewDes As String = ""

            If Chk67NewDes.Checked Then
                Dim f As Integer
                Dim z As Integer = MsgBox("هل تريد بالتاكيد انشاء تصميم جديد", MsgBoxStyle.YesNo, "رسالة تاكيد")
                If z = vbYes Then
                    ' Starts from the DesNum that GetGeneralDoble reads from this document type's
                    ' rows, queried in descending DesNum order.
                    f = GetGeneralDoble(Trim(DATA_PATH & "\DsnLst.Mdb"), " DsnLst ", "Select * From DsnLst Where Destype = '" & Replace(Trim(TxtDocType.Text), "'", "''") & "' Order By DesNum DESC", "DesNum")
' The retry prompts below also jump here, so f keeps climbing on each retry.
FFF:
                    f = f + 1
                    ' Repeats until no DsnLst row has this number and type. If 3 is taken, f moves
                    ' on to 4 and that is tested next.
                    If GetGeneralBoolean01(Trim(DATA_PATH & "\DsnLst.Mdb"), " DsnLst ", "Select * From DsnLst Where DesNum = " & f & " And Destype = '" & Replace(Trim(TxtDocType.Text), "'", "''") & "' ") Then GoTo FFF
                    Dim DsName As String = InputBox("برجاء تسجيل اسم التصميم الجديد", "معلومات")
                    ' The trimmed name needs at least 8 characters. A cancelled InputBox returns
                    ' "" and gets the same message.
                    If DsName <> "" And Len(Trim(DsName)) >= 8 Then
                        ' The new table name joins "Pdes", the document type and f, so type "12"
                        ' with f = 4 gives Pdes124, and that table must not already exist on the
                        ' server.
                        If Not GetSpTblInSqlDB01(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim("Pdes" & Trim(TxtDocType.Text) & CInt(f)), Trim(SqlUserName), Trim(SqlPwd)) Then
                            If Not GetGeneralBoolean01("", " DsnLst ", "Select * From DsnLst Where DesName = '" & Replace(Trim(DsName), "'", "''") & "' ") Then
                                ' The DsnLst row is written before the table is copied, so a later
                                ' failure leaves the number taken.
                                GeneralOleDbCommand01("Insert Into DsnLst (DesType,DesNum,DesName) Values ('" & Replace(Trim(TxtDocType.Text), "'", "''") & "' , " & CInt(f) & " ,'" & Replace(Trim(DsName), "'", "''") & "')", Trim(DATA_PATH & "\DsnLst.Mdb"))
                                ' SELECT INTO creates the new table with every row of the design
                                ' named in TxtDsnFile.
                                GeneralOleDbCommand01("Select * Into " & QuoteSqlName(Trim("Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f)))) & " From " & QuoteSqlName(Trim(TxtDsnFile.Text)), "")

                                ' SELECT INTO does not carry column defaults across, so each of
                                ' the four font flags gets a default of 0 again.
                                GeneralOleDbCommand01("ALTER TABLE " & QuoteSqlName(Trim("Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f)))) & " ADD  DEFAULT ((0)) FOR FontBold", "")
                                GeneralOleDbCommand01("ALTER TABLE " & QuoteSqlName(Trim("Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f)))) & " ADD  DEFAULT ((0)) FOR FontItalic", "")
                                GeneralOleDbCommand01("ALTER TABLE " & QuoteSqlName(Trim("Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f)))) & " ADD  DEFAULT ((0)) FOR FontUnderLine", "")
                                GeneralOleDbCommand01("ALTER TABLE " & QuoteSqlName(Trim("Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f)))) & " ADD  DEFAULT ((0)) FOR FontStrikeOut", "")
                                ' NewDes is set only on this success path; every other branch
                                ' leaves the method or loops back.
                                NewDes = "Pdes" & Trim(TxtDocType.Text) & Trim(CStr(f))
                            Else
                                z = MsgBox("  اسم التصميم موجود من قبل  .. هل تريد محاولة اخري ", MsgBoxStyle.YesNo, "رسالة تنبيه")
                                If z = vbYes Then GoTo FFF
                                Exit Sub
                            End If
                        Else
                            z = MsgBox("  ملف التصميم موجود من قبل  .. هل تريد محاولة اخري " & vbCrLf & "Design file already exists .. Do you want to try another", MsgBoxStyle.YesNo, "رسالة تنبيه..Alert Message")
                            If z = vbYes Then GoTo FFF
                            Exit Sub
                        End If
                    Else
                        MsgBox("عدد الاحرف اقل من 8 احرف" & vbCrLf & "Less than 8 characters", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If

            ' With the check box clear, NewDes is still empty and the layout is saved over the
            ' loaded design table.
            If Trim(NewDes) = "" Then NewDes = Trim(TxtDsnFile.Text)
            ' Val turns non-numeric text in TxtDesCase into 0.
            SaveDes(CInt(Val(TxtDesCase.Text)), Trim(NewDes), "Pdes")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
