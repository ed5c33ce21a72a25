' Holds the field state of Form76, plus its construction and disposal. The constructor builds the
' designer controls. The fields hold counters, flags, lists and three helper forms that other
' members of the class use. Dispose releases the designer components before the base form.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO.Directory
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Windows.Forms
Imports System.Runtime.InteropServices

Partial Public Class Form76
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1

    Dim MSGS76 As New List(Of String)
    ''' <summary>
    ''' Starts at -1, which no zero-based row index can equal, until code assigns a row.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' These three forms are constructed with every Form76 instance, even if they are never shown.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt76DocNo As Integer = 0, mn As Integer = 0 , page_no As Integer = 1, ucase As Integer =0, F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False, ImpoerdataCase As Boolean = False, Order76ToPrint As Boolean = False
    Dim Fix761Acc As Boolean = False, Fix762Acc As Boolean = False

    ''' <summary>
    ''' All six flags start True.
    ''' </summary>
    Dim V76New As Boolean = True, V76Edit As Boolean = True, V76Del As Boolean = True
    Dim V76Rev As Boolean = True, V76Sav As Boolean = True, V76Prt As Boolean = True

    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged76 As Boolean = False, Frm63DesStat As Boolean = False
    Dim oList76 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is still disposed if disposing the components
        ' throws.
        Try
            ' The components are disposed only on an explicit Dispose call and only if the
            ' designer created them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
