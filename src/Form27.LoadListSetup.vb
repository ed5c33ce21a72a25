Imports System.Data.OleDb
Imports System.Drawing.Imaging


Partial Public Class Form27
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declare binds this to the user32 SetWindowPos entry. Only the cost-centre branch calls it,
    ''' passing the handle through ToInt32 and ignoring the result.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' Load-time setup. The value of form27list, read through Val, picks the title, the search
    ''' fields in CombBrn and the grid columns. Val reads only a leading number, so "6003x" gives
    ''' 6003, and text with no leading number gives 0. A code that matches no branch leaves the
    ''' form's own title, items and columns in place, and FILL_LIST still runs.
    ''' </summary>
    Private Sub Form27_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' An exception in any branch skips the rest of setup, including FILL_LIST, and goes to the
        ' handler. The grid keeps whatever columns were made before the failure.
        Try
            ' The grid only lists results to pick from, so its cells cannot be edited.
            DGV1.ReadOnly = True
'>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> بحث سريع
            If Val(form27list) = 4 Or Val(form27list) = 6003 Or Val(form27list) = 6004 Or Val(form27list) = 3204 Or Val(form27list) = 6903 Or Val(form27list) = 6904 Or Val(form27list) = 7003 Or Val(form27list) = 7004 Or _
               Val(form27list) = 7103 Or Val(form27list) = 7104 Or Val(form27list) = 7203 Or Val(form27list) = 7204 Or _
               Val(form27list) = 7303 Or Val(form27list) = 7304 Or Val(form27list) = 7403 Or Val(form27list) = 7404 Or _
               Val(form27list) = 7503 Or Val(form27list) = 7504 Or Val(form27list) = 7603 Or Val(form27list) = 7604 Or _
               Val(form27list) = 7703 Or Val(form27list) = 7704 Or Val(form27list) = 7803 Or Val(form27list) = 7804 Or Val(form27list) = 7903 Or Val(form27list) = 7904 Or Val(form27list) = 3804 Or Val(form27list) = 3904 Then
                ' In a single-line If, all the statements joined by colons belong to the If, so
                ' the title and all three search fields come only with that language. A LANG other
                ' than 0 or 1 adds no fields, and CombBrn stays empty.
                If LANG = 0 Then Me.Text = "البحث السريع - مراكز التكلفة ": Me.CombBrn.Items.Add("رقم المركز") : Me.CombBrn.Items.Add("اسم المركز") : Me.CombBrn.Items.Add("اسم المركزEn")
                ' The English texts fill the same three slots, so a field picked by index means
                ' the same in both languages.
                If LANG = 1 Then Me.Text = "Quick Search - Cost Centers ": Me.CombBrn.Items.Add("Center Number") : Me.CombBrn.Items.Add("Name of Center") : Me.CombBrn.Items.Add("Center Name En")
                ' Win32 SetWindowPos with -1 (HWND_TOPMOST) and flags 3 (SWP_NOSIZE 1 + SWP_NOMOVE
                ' 2) keeps this window above the others without moving or resizing it. Only the
                ' cost-center search does this.
                SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)
                ' ColumnCount must be set before RowCount, because a DataGridView throws when rows
                ' are set while it has no columns. This order is kept in every branch.
                DGV1.ColumnCount = 4
                ' These three rows are placeholders. FILL_LIST sets RowCount again to the number
                ' of cost centres, or to 1 when there are none.
                DGV1.RowCount = 3
                If LANG = 0 Then
                    ' No HeaderText is given, so the header shows the column Name. The names
                    ' change with LANG, so only the column index is the same in both languages.
                    DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "م"
                    ' FILL_LIST writes the running number, DCODE1, DNAME and DNAME2 into columns 0
                    ' to 3, in that order.
                    DGV1.Columns(1).Width = 75 : DGV1.Columns(1).Name = "كود"
                    ' Columns 2 and 3 are 175 pixels each, wider than the code column, so the two
                    ' names fit.
                    DGV1.Columns(2).Width = 175 : DGV1.Columns(2).Name = "اسم المركز"
                    DGV1.Columns(3).Width = 175 : DGV1.Columns(3).Name = "اسم المركزEn"
                ElseIf LANG = 1 Then
                    ' The English names follow the same column order, with the same widths as the
                    ' Arabic layout.
                    DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 75 : DGV1.Columns(1).Name = "Code"
                    DGV1.Columns(2).Width = 175 : DGV1.Columns(2).Name = "Name of Center"
                    DGV1.Columns(3).Width = 175 : DGV1.Columns(3).Name = "Center Name En"
                End If
                '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> نهاية بحث سريع
            ElseIf Val(form27list) = 401 Or Val(form27list) = 402 Or Val(form27list) = 1201 Or Val(form27list) = 1202 Or Val(form27list) = 1301 Or Val(form27list) = 1302 Or Val(form27list) = 3801 Or Val(form27list) = 3802 Or Val(form27list) = 3901 Or Val(form27list) = 3902 Then
                ' The title carries both languages joined by "..", so LANG is not checked for it.
                If Val(form27list) = 401 Or Val(form27list) = 402 Then Me.Text = "البحث بقيد اليومية" & ".." & "Search with daily entries"
                ' Each title covers a pair of codes. In FILL_LIST the pairs map to voucher types
                ' 018, 055, 066, 056 and 067, in the order these titles appear.
                If Val(form27list) = 1201 Or Val(form27list) = 1202 Then Me.Text = "البحث بسندات القبض" & ".." & "Search with receivable bonds"
                If Val(form27list) = 1301 Or Val(form27list) = 1302 Then Me.Text = "البحث بسندات الصرف" & ".." & "Search bonds exchange"
                If Val(form27list) = 3801 Or Val(form27list) = 3802 Then Me.Text = "البحث بسندات القبض المتعدد" & ".." & "Search with multiple capture bonds"
                If Val(form27list) = 3901 Or Val(form27list) = 3902 Then Me.Text = "البحث بسندات الصرف المتعدد" & ".." & "Search multiple exchange bonds"
                ' The three search fields are listed in the same order as grid columns 1 to 3, so
                ' item k matches column k+1 in both languages.
                If LANG = 0 Then
                    ' Here too a LANG other than 0 or 1 adds no search fields.
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("التاريخ") : Me.CombBrn.Items.Add("المبلغ")
                ElseIf LANG = 1 Then
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Date") : Me.CombBrn.Items.Add("Amount")
                End If
                DGV1.ColumnCount = 4
                ' These are placeholder rows. FILL_LIST resets the count to the number of
                ' vouchers, with a minimum of one.
                DGV1.RowCount = 3
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "م"
                    ' Columns 1 to 3 get only HeaderText, so these labels are shown but do not
                    ' become column Names. Only column 0 gets a Name.
                    DGV1.Columns(1).Width = 75 : DGV1.Columns(1).HeaderText = "الرقم"
                    ' FILL_LIST fills this column with the voucher date as day/month/year.
                    DGV1.Columns(2).Width = 150 : DGV1.Columns(2).HeaderText = "التاريخ"
                    ' The amount column receives each voucher's total, formatted to DECIMAL_NO
                    ' places.
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).HeaderText = "المبلغ"
                ElseIf LANG = 1 Then
                    ' Column 0 holds the running number and gets a Name, while columns 1 to 3 get
                    ' only a HeaderText.
                    DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 75 : DGV1.Columns(1).HeaderText = "No."
                    DGV1.Columns(2).Width = 150 : DGV1.Columns(2).HeaderText = "Date"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).HeaderText = "Amount"
                End If
                R3.Checked = True
            ElseIf Val(form27list) = 6002 Or Val(form27list) = 6902 Or Val(form27list) = 7002 Or Val(form27list) = 7102 Or Val(form27list) = 7202 Or Val(form27list) = 7402 Or Val(form27list) = 7502 Or Val(form27list) = 7602 Or Val(form27list) = 7702 Or Val(form27list) = 7802 Or Val(form27list) = 7902 Or Val(form27list) = 1802 Then
                If LANG = 0 Then
                    ' In this branch any LANG other than 0 takes the English title, while the
                    ' branches above test for 1 explicitly.
                    Me.Text = "البحث بوحدات الاصناف"
                Else
                    Me.Text = "Search by Items"
                End If
                ' The single search field follows the same rule: 0 gives Arabic, and any other
                ' value gives English.
                If LANG = 0 Then Me.CombBrn.Items.Add("الوحدة") Else Me.CombBrn.Items.Add("UNIT")
                ' Three columns are created but only columns 0 and 1 are set. Column 2 keeps the
                ' width and name the grid gives it.
                DGV1.ColumnCount = 3
                ' One placeholder row is enough, because FILL_LIST resizes the grid to the number
                ' of units the item has.
                DGV1.RowCount = 1
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 200 : DGV1.Columns(0).Name = "الوحدة"
                    DGV1.Columns(1).Width = 100 : DGV1.Columns(1).Name = "الشد"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 200 : DGV1.Columns(0).Name = "Unit"
                    DGV1.Columns(1).Width = 100 : DGV1.Columns(1).Name = "Package"
                End If
                R3.Checked = True
            ElseIf Val(form27list) = 6010 Or Val(form27list) = 6011 Or Val(form27list) = 6910 Or Val(form27list) = 6911 Or _
                                            Val(form27list) = 7010 Or Val(form27list) = 7011 Or Val(form27list) = 7110 Or _
                                            Val(form27list) = 7111 Or Val(form27list) = 7210 Or Val(form27list) = 7211 Or _
                                            Val(form27list) = 7410 Or Val(form27list) = 7411 Or Val(form27list) = 7510 Or _
                                            Val(form27list) = 7511 Or Val(form27list) = 7610 Or Val(form27list) = 7611 Or _
                                            Val(form27list) = 7710 Or Val(form27list) = 7711 Or Val(form27list) = 7810 Or _
                                            Val(form27list) = 7811 Or Val(form27list) = 7311 Or Val(form27list) = 7911 Or Val(form27list) = 1811 Or _
                                            Val(form27list) = 7310 Or Val(form27list) = 7910 Or Val(form27list) = 1810 Then
                ' For LANG 0 or 1, every code in this branch gets its own title further down. This
                ' generic title stays only for other LANG values, which get the English text from
                ' the Else.
                If LANG = 0 Then Me.Text = "البحث عن فاتورة مبيعات نقدية " Else Me.Text = "Search for cash sales invoice "
                If LANG = 0 Then
                    ' The four fields are number, customer, amount and date, in that order.
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("العميل")
                    Me.CombBrn.Items.Add("المبلغ") : Me.CombBrn.Items.Add("التاريخ")
                ElseIf LANG = 1 Then
                    ' The English items keep the same order, so each field has the same index in
                    ' both languages.
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Customer")
                    Me.CombBrn.Items.Add("Amount") : Me.CombBrn.Items.Add("Date")
                End If
                ' Columns 1 to 4 follow the search fields in the same order, except that column 4
                ' is the date and column 3 the amount, as in the list above.
                DGV1.ColumnCount = 5
                ' FILL_LIST replaces this placeholder row with one row for each document found for
                ' the location.
                DGV1.RowCount = 1
                If LANG = 0 Then
                    ' Column 0 is 50 pixels wide here, wider than in the voucher lists, and holds
                    ' the running number FILL_LIST writes.
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "الرقم"
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "العميل"
                    ' Columns 3 and 4 receive the formatted total and the date from FILL_LIST, in
                    ' that order.
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "المبلغ"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "التاريخ"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "No."
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "Customer"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "Amount"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "Date"
                End If

                R3.Checked = True
                ' Codes ending in 10 open a plain search, and codes ending in 11 open the same
                ' document for import. Each pair shares one grid layout and gets its own title.
                If LANG = 0 Then
                    ' Titles are matched one code at a time. A code added to the branch condition
                    ' but not to this list keeps the generic title set above.
                    If Val(form27list) = 6010 Then Me.Text = "بحث سريع عن فاتورة المبيعات النقديه"
                    If Val(form27list) = 6011 Then Me.Text = "بحث سريع عن استيراد فاتورة المبيعات النقديه"
                    If Val(form27list) = 6910 Then Me.Text = "بحث سريع عن فاتورة  المبيعات الاجله"
                    If Val(form27list) = 6911 Then Me.Text = "بحث سريع عن استيراد فاتورة المبيعات الاجله"
                    If Val(form27list) = 7010 Then Me.Text = "بحث سريع عن فاتورة  مرتجع المبيعات النقدي"
                    If Val(form27list) = 7011 Then Me.Text = "بحث سريع عن استيراد فاتورة مرتجع المبيعات النقدي"
                    If Val(form27list) = 7110 Then Me.Text = "بحث سريع عن فاتورة  مرتجع مبيعات اجله"
                    If Val(form27list) = 7111 Then Me.Text = "بحث سريع عن استيراد فاتورة مرتجع مبيعات اجله"
                    If Val(form27list) = 7210 Then Me.Text = "بحث سريع عن عـرض السعـر"
                    If Val(form27list) = 7211 Then Me.Text = "بحث سريع عن استيراد عـرض السعـر"
                    If Val(form27list) = 7310 Then Me.Text = "بحث سريع عن سند التسليم"
                    If Val(form27list) = 7311 Then Me.Text = "بحث سريع عن استيراد سند التسليم"
                    If Val(form27list) = 7410 Then Me.Text = "بحث سريع عن المشتريات النقدية"
                    If Val(form27list) = 7411 Then Me.Text = "بحث سريع عن استيراد المشتريات النقدية"
                    If Val(form27list) = 7510 Then Me.Text = " بحث سريع عن المشتريات الاجلة "
                    If Val(form27list) = 7511 Then Me.Text = "بحث سريع عن استيراد المشتريات الاجلة "
                    If Val(form27list) = 7610 Then Me.Text = "بحث سريع عن مرتجه مشتريات نقدي "
                    If Val(form27list) = 7611 Then Me.Text = "بحث سريع عن استيراد مرتجع مشتريات نقدي "
                    ' 7710 and 7711 get separate titles, although FILL_LIST lists the same
                    ' document type for both.
                    If Val(form27list) = 7710 Then Me.Text = "بحث سريع عن مرتجع مشتريات اجل "
                    If Val(form27list) = 7711 Then Me.Text = "بحث سريع عن استيراد مرتجع مشتريات اجل "
                    If Val(form27list) = 7810 Then Me.Text = "بحث سريع عن طلب الشراء "
                    If Val(form27list) = 7811 Then Me.Text = "بحث سريع عن استيراد طلب الشراء "
                    If Val(form27list) = 7910 Then Me.Text = "بحث سريع عن سند الاستلام"
                    If Val(form27list) = 7911 Then Me.Text = "بحث سريع عن استيراد سند الاستلام"
                    ' 1810 and 1811 use the same grid, and FILL_LIST takes their document type
                    ' from the code.
                    If Val(form27list) = 1810 Then Me.Text = "بحث سريع عن سند الجرد"
                    If Val(form27list) = 1811 Then Me.Text = "بحث سريع عن استيراد سند الجرد"
                ElseIf LANG = 1 Then
                    ' The English titles mirror the Arabic list code for code, so a code added to
                    ' one list needs the same code in the other.
                    If Val(form27list) = 6010 Then Me.Text = "Quick search for cash sales invoice"
                    If Val(form27list) = 6011 Then Me.Text = "Quick search for import cash invoice sales"
                    If Val(form27list) = 6910 Then Me.Text = "Quick search for sales invoice futures"
                    If Val(form27list) = 6911 Then Me.Text = "Quick search for import invoice sales futures"
                    If Val(form27list) = 7010 Then Me.Text = "Quick search for cash back sales invoice"
                    If Val(form27list) = 7011 Then Me.Text = "Quick search for import bill returns cash sales"
                    If Val(form27list) = 7110 Then Me.Text = "A quick search for an invoice for sales returns"
                    If Val(form27list) = 7111 Then Me.Text = "Quick search for import invoice for sales returns"
                    If Val(form27list) = 7210 Then Me.Text = "Quick search for price quotes"
                    If Val(form27list) = 7211 Then Me.Text = "Quick search for import quotation"
                    If Val(form27list) = 7310 Then Me.Text = "Quick search for delivery bill"
                    If Val(form27list) = 7311 Then Me.Text = "Quick search for import bill of lading"
                    If Val(form27list) = 7410 Then Me.Text = "Quick search for cash purchases"
                    If Val(form27list) = 7411 Then Me.Text = "Quick search for import cash purchases"
                    If Val(form27list) = 7510 Then Me.Text = "Quick search for futures purchases"
                    If Val(form27list) = 7511 Then Me.Text = "Quick search for import futures purchases "
                    If Val(form27list) = 7610 Then Me.Text = "Quick search for cash purchases "
                    If Val(form27list) = 7611 Then Me.Text = "Quick search for cash back purchases "
                    If Val(form27list) = 7710 Then Me.Text = "Quick search for order returns "
                    If Val(form27list) = 7711 Then Me.Text = "Quick search for import order returns "
                    If Val(form27list) = 7810 Then Me.Text = "Quick search for purchase order "
                    If Val(form27list) = 7811 Then Me.Text = "Quick search for purchase order import "
                    If Val(form27list) = 7910 Then Me.Text = "Quick search for receipt"
                    If Val(form27list) = 7911 Then Me.Text = "Quick search for import receipt receipt"
                    If Val(form27list) = 1810 Then Me.Text = "Quick search for inventory support"
                    If Val(form27list) = 1811 Then Me.Text = "Quick search for Inventory Import import"
                End If

            ElseIf Val(form27list) = 4802 Or Val(form27list) = 4803 Then
                ' Codes 4802 and 4803 share one layout and one title. FILL_LIST fills them from
                ' the periodic-maintenance table for the current location.
                If LANG = 0 Then Me.Text = "البحث عن الصيانة الدورية " Else Me.Text = "Quick search for regular maintenance"
                If LANG = 0 Then
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("اللوحه AR")
                    Me.CombBrn.Items.Add("اللوحة EN") : Me.CombBrn.Items.Add("الهيكل")
                ElseIf LANG = 1 Then
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Car plate AR")
                    Me.CombBrn.Items.Add("Car plate En") : Me.CombBrn.Items.Add("Car chassis")
                End If
                ' The search list has four fields, and columns 1 to 3 show both plates and the
                ' chassis. The number field has no column of its own here.
                DGV1.ColumnCount = 4
                ' FILL_LIST puts the document number in column 0, CarLwhano in column 1, nothing
                ' in column 2 and CarVehicleNo in column 3.
                DGV1.RowCount = 1
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "لوحة AR"
                    DGV1.Columns(2).Width = 85 : DGV1.Columns(2).Name = "لوحة EN"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "هيكل"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "Car plate AR"
                    ' In English, column 2 is 125 pixels wide, while the Arabic layout uses 85.
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "Car plate EN"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "Car chassis"
                End If
                R3.Checked = True
            ElseIf Val(form27list) = 5410 Or Val(form27list) = 5411 Or Val(form27list) = 4910 Or Val(form27list) = 4911 Or Val(form27list) = 9210 Then
                ' The five codes here, including 9210, share one title. FILL_LIST lists distinct
                ' maintenance orders for the current location.
                If LANG = 0 Then Me.Text = "البحث عن طلب صيانة " Else Me.Text = "Quick search for maintenance Request"
                If LANG = 0 Then
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("اللوحه AR")
                    Me.CombBrn.Items.Add("اسم العميل")
                ElseIf LANG = 1 Then
                    ' The three fields are number, Arabic plate and customer name, in the same
                    ' order in both languages.
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Car plate AR")
                    Me.CombBrn.Items.Add("Customer Name")
                End If
                ' Four columns are created, but only columns 0 to 2 get a width and name.
                ' FILL_LIST still writes CarVehicleNo into column 3.
                DGV1.ColumnCount = 4
                DGV1.RowCount = 1
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "لوحة AR"
                    DGV1.Columns(2).Width = 85 : DGV1.Columns(2).Name = "اسم العميل"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "Car plate AR"
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "CustomerName"
                End If
                R3.Checked = True

            ElseIf Val(form27list) = 5202 Then
                ' Only code 5202 reaches this branch. FILL_LIST lists distinct car receptions for
                ' the current location.
                If LANG = 0 Then Me.Text = "البحث عن سند استلام سيارة " Else Me.Text = "Quick search for rrecept Care Document"
                If LANG = 0 Then
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("اللوحه AR")
                    Me.CombBrn.Items.Add("الهيكل")
                ElseIf LANG = 1 Then
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Car plate AR")
                    Me.CombBrn.Items.Add("Car chassis")
                End If
                DGV1.ColumnCount = 4
                DGV1.RowCount = 1
                ' Columns 1 to 3 are Arabic plate, chassis and English plate. FILL_LIST fills the
                ' first two from CarLwhano and CarVehicleNo and leaves column 3 empty.
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "لوحة AR"
                    DGV1.Columns(2).Width = 85 : DGV1.Columns(2).Name = "هيكل"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "لوحة EN"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "Car plate AR"
                    DGV1.Columns(2).Width = 85 : DGV1.Columns(2).Name = "Car chassis"
                    DGV1.Columns(3).Width = 125 : DGV1.Columns(3).Name = "Car plate EN"
                End If
                R3.Checked = True
            ElseIf Val(form27list) = 1204 Then
                ' Code 1204 lists credit invoices from every location, so its layout includes
                ' location columns.
                If LANG = 0 Then Me.Text = "البحث بالفواتير الاجله" Else Me.Text = "Credit invoices Search"
                If LANG = 0 Then Me.CombBrn.Items.Add("الوحدة") Else Me.CombBrn.Items.Add("Unit")
                ' This search lists credit invoices with amount, paid and remaining in columns 2
                ' to 4, and the location code and name in columns 5 and 6. CombBrn offers only one
                ' field.
                DGV1.ColumnCount = 7
                ' FILL_LIST writes the document type name, number, amount, paid, remaining and
                ' location code into columns 0 to 5, and leaves column 6 blank.
                DGV1.RowCount = 1
                If LANG = 0 Then
                    ' Column 0 holds the document type name, so it is 100 pixels wide.
                    DGV1.Columns(0).Width = 100 : DGV1.Columns(0).Name = "السند"
                    DGV1.Columns(1).Width = 80 : DGV1.Columns(1).Name = "الرقم"
                    DGV1.Columns(2).Width = 80 : DGV1.Columns(2).Name = "المبلغ"
                    DGV1.Columns(3).Width = 80 : DGV1.Columns(3).Name = "المدفوع"
                    DGV1.Columns(4).Width = 80 : DGV1.Columns(4).Name = "المتبقي"
                    ' Column 5 is 50 pixels wide because it holds only the location code.
                    DGV1.Columns(5).Width = 50 : DGV1.Columns(5).Name = "الموقع"
                    DGV1.Columns(6).Width = 110 : DGV1.Columns(6).Name = "اسم الموقع"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 100 : DGV1.Columns(0).Name = "DOC."
                    DGV1.Columns(1).Width = 80 : DGV1.Columns(1).Name = "No."
                    DGV1.Columns(2).Width = 80 : DGV1.Columns(2).Name = "Amount"
                    DGV1.Columns(3).Width = 80 : DGV1.Columns(3).Name = "paid up"
                    DGV1.Columns(4).Width = 80 : DGV1.Columns(4).Name = "Residual"
                    DGV1.Columns(5).Width = 50 : DGV1.Columns(5).Name = "Location"
                    DGV1.Columns(6).Width = 110 : DGV1.Columns(6).Name = "loc. Name"
                End If
                R3.Checked = True

            ElseIf Val(form27list) = 9101 Then
                ' FILL_LIST has no case for 9101, so this layout shows a single blank row.
                If LANG = 0 Then Me.Text = "البحث بقائمة السائقين" Else Me.Text = "Search the list of drivers"
                If LANG = 0 Then
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("الاسم")
                    Me.CombBrn.Items.Add("الجوال") : 
                ElseIf LANG = 1 Then
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Name")
                    Me.CombBrn.Items.Add("Mobile") : 
                End If
                ' Six columns are shown, but the search offers only number, name and mobile.
                ' Nationality and iqama are for display only.
                DGV1.ColumnCount = 6
                DGV1.RowCount = 1
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "الرقم"
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "الاسم"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "الجنسية"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "الاقامة"
                    DGV1.Columns(5).Width = 85 : DGV1.Columns(5).Name = "الجوال"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "No."
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "Name"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "Nationality"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "Iqama"
                    DGV1.Columns(5).Width = 85 : DGV1.Columns(5).Name = "Mobile"
                End If
                R3.Checked = True

            ElseIf Val(form27list) = 8901 Or Val(form27list) = 2002 Or Val(form27list) = 2502 Or Val(form27list) = 4804 Or Val(form27list) = 4904 Or Val(form27list) = 4905 Or Val(form27list) = 5204 Or Val(form27list) = 5404 Then
                ' All eight car codes share this layout and the car case in FILL_LIST, which reads
                ' the branch's car table.
                If LANG = 0 Then Me.Text = "البحث بقائمة السيــارات" Else Me.Text = "Search the list of cars"
                If LANG = 0 Then
                    ' The six search fields match columns 1 to 6, in order.
                    Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("نوع السيارة")
                    Me.CombBrn.Items.Add("اللوحة") : Me.CombBrn.Items.Add("الهيكل")
                    Me.CombBrn.Items.Add("المالك") : Me.CombBrn.Items.Add("جواله")
                ElseIf LANG = 1 Then
                    Me.CombBrn.Items.Add("No.") : Me.CombBrn.Items.Add("Car Type")
                    Me.CombBrn.Items.Add("Lawha") : Me.CombBrn.Items.Add("Chassis")
                    Me.CombBrn.Items.Add("Owner") : Me.CombBrn.Items.Add("Mobile")
                End If
                ' The car list has nine columns. Columns 7 and 8, year and ownership, are only 20
                ' pixels wide, so they are almost hidden unless the user widens them.
                DGV1.ColumnCount = 9
                ' FILL_LIST writes nine values for each car, one for each column created here.
                DGV1.RowCount = 1
                If LANG = 0 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "م"
                    ' Column 1 holds DocNo, or DNUM when the car table has no DocNo.
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "الرقم"
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "النوع"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "اللوحة"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "الهيكل"
                    DGV1.Columns(5).Width = 85 : DGV1.Columns(5).Name = "المالك"
                    ' Column 6, named Other, receives OwnerMobile from FILL_LIST.
                    DGV1.Columns(6).Width = 85 : DGV1.Columns(6).Name = "اخري"
                    DGV1.Columns(7).Width = 20 : DGV1.Columns(7).Name = "سنة"
                    DGV1.Columns(8).Width = 20 : DGV1.Columns(8).Name = "الملكيه"
                ElseIf LANG = 1 Then
                    DGV1.Columns(0).Width = 50 : DGV1.Columns(0).Name = "Ser"
                    DGV1.Columns(1).Width = 85 : DGV1.Columns(1).Name = "No."
                    DGV1.Columns(2).Width = 125 : DGV1.Columns(2).Name = "Car Type"
                    DGV1.Columns(3).Width = 85 : DGV1.Columns(3).Name = "Lawha"
                    DGV1.Columns(4).Width = 85 : DGV1.Columns(4).Name = "Chassis"
                    DGV1.Columns(5).Width = 85 : DGV1.Columns(5).Name = "Owner"
                    DGV1.Columns(6).Width = 85 : DGV1.Columns(6).Name = "Other"
                    ' CarYear and OwnerType still go into columns 7 and 8, even though those
                    ' columns are narrow.
                    DGV1.Columns(7).Width = 20 : DGV1.Columns(7).Name = "Modal Year"
                    DGV1.Columns(8).Width = 20 : DGV1.Columns(8).Name = "Kind"
                End If
                R3.Checked = True
            ElseIf Val(form27list) = 2001 Then
                ' FILL_LIST has no case for 2001, so the grid shows one empty row under these
                ' headers.
                Me.Text = "البحث بسندات التفـــاويض"
                ' This branch sets its title, items and headers in Arabic only, whatever the value
                ' of LANG.
                Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("الهيكل") : Me.CombBrn.Items.Add("اللوحه")
                DGV1.ColumnCount = 5
                DGV1.RowCount = 1
                DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "م"
                ' Only column 0 gets a Name here. The other four get only a HeaderText.
                DGV1.Columns(1).Width = 75 : DGV1.Columns(1).HeaderText = "الرقم"
                DGV1.Columns(2).Width = 75 : DGV1.Columns(2).HeaderText = "الهيكل"
                DGV1.Columns(3).Width = 150 : DGV1.Columns(3).HeaderText = "اللوحه"
                DGV1.Columns(4).Width = 85 : DGV1.Columns(4).HeaderText = "التاريخ"
                R3.Checked = True
            ElseIf Val(form27list) = 4 Then
                Me.Text = "البحث بسندات التفـــاويض"
                Me.CombBrn.Items.Add("الرقم") : Me.CombBrn.Items.Add("الهيكل") : Me.CombBrn.Items.Add("اللوحه")
                DGV1.ColumnCount = 5
                DGV1.RowCount = 1
                DGV1.Columns(0).Width = 35 : DGV1.Columns(0).Name = "م"
                DGV1.Columns(1).Width = 75 : DGV1.Columns(1).HeaderText = "الرقم"
                DGV1.Columns(2).Width = 75 : DGV1.Columns(2).HeaderText = "الهيكل"
                DGV1.Columns(3).Width = 150 : DGV1.Columns(3).HeaderText = "اللوحه"
                DGV1.Columns(4).Width = 85 : DGV1.Columns(4).HeaderText = "التاريخ"
                R3.Checked = True

            End If
            ' FILL_LIST is called once for every code, and only after the branch has created the
            ' grid columns and search fields.
            FILL_LIST()
            ' Checks R3 again after FILL_LIST, so every path ends with R3 checked. This includes
            ' the branches that did not set it before the fill.
            R3.Checked = True
            ' Setting SelectedIndex to 0 on an empty ComboBox throws, so the first search field is
            ' chosen only when a branch added items. Setting it also raises SelectedIndexChanged.
            If CombBrn.Items.Count > 0 Then CombBrn.SelectedIndex = 0
            ' The window cannot be minimized or maximized, so it stays a fixed-size picker.
            MinimizeBox = False : MaximizeBox = False

        Catch ex As Exception
            Dim st As New StackTrace(ex, True) : ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", (Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
