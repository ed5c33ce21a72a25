Imports System
Imports System.Object
Imports System.Drawing.Color
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing 'for defining page size
Imports System.Math 'for max function
Imports ClsLibBtnStatus
Imports ClsLibBtnStatus.ClsEnDis
Imports ClsLibBtnStatStrip
Imports ClsLibBtnStatStrip.ClsEnDis
Imports ClsStatStripStyl
Imports ClsStatStripStyl.ClsEnDis
Imports ClsEffectGRB
Imports ClsEffectGRB.clsEffect
Imports ClsDiscType.ClsClsDiscType
Imports ClsCalculatePurchasVoucher.ClsCalVo
Imports ClsStatStripLst.StatStripLst
Imports ClsCalculateTotalPurchasVoucher.ClsTotVo
Imports ClsVoucherType.ClsVoVouTyp
Imports ClsRefBDB.ClsRefBDB
Imports ClsCalculateTotalSalesPayWayCheque.ClsSalPayChk
Imports ClsCalculateTotalSalesPayWayCredit.ClsSalPayCred
Imports ClsCalculateTotalSalesPayWayCash.ClsSalPayCash
Imports ClsCalculateTotalSalesPayWayBank.ClsSalPayBank
Imports ClsCreateTableIfNotExists.ClsCreateTablifntExst
Imports ClsSalesVatClass.ClsSalVatCls
Imports MoveResizeControl
Imports ClsLibCringBarcode
Imports ClsGenerateCostCenter.ClsCostCent
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form76
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field from here down is declared WithEvents, so any procedure in this partial
    ''' class with a Handles clause naming it stays attached to whatever instance the field
    ''' currently holds. Assigning a new control to the field detaches those handlers from the old
    ''' instance and attaches them to the new one. Friend access lets other code in the same
    ''' assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents GRB11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblVatAmnt As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblTotAmntAfVat As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAmWithoutDisc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblAmontBDisc As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is always a String, so any numeric use of it needs a conversion, and that
    ''' conversion throws on empty or non-numeric input.
    ''' </summary>
    Friend WithEvents TxtInvCost As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtAmntTot As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripMenuItem shows in a menu only once it is added to a ToolStrip's Items collection
    ''' or another item's DropDownItems; declaring the field alone displays nothing.
    ''' </summary>
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblvatNo As System.Windows.Forms.Label
    Friend WithEvents TxtvatNo As System.Windows.Forms.TextBox
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ComboBox's Text can differ from its selected item when the user types freely, and
    ''' SelectedIndex is -1 whenever no list entry is chosen.
    ''' </summary>
    Friend WithEvents CmbVndr2Name As System.Windows.Forms.ComboBox
    Friend WithEvents LblVndr2No As System.Windows.Forms.Label
    Friend WithEvents BtnVndr2Search As System.Windows.Forms.Button
    Friend WithEvents TxtVndr2Accno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Value always holds a full DateTime, date and time together, whatever part the control's
    ''' Format settings display.
    ''' </summary>
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow76TSM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Code can read and write the Text of these boxes whatever their Visible setting, so hiding or
    ''' showing them does not change the values other procedures read from them.
    ''' </summary>
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' One Dim declares all five as Integer, each starting at 0. VB names are case-insensitive, so
    ''' inside this class an unqualified UCase refers to this field, and the string function has to
    ''' be written Strings.UCase.
    ''' </summary>
    Dim iCol, iRow As Integer
    ''' <summary>
    ''' Nothing until assigned, like MSGS76.
    ''' </summary>
    Dim c1_76_MaxLen As List(Of Integer)
    ''' <summary>
    ''' Both strings start as Nothing, so calling an instance member such as Trim or Length on them
    ''' before assignment throws NullReferenceException, while VB functions such as Len treat
    ''' Nothing as a zero-length string.
    ''' </summary>
    Dim datafrom As String
    Dim dataInto As String
    '''''''''''''' Forms Resizing
    Dim worker As controlHandler
    ''' <summary>
    ''' Nothing until an instance is created, so resize code must not use it before that happens.
    ''' </summary>
    Dim rc76 As ResizeableControl
End Class
