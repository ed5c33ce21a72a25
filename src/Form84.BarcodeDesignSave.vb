' Saves the barcode label layout edited on this form into that design's own table, and records the
' chosen printer in the design list. The save handler fills blank numeric fields with zero and
' checks the label size. It then works out the design table's name from the design list and
' confirms that table exists on the SQL server. It then writes one update per label element, keyed
' by ObjName, followed by the page-size row and the design list's printer column. Every element
' row receives the same font name, size and style taken from the shared font combos.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System
Imports ADODB

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in a fixed order. All input checks and defaults come before the first
    ''' Update, so an early Exit Sub writes nothing. Each update is its own GeneralOleDbCommand01
    ''' call, aimed at the file at DATA_PATH plus the table name.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim StrTabName As String

        ' Blank spinners in GRB1 get 0 so that the later CType(...Text, Single) conversions have a
        ' number to parse. Only the group's direct children are visited; a spinner nested inside
        ' another container in the group is not reached.
        For Each ctl As Control In GRB1.Controls
            If TypeOf ctl Is NumericUpDown Then
                If ctl.Text = "" Then
                    ctl.Text = 0
                End If
            End If
        Next

        ' Same blank-to-zero pass for the spinners held directly in GRB0402.
        For Each ctl As Control In GRB0402.Controls
            If TypeOf ctl Is NumericUpDown Then
                If ctl.Text = "" Then
                    ctl.Text = 0
                End If
            End If
        Next

        ' Blank becomes 0. Any other non-numeric text stops the save here, before any field row
        ' has been written.
        If Trim(TxtNWidth.Text) = "" Then TxtNWidth.Text = 0
        If Trim(TxtNHeight.Text) = "" Then TxtNHeight.Text = 0
        If Not IsNumeric(TxtNWidth.Text) OrElse Not IsNumeric(TxtNHeight.Text) Then
            MsgBox("Invalid Label Size")
            Exit Sub
        End If

        ' The table name is "PDesBRC" followed by the DesNum of the DsnLst row whose DesName
        ' equals the trimmed combo text. For example, DesNum 3 gives "PDesBRC3". Single quotes in
        ' the name are doubled so the lookup's SQL literal stays intact.
        StrTabName = "PDesBRC" & GetGeneralString(DATA_PATH & "\DsnLst.Mdb", " DsnLst ", " Select DesType , DesNum , DesName From DsnLst Where DesName = '" & Replace(Trim(CmbBrcList.Text), "'", "''") & "' ", " DesNum ")

        ' The existence check runs against the SQL server with the stored credentials. The updates
        ' that follow go through GeneralOleDbCommand01 to a path under DATA_PATH instead.
        If Not GetSpTblInSqlDB01(Trim(SqlServer_Name), Trim(SqlDb_Name), Trim(StrTabName), Trim(SqlUserName), Trim(SqlPwd)) Then
            MsgBox("File Not Found")
            Exit Sub
        End If

        ' Empty font combos get defaults so the string concatenation below has values to insert.
        ' Font size text must still convert to Integer through CType, or the conversion raises an
        ' exception.
        If Trim(CmbFontName.Text) = "" Then
            CmbFontName.Text = "Microsoft Sans Serif"
        End If

        If Trim(CmbFontSize.Text) = "" Then
            CmbFontSize.Text = "9"
        End If

        If Trim(CmbFontStyle.Text) = "" Then
            ' SelectedIndex is later passed through CType(..., Byte). An unselected combo has
            ' index -1, which cannot convert to Byte, so the first style is picked here.
            CmbFontStyle.SelectedIndex = 0
        End If


        ' Element rows follow one pattern: ChkN gives SDis, and spinners N01nn01 to N01nn04 give
        ' Pleft, PTop, PWidth and PHeight for row nn. Val of a Boolean gives -1 for True and 0 for
        ' False, so Math.Abs turns a ticked box into 1 and an unticked one into 0.
        GeneralOleDbCommand01(" Update " & Trim(StrTabName) & " Set SDis = " & Math.Abs(Val(Chk1.Checked)) & " ,  Pleft = " & CType(N010101.Text, Single) & " , PTop = " & CType(N010102.Text, Single) & " , PWidth = " & CType(N010103.Text, Single) & " , PHeight = " & CType(N010104.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                             " Where ObjName = 'OItmNo' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk2.Checked)) & " ,  Pleft = " & CType(N010201.Text, Single) & " , PTop = " & CType(N010202.Text, Single) & " , PWidth = " & CType(N010203.Text, Single) & " , PHeight = " & CType(N010204.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'OItmBarcode' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk3.Checked)) & " ,  Pleft = " & CType(N010301.Text, Single) & " , PTop = " & CType(N010302.Text, Single) & " , PWidth = " & CType(N010303.Text, Single) & " , PHeight = " & CType(N010304.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'OCompanyNo' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk4.Checked)) & " ,  Pleft = " & CType(N010401.Text, Single) & " , PTop = " & CType(N010402.Text, Single) & " , PWidth = " & CType(N010403.Text, Single) & " , PHeight = " & CType(N010404.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                           " Where ObjName = 'ODesc1' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk5.Checked)) & " ,  Pleft = " & CType(N010501.Text, Single) & " , PTop = " & CType(N010502.Text, Single) & " , PWidth = " & CType(N010503.Text, Single) & " , PHeight = " & CType(N010504.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'ODesc2' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk6.Checked)) & " ,  Pleft = " & CType(N010601.Text, Single) & " , PTop = " & CType(N010602.Text, Single) & " , PWidth = " & CType(N010603.Text, Single) & " , PHeight = " & CType(N010604.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'Oprice' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk7.Checked)) & " ,  Pleft = " & CType(N010701.Text, Single) & " , PTop = " & CType(N010702.Text, Single) & " , PWidth = " & CType(N010703.Text, Single) & " , PHeight = " & CType(N010704.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'Outil' ", DATA_PATH & "\" & Trim(StrTabName))
        ' ODesc3 is the eighth element row. It is written last among the element rows, but it
        ' still uses Chk8 and the N0108xx spinners, following the same numbering.
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk8.Checked)) & " ,  Pleft = " & CType(N010801.Text, Single) & " , PTop = " & CType(N010802.Text, Single) & " , PWidth = " & CType(N010803.Text, Single) & " , PHeight = " & CType(N010804.Text, Single) & " ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & ",TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'ODesc3' ", DATA_PATH & "\" & Trim(StrTabName))

        ' The three free-text rows OTxt1 to OTxt3 also store their caption in TitleA. The caption
        ' is trimmed, and its quotes are doubled, for the same SQL-literal reason as the font
        ' name.
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk201.Checked)) & " ,Pleft = " & CType(N020101.Text, Single) & " , PTop = " & CType(N020102.Text, Single) & " , PWidth = " & CType(N020103.Text, Single) & " , PHeight = " & CType(N020104.Text, Single) & " , TitleA = '" & Replace(Trim(Txt201.Text), "'", "''") & "' ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & " ,TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'OTxt1' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk202.Checked)) & " ,Pleft = " & CType(N020201.Text, Single) & " , PTop = " & CType(N020202.Text, Single) & " , PWidth = " & CType(N020203.Text, Single) & " , PHeight = " & CType(N020204.Text, Single) & " , TitleA = '" & Replace(Trim(Txt202.Text), "'", "''") & "' ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & " ,TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'OTxt2' ", DATA_PATH & "\" & Trim(StrTabName))
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set SDis = " & Math.Abs(Val(Chk203.Checked)) & " ,Pleft = " & CType(N020301.Text, Single) & " , PTop = " & CType(N020302.Text, Single) & " , PWidth = " & CType(N020303.Text, Single) & " , PHeight = " & CType(N020304.Text, Single) & " , TitleA = '" & Replace(Trim(Txt203.Text), "'", "''") & "' ,TFontName = '" & Replace(CmbFontName.Text.ToString, "'", "''") & "',TFontSize = " & CType(CmbFontSize.Text, Integer) & " ,TFontStyle = " & fnEstiloFuente(CType(CmbFontStyle.SelectedIndex, Byte)) & _
                              " Where ObjName = 'OTxt3' ", DATA_PATH & "\" & Trim(StrTabName))

        ' The PSiz row holds only the overall label width and height. Both values are formatted
        ' with the invariant culture, so 50.5 is always written as "50.5" with a period, whatever
        ' the machine's regional settings.
        GeneralOleDbCommand01(" Update  " & Trim(StrTabName) & "  Set  PWidth = " & CType(TxtNWidth.Text, Single).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , PHeight = " & CType(TxtNHeight.Text, Single).ToString(System.Globalization.CultureInfo.InvariantCulture) & "  Where ObjName = 'PSiz' ", DATA_PATH & "\" & Trim(StrTabName))

        ' The printer update is keyed by the design's name in DsnLst.mdb, not by the table name. A
        ' blank printer selection writes an empty CurrPrnter rather than keeping the previous
        ' printer.
        If Not (CmbInstPrnts.Text.Trim = "") Then
            GeneralOleDbCommand01("Update DsnLst set CurrPrnter = '" & Replace(Trim(CmbInstPrnts.Text), "'", "''") & "' Where DesName = '" + Replace(CmbBrcList.Text.Trim, "'", "''") + "' ", DATA_PATH & "\" & "DsnLst.mdb")
        Else
            GeneralOleDbCommand01("Update DsnLst set CurrPrnter = '' " + "Where DesName = '" + Replace(CmbBrcList.Text.Trim, "'", "''") + "'  ", DATA_PATH & "\" & "DsnLst.mdb")
        End If

        ' The status line shows the design name and the current date and time in the machine's
        ' default format. It is only set once every update call above has returned.
        LblInfo04.Text = "Last Save to " & CmbBrcList.Text.Trim & " At " & Now
    End Sub


End Class
