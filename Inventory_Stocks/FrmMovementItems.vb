' Builds a movement report for inventory items from the invoice tables. The filter controls become
' one SQL query over AllInvoices joined to AllInvoicesDetails, which fills the shared DataSet Tb.
' SumQty then flips the in/out direction for some document types, the grid is bound to the table,
' rows are numbered, and ADDTotal appends summary rows to that same table. When the from and to
' item numbers are equal, extra rows are added for opening quantity, remaining quantity and
' purchase prices, taken from more queries and from SumNet. Load fills the combo boxes before
' Shown runs the first fill; double-click opens the source document, and printing sends the same
' table, summary rows included.
Imports BasicData
Imports BasicData.FrmSearchData
Imports System.Data.SqlClient
Imports Reports
Imports Reports.ClsReport
Imports Classes
Imports Classes.ClsClasses
Imports PointOfSales
Imports PointOfSales.FrmSalesInvoices
Imports PointOfSales.FrmReturnSalesInvoices
Imports PointOfSales.FrmInvoiceJobOrder
Imports PointOfSales.FrmReturnInvoiceJobOrder
Imports Purchases
Imports Purchases.FrmPurchaseInvoices
Imports Purchases.FrmReturnPurchasesInvoices
Imports Accounting.FrmAccountsGroup
Imports Classes.NullableDateTimePicker1
Imports Classes.FrmPleaseWait
Imports System.Data.DataTable
Imports PointOfSales.FrmInvoiceEndConsumer

''' <summary>
''' One form owns the whole report; Tb is shared by the fill, the summing helpers, the double-click
''' handler (through the grid) and printing, so they all see the same rows.
''' </summary>
Public Class FrmMovementItems
    ''' <summary>
    ''' Helper instance used for lookups, tree expansion, settings, scalar queries and combo
    ''' filling.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewMovmentItems"; the grid is bound to it and the summary rows are
    ''' added straight into it.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on every fill with the freshly built SELECT text.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Recreated on every fill alongside the adapter.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Closes the form; Escape in ProcessCmdKey does the same.
    ''' </summary>
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Central refresh, reached from BtnShow, F7 and the form's Shown event. Order matters: build
    ''' filters, run the query into Tb, correct directions (SumQty), bind, number (SerialNo), append
    ''' summaries (ADDTotal), then scroll (MoveRow). Any exception inside the Try is swallowed, so a
    ''' bad filter simply leaves the previous or empty grid.
    ''' </summary>
    Private Sub FillGridAccount()
        ' Wait form shown before the query; DoEvents lets it paint while the UI thread is blocked
        ' by the fill.
        Dim Wt = New FrmPleaseWait
        Wt.Show()
        Application.DoEvents()
        Try
            Dim Langg, MyQuery, MyQuery1, Di, DaTe1, DaTe2, WhereStrCost As String
            Dim TreeGroup, TreeGroup1, MyParameters As String
            '**************************
            Langg = 0
            ' MyQuery gathers every extra WHERE fragment and finally the ORDER BY; each fragment
            ' starts with And so it can be appended after the fixed conditions.
            MyQuery = ""
            DaTe1 = ""
            DaTe2 = ""
            ' Langg picks the language argument passed to dbo.DesInvoice, 0 for Arabic and 1 for
            ' English; any other language keeps 0.
            If currentLanguage = "ar-Sa" Then
                Langg = 0
            ElseIf currentLanguage = "en-Us" Then
                Langg = 1
            End If
            ' Date and time boxes are joined and reformatted as "yyyy/MM/dd HH:mm" so they compare
            ' as text against DateGr + ' ' + TimeIN; an unparsable value leaves DaTe1 or DaTe2
            ' empty.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DaTe1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DaTe2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' Name text is matched as a substring against both the Arabic and English item names;
            ' single quotes are doubled so the text stays inside the literal.
            If CmbItemName.Text.Trim <> "" Then
                MyQuery = MyQuery & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If
            '****************

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The result of LoadTreeGroup is placed inside an IN list, so the group filter
                ' covers whatever codes it returns for the chosen group, not only its own code.
                TreeGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                MyQuery = MyQuery & " And MDCodeGroup  in (" & TreeGroup & ") "
            End If


            ' Same pattern as the group filter, with tree kind 6 applied to MDCodeGroup1.
            If CmbCompany.SelectedValue = "0" Then
            Else
                TreeGroup1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                MyQuery = MyQuery & " And MDCodeGroup1  in (" & TreeGroup1 & ") "
            End If
            ' Class is a flat filter on MDCodeGroup2 with no tree expansion.
            If CmbClass.SelectedValue = 0 Then
            Else
                MyQuery = MyQuery & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Everything gathered so far refers to Items columns, so it is wrapped into an ItemID
            ' subquery over Items here; this must stay after the item-attribute filters and before
            ' the filters below, which refer to the invoice columns of the outer query.
            If Not MyQuery = "" Then
                MyQuery = " And ItemID in (Select ItemID from Items Where ID<>0 " & MyQuery & ")"
            End If
            ' The date range is applied only when neither masked date box is blank ("/  /"); with
            ' both filled, rows whose DateGr + TimeIN falls between DaTe1 and DaTe2 as text are
            ' kept.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                MyQuery = MyQuery & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'"
            End If
            ' Both item numbers give a BETWEEN range compared as text; with only one of them
            ' filled, the filter becomes an exact match on that one number.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                MyQuery = MyQuery & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                MyQuery = MyQuery & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                MyQuery = MyQuery & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If

            ' SelectedValue "0" is the no-filter value set in FillComboBoxes; the same test guards
            ' each combo-based filter below.
            If CmbUnit.SelectedValue = "0" Then
            Else
                MyQuery = MyQuery & " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                MyQuery = MyQuery & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                ' Keeps only invoice lines whose PrCuID equals the chosen customer.
                MyQuery = MyQuery & " And  PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            ' Index 0 adds no document filter; indexes 1 to 18 each map to one FrmValue, so the
            ' order of items in CmbOrderDoc must stay in step with this chain.
            If CmbOrderDoc.SelectedIndex = 1 Then
                MyQuery = MyQuery & " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                MyQuery = MyQuery & " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                MyQuery = MyQuery & " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                MyQuery = MyQuery & " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                MyQuery = MyQuery & " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                MyQuery = MyQuery & " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                MyQuery = MyQuery & " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                MyQuery = MyQuery & " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                MyQuery = MyQuery & " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                MyQuery = MyQuery & " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                MyQuery = MyQuery & " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                MyQuery = MyQuery & " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                MyQuery = MyQuery & " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                MyQuery = MyQuery & " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                MyQuery = MyQuery & " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                MyQuery = MyQuery & " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                MyQuery = MyQuery & " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                MyQuery = MyQuery & " and  FrmValue=31"
            End If
            ' When checked, only detail lines whose ProductItem is '0' are kept.
            If ChAddJoinItem.Checked = True Then
                MyQuery = MyQuery & " And ProductItem='0'"
            End If
            ' Cost-center filter uses the expanded tree from LoadTreeCostCenter inside an IN list,
            ' like the group filter.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                TreeGroup1 = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                WhereStrCost = " And CostCenterID  in (" & TreeGroup1 & ") "
                MyQuery = MyQuery & WhereStrCost
            End If

            ' When checked, lines with WarehouseID 0 are excluded.
            If ChKAddSalesInvoice.Checked = True Then
                MyQuery = MyQuery & " and WarehouseID<>0"
            End If
            ' Salesman filter restricts items to those that appear on that salesman's invoices in
            ' the same branch, financial period and date range, using DaTe1 and DaTe2 as computed
            ' above.
            If CmbNameSalesman.SelectedValue = "0" Then
            Else

                MyQuery = MyQuery & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And SalesManCode=" & CmbNameSalesman.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                ' Adds a second customer condition: the item must also appear on a FrmValue 9 or
                ' 10 invoice of that customer inside the date range.
                MyQuery = MyQuery & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) and PrCuID=" & CmbCustomerName.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
            End If

            If CmbProviderName.SelectedValue = "0" Then
            Else
                ' Supplier filter mirrors the customer one but looks at FrmValue 12 or 13
                ' invoices.
                MyQuery = MyQuery & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) and PrCuID=" & CmbProviderName.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
            End If
            ' ORDER BY is appended last because MyQuery is concatenated at the very end of the
            ' SELECT; any new filter must be added above this block or it would land after the
            ' ORDER BY.
            If DUOrder.SelectedIndex = 0 Then
                MyQuery = MyQuery & " Order by ItemName"
            ElseIf DUOrder.SelectedIndex = 1 Then
                MyQuery = MyQuery & " Order by Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                MyQuery = MyQuery & " Order by DateGr"
            ElseIf DUOrder.SelectedIndex = 3 Then
                MyQuery = MyQuery & " Order by QtyIn "
            ElseIf DUOrder.SelectedIndex = 4 Then
                MyQuery = MyQuery & " Order by QtyOut "
            End If
            '********************************************
            Di = ""
            MyQuery1 = ""
            ' Di and MyQuery1 choose the Arabic or English columns for the item name and unit name
            ' in the SELECT.
            If currentLanguage = "ar-Sa" Then
                Di = "ItemName"
                MyQuery1 = "MName"
            ElseIf currentLanguage = "en-Us" Then
                Di = "ItemNameEng"
                MyQuery1 = "MNameEng"
            End If
            ' Fixed part of the query. ItemName gets " # " and the batch number when BatchNo is
            ' not empty; InvoiceID becomes "BwCodeID-InvoiceID" text; NetDetails takes
            ' TotalDetails for FrmValue 23; QtyIn and QtyOut come from dbo.QuantityIn0rOut with
            ' flag 0 or 1, Quantity plus bonus, with Quantity negated for FrmValue 7. The listed
            ' FrmValues are excluded, and 23, 30 and 31 lines are kept only when their ProductItem
            ' or OfferItem is not '0'.
            MyParameters = "SELECT  dbo.AllInvoices.InvoiceCode,dbo.AllInvoicesDetails.UnitID, dbo.AllInvoicesDetails.ItemID," & _
                            "Case When  dbo.AllInvoicesDetails.BatchNo ='' then (Select " & Di & "  from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID) " & _
                            " else (Select " & Di & "  from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID) +' # '+ dbo.AllInvoicesDetails.BatchNo end as ItemName," & _
                            " dbo.AllInvoices.DateGr, CAST(dbo.BranchsAndWarehouse.BwCodeID AS Nvarchar) + N'-' + CAST(dbo.AllInvoices.InvoiceID AS Nvarchar) as InvoiceID," & _
                            "dbo.DesInvoice(dbo.AllInvoices.FrmValue," & Langg & ") as TypeDes, " & _
                             " case When dbo.AllInvoices.FrmValue=23 then   dbo.AllInvoicesDetails.TotalDetails else dbo.AllInvoicesDetails.NetDetails End As NetDetails," & _
                             "dbo.AllInvoicesDetails.Price,(Select " & MyQuery1 & "  from  MainData where  MainData.MDCode=dbo.AllInvoicesDetails.UnitID) as Unit," & _
                             " dbo.AllInvoicesDetails.QuantityFull," & _
                             "Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0)" & _
                             " else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn," & _
                             " case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1)" & _
                             " else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut,dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem" & _
                             " FROM  dbo.AllInvoices INNER JOIN dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode" & _
                             " LEFT OUTER JOIN  dbo.BranchsAndWarehouse ON dbo.AllInvoices.BranchID = dbo.BranchsAndWarehouse.BWCode " & _
                             " where  AllInvoices.BranchID=" & BranchID & " And  AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38)" & _
                             " and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0')" & _
                             " and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0')" & _
                         " and  AllInvoices.FinancialID=" & FinancialID & MyQuery & ""

            ' Uses the connection string SqlConstring; a new adapter is built each time because
            ' the SELECT text changes with every filter set.
            Ad = New SqlDataAdapter(MyParameters, SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clears earlier rows, including the appended summary rows, so repeated runs do not
            ' stack results.
            Tb.Clear()
            ' Columns and their types come from the query, so renaming an alias in the SELECT
            ' breaks every later lookup by column name.
            Ad.Fill(Tb, "ViewMovmentItems")

            ' Must run before binding and totalling, because SerialNo, ADDTotal and the grid all
            ' read the corrected QtyIn, QtyOut and NetDetails.
            SumQty()

            ' The grid shows the table directly, so rows added to Tb later appear in the grid
            ' without rebinding.
            DGVINVOICE.DataSource = Tb.Tables("ViewMovmentItems")
            ' Numbering runs before the summary rows are appended, so only real movement lines get
            ' a serial number.
            SerialNo()
            'لايجاد اجمالي الافقي
            ADDTotal()
            '********************
            ItemNo = ""
            ' Called after the summaries exist, so it lands on the last summary row. ItemNo was
            ' cleared just before, so later loads of this form start without a prefilled item
            ' number.
            MoveRow()
        Catch ex As Exception

        End Try

        ' Outside the Try, so this call and closing the wait form happen even when the query or
        ' totals fail.
        Clsmain.DBOperation()
        Wt.Close()
    End Sub

    ''' <summary>
    ''' Setting CurrentCell makes the grid scroll to that row; errors, for example from the
    ''' InvoiceID column not being available, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        'لتحريك المؤشر للصف الاخير
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Targets the last row by index, Rows.Count - 1; an empty grid is skipped by the
                ' check above.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes Row.Index + 1 into the Sr column, so numbering follows the current display order from
    ''' 1 upward.
    ''' </summary>
    Sub SerialNo()
        '/الترقيم
        Dim Row As DataGridViewRow
        For Each Row In DGVINVOICE.Rows : Row.Cells("Sr").Value = Row.Index + 1 : Next
        '**********
    End Sub

    ''' <summary>
    ''' Fixes rows of FrmValue 25, 26 and 28 whose ProductItem is "0" by moving the quantity to the
    ''' other column. Example: a 26 row with QtyIn 4 becomes QtyIn 0 and QtyOut 4; a 25 row moves
    ''' QtyOut into QtyIn instead.
    ''' </summary>
    Sub SumQty()
        'لتنظيف الفواتير التى تحتوى على الاصناف الاعتمادية عند مرتجع مشتريات
        For I = 0 To Tb.Tables("ViewMovmentItems").Rows.Count - 1
            ' Text "0" in ProductItem, from isnull(...,0) in the SELECT, is what marks the rows to
            ' flip; rows with other values keep the direction the SQL function gave them.
            If Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("FrmValue")) = 25 And Tb.Tables("ViewMovmentItems").Rows(I).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyIn") = Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyOut"))
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyOut") = 0
            ElseIf Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("FrmValue")) = 26 And Tb.Tables("ViewMovmentItems").Rows(I).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyOut") = Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyIn"))
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyIn") = 0
            ElseIf Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("FrmValue")) = 28 And Tb.Tables("ViewMovmentItems").Rows(I).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyOut") = Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyIn"))
                Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyIn") = 0
                ' For FrmValue 28 the value is recomputed from the moved quantity. Example: Price
                ' 2.5 and QtyOut 4 give NetDetails 10.00.
                Tb.Tables("ViewMovmentItems").Rows(I).Item("NetDetails") = Math.Round(Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("Price")) * Val(Tb.Tables("ViewMovmentItems").Rows(I).Item("QtyOut")), 2)
            End If
        Next
        'End لتنظيف الفواتير التى تحتوى على الاصناف الاعتمادية
    End Sub
    ''' <summary>
    ''' Sums TN times TN1 over the grid rows, skipping rows whose TN cell is DBNull, rounded to 2
    ''' places. Example: rows (QtyIn 2, QuantityFull 12) and (QtyIn 1, QuantityFull 6) give 24 + 6 =
    ''' 30. It reads the grid, not Tb, so it only works after binding.
    ''' </summary>
    Function SUMTotalQty(ByVal TN As String, ByVal TN1 As String)
        SUMTotalQty = 0
        Dim R As DataGridViewRow
        For Each R In DGVINVOICE.Rows
            ' DBNull in the first column skips the row.
            If IsDBNull(R.Cells("" & TN & "").Value) = True Then

            Else
                SUMTotalQty = Val(R.Cells("" & TN & "").Value) * Val(R.Cells("" & TN1 & "").Value) + Val(SUMTotalQty)
            End If

        Next
        SUMTotalQty = Math.Round(SUMTotalQty, 2)
    End Function
    ''' <summary>
    ''' DataTable.Compute sums column T over all rows of the table; any failure, such as a missing
    ''' column, returns 0. Rows with a null value in T are ignored by Sum.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends summary rows to Tb: a separator and a total row always, and, only when both
    ''' item-number boxes hold the same item, rows for opening quantity, remaining quantity and
    ''' maximum, minimum and average purchase unit price. The whole body runs in a Try with an empty
    ''' Catch, so a failure stops adding rows silently.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            ' AVPU receives the PriceAverage used to value the remaining quantity; InvoicesCount
            ' holds the remaining quantity itself.
            Dim AVPU As String = ""
            Dim InvoicesCount As String = ""
            '********************************************************"
            Dim WhereStr2 As String = ""
            Dim WhereStr As String = ""
            Dim TreeGroup2, TreeGroup3, TreeGroup4 As String
            Dim WHSTR, DaTe1, DaTe2 As String
            Dim R As DataRow
            DaTe1 = ""
            DaTe2 = ""
            WHSTR = ""
            InvoicesCount = ""
            WhereStr = ""
            WhereStr2 = ""
            '************
            If CmbItemName.Text.Trim <> "" Then
                WhereStr = WhereStr & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If

            '****************

            If CmbGroups.SelectedValue = "0" Then
            Else
                TreeGroup2 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WhereStr = WhereStr & " And MDCodeGroup  in (" & TreeGroup2 & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                TreeGroup3 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WhereStr = WhereStr & " And MDCodeGroup1  in (" & TreeGroup3 & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                WhereStr = WhereStr & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            '********
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                WhereStr = WhereStr & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                WhereStr = WhereStr & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                WhereStr = WhereStr & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            '*********
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                If CmbItemFromNo.Text = CmbItemToNo.Text Then
                    InvoicesCount = Val(SUMTotalQty("QtyIn", "QuantityFull")) - Val(SUMTotalQty("QtyOut", "QuantityFull")) + Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where BranchID=" & BranchID & " and TypeItems<>1 " & WhereStr & ""))
                    ' PriceAverage is read as a single scalar from ViewItems through MaxAccount
                    ' for the same filter.
                    AVPU = Val(Clsmain.MaxAccount("Select PriceAverage from ViewItems where BranchID=" & BranchID & " and TypeItems<>1 " & WhereStr & ""))
                End If
            End If
            '**********************************************************************

            R = Tb.Tables("ViewMovmentItems").NewRow
            ' Separator row with placeholder text and zero quantities; its zeros contribute
            ' nothing when SUMTotalQty reads the grid next.
            R("DateGr") = "======"
            R("TypeDes") = "============"
            R("ItemName") = "=============="
            R("InvoiceID") = 0
            R("NetDetails") = 0
            R("QuantityFull") = 0
            R("QtyIn") = 0
            R("QtyOut") = 0
            Tb.Tables("ViewMovmentItems").Rows.Add(R)

            ' Total row: QtyIn and QtyOut are weighted by QuantityFull through SUMTotalQty, so
            ' they count base units, not the invoice units.
            R = Tb.Tables("ViewMovmentItems").NewRow()
            R("TypeDes") = Clsmain.GetMsg("TotalN")
            R("QtyIn") = SUMTotalQty("QtyIn", "QuantityFull")
            R("QtyOut") = SUMTotalQty("QtyOut", "QuantityFull")
            ' Net total is filled only when one document type is chosen; with all types, index 0,
            ' NetDetails stays empty.
            If CmbOrderDoc.SelectedIndex <> 0 Then
                R("NetDetails") = SumTotal("NetDetails")
            End If
            Tb.Tables("ViewMovmentItems").Rows.Add(R)


            ' The extra block runs only for a single item, with identical from and to numbers; for
            ' ranges or partial input, only the separator and total rows are added.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                If CmbItemFromNo.Text = CmbItemToNo.Text Then
                    If IsDate(DTFrom.Text & " " & FromTime.Text) Then DaTe1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
                    If IsDate(DTTo.Text & " " & ToTime.Text) Then DaTe2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
                    ' WhereStr2 extends WhereStr with the invoice-level filters used by the price
                    ' queries below; without both dates, it starts empty and the item filters are
                    ' not carried into it.
                    If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                        WhereStr2 = WhereStr & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'"
                    End If

                    If CmbCostCenter.SelectedValue = "0" Then
                    Else
                        TreeGroup4 = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                        WHSTR = " And CostCenterID  in (" & TreeGroup4 & ") "
                        WhereStr2 = WhereStr2 & WHSTR
                    End If

                    ' Adds a direct SalesManCode condition on the invoice rows; the block that
                    ' follows adds the item-membership subquery used in FillGridAccount as well.
                    If CmbNameSalesman.SelectedValue = "0" Then
                    Else
                        WhereStr2 = WhereStr2 & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
                    End If

                    If CmbNameSalesman.SelectedValue = "0" Then
                    Else

                        WhereStr2 = WhereStr2 & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And SalesManCode=" & CmbNameSalesman.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
                    End If

                    ' Same customer and supplier subqueries as the main query, so the price
                    ' figures cover the same set of items.
                    If CmbCustomerName.SelectedValue = "0" Then
                    Else
                        WhereStr2 = WhereStr2 & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) and PrCuID=" & CmbCustomerName.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
                    End If
                    If CmbProviderName.SelectedValue = "0" Then
                    Else
                        WhereStr2 = WhereStr2 & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) and PrCuID=" & CmbProviderName.SelectedValue & " And DateGr +' '+ TimeIN  BETWEEN '" & DaTe1 & "' AND '" & DaTe2 & "'))"
                    End If

                    '**********************************************************************
                    R = Tb.Tables("ViewMovmentItems").NewRow
                    R("TypeDes") = Clsmain.GetMsg("QtyOpen")
                    ' Opening quantity is the sum of QuantityIn in ViewItems for non-type-1 items
                    ' in this branch; it takes no date filter.
                    R("QtyIn") = Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where BranchID=" & BranchID & " and TypeItems<>1 " & WhereStr & ""))
                    ' Opening value is QuantityIn times UnitPriceCostOpen summed over the same
                    ' rows, rounded to 2 places.
                    R("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select sum(QuantityIn*UnitPriceCostOpen) from ViewItems where BranchID=" & BranchID & " and TypeItems<>1 " & WhereStr & "")), 2)
                    R("QtyOut") = 0
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)

                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("DateGr") = "======"
                    R("TypeDes") = "============"
                    R("ItemName") = "=============="
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)

                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("TypeDes") = Clsmain.GetMsg("Remain")
                    ' Shows the remaining quantity computed before the total rows existed.
                    R("QtyIn") = Math.Round(Val(InvoicesCount), 2)
                    R("QtyOut") = 0
                    ' Values the remaining quantity at the average price. Example: 25 units at 4.2
                    ' give 105.00.
                    R("NetDetails") = Math.Round(Val(InvoicesCount) * Val(AVPU), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)

                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("DateGr") = "======"
                    R("TypeDes") = "============"
                    R("ItemName") = "=============="
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)


                    '*******************
                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("TypeDes") = Clsmain.GetMsg("MaxPricePu")
                    ' Highest per-unit price over FrmValue 12 invoice lines: NetDetails /
                    ' (Quantity * QuantityFull), rounded. Example: 120 / (2 * 6) = 10. Lines with
                    ' zero quantity count as 0.
                    R("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select Max(case when (Quantity*QuantityFull)=0 then 0 else Round(((NetDetails)/(Quantity*QuantityFull)),2) End) as Price FROM ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FrmValue=12 and FinancialID=" & FinancialID & " " & WhereStr2 & " ")), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)
                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("TypeDes") = Clsmain.GetMsg("MinPricePu")
                    ' Same per-unit expression with Min; because zero-quantity lines yield 0, any
                    ' such line makes the minimum 0.
                    R("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select Min(Case when (Quantity*QuantityFull)=0 then 0 else Round(((NetDetails)/(Quantity*QuantityFull)),2) End) as Price FROM ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FrmValue=12 and FinancialID=" & FinancialID & " " & WhereStr2 & " ")), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)
                    R = Tb.Tables("ViewMovmentItems").NewRow()
                    R("TypeDes") = Clsmain.GetMsg("CostPricePu")
                    ' Average from SumNet; it reads Tb by FrmValue, so the summary rows, which
                    ' have no FrmValue, do not disturb it.
                    R("NetDetails") = Math.Round(Val(SumNet()), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(R)

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Weighted unit cost: (net of FrmValue 12 rows - net of FrmValue 13 rows) / (QtyIn of 12 -
    ''' QtyOut of 13). Example: (1000 - 200) / (50 - 10) = 20. A zero denominator returns 0.
    ''' Quantities here are not multiplied by QuantityFull.
    ''' </summary>
    Function SumNet()
        Try
            Dim Qin, QOt As String
            Dim SumIn, SumOut As String
            ' Compute with a row filter sums only the rows whose FrmValue matches; rows that
            ' SumQty flipped are already in their final columns.
            Qin = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyIn)", "FrmValue=12").ToString), 2)
            QOt = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyOut)", "FrmValue=13").ToString), 2)
            SumIn = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=12").ToString), 2)
            SumOut = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=13").ToString), 2)
            If Val(Qin) - Val(QOt) = 0 Then
                SumNet = 0
            Else
                SumNet = (Val(SumIn) - Val(SumOut)) / (Val(Qin) - Val(QOt))
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the source document of the double-clicked row in the form matching its FrmValue, as an
    ''' MDI child of the same parent. The stored width setting is applied unless it is "0". The
    ''' InvoiceID text ("branch-number") goes through GetInvoiceRef to get the reference passed to
    ''' GetTypeAddj.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' FrmValue is compared as text against a number, which relies on VB's loose
            ' conversion; summary rows have an empty FrmValue, so they end up in the empty Catch
            ' and nothing opens.
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                '***********sales
                Dim Frmsal As New FrmSalesInvoices
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then Frmsal.Width = Clsmain.GetSizeWForm("Sales")
                Frmsal.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frmsal.MdiParent = Me.MdiParent
                Frmsal.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                '*******************************************
                Dim Frmrsal As New FrmReturnSalesInvoices
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then Frmrsal.Width = Clsmain.GetSizeWForm("Sales")
                Frmrsal.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frmrsal.MdiParent = Me.MdiParent
                Frmrsal.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 12 Then
                '*************
                Dim FrmPurch As New FrmPurchaseInvoices
                If Not Clsmain.GetSizeWForm("Purch") = "0" Then FrmPurch.Width = Clsmain.GetSizeWForm("Purch")
                FrmPurch.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmPurch.MdiParent = Me.MdiParent
                FrmPurch.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                '*******************************************
                Dim Frmrpu As New FrmReturnPurchasesInvoices
                If Not Clsmain.GetSizeWForm("RPurch") = "0" Then Frmrpu.Width = Clsmain.GetSizeWForm("RPurch")
                Frmrpu.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frmrpu.MdiParent = Me.MdiParent
                Frmrpu.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 5 Then
                'Transfer
                '*******************************************
                Dim FrmEx As New FrmTransferBranches
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmEx.Width = Clsmain.GetSizeWForm("TrRe")
                FrmEx.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmEx.MdiParent = Me.MdiParent

                FrmEx.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 6 Then
                'Received
                '*****************
                Dim FrmIm As New FrmReceivesBranches
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmIm.Width = Clsmain.GetSizeWForm("TrRe")
                FrmIm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmIm.MdiParent = Me.MdiParent
                FrmIm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 3 Then
                'Saleman
                '*******************************************
                Dim FrmC As New FrmSalemanOutStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmC.Width = Clsmain.GetSizeWForm("TrRe")
                ' This branch and FrmValue 2 pass 1 as the first GetTypeAddj argument; every other
                ' branch passes 0.
                FrmC.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmC.MdiParent = Me.MdiParent

                FrmC.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 4 Then
                'Saleman
                '*****************
                Dim FrmIm As New FrmSalemanIncomingStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmIm.Width = Clsmain.GetSizeWForm("TrRe")
                FrmIm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmIm.MdiParent = Me.MdiParent
                FrmIm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 1 Then
                'Edit Import 
                Dim Fradd As New FrmEditAdjustment
                If Not Clsmain.GetSizeWForm("SoEd") = "0" Then Fradd.Width = Clsmain.GetSizeWForm("SoEd")
                Fradd.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Fradd.MdiParent = Me.MdiParent
                Fradd.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 2 Then
                'Edit Export
                Dim Fradd As New FrmEditAdjustment
                If Not Clsmain.GetSizeWForm("SoEd") = "0" Then Fradd.Width = Clsmain.GetSizeWForm("SoEd")
                ' FrmValue 1 and 2 open the same form, differing only in the first argument, 0 or
                ' 1.
                Fradd.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Fradd.MdiParent = Me.MdiParent
                Fradd.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 7 Then
                Dim FrmAd As New FrmInventoryStocks
                If Not Clsmain.GetSizeWForm("Dif") = "0" Then FrmAd.Width = Clsmain.GetSizeWForm("Dif")
                FrmAd.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmAd.MdiParent = Me.MdiParent


                FrmAd.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                'JobOrder
                Dim FrmC As New FrmInvoiceJobOrder
                If Not Clsmain.GetSizeWForm("Book") = "0" Then FrmC.Width = Clsmain.GetSizeWForm("Book")
                FrmC.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmC.MdiParent = Me.MdiParent

                FrmC.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                'Return JobOrder
                Dim FrmC As New FrmReturnInvoiceJobOrder
                If Not Clsmain.GetSizeWForm("RBook") = "0" Then FrmC.Width = Clsmain.GetSizeWForm("RBook")
                FrmC.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmC.MdiParent = Me.MdiParent
                FrmC.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs before Shown, so the combos hold their default 0 values when Shown triggers the first
    ''' FillGridAccount.
    ''' </summary>
    Private Sub FrmMovementItems_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The from-date comes from the "D" setting; the to-date keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 0 means all document types and order by item name in FillGridAccount.
        CmbOrderDoc.SelectedIndex = 0
        DUOrder.SelectedIndex = 0
        FillComboBoxes()
        ' ItemNo is set through GetItem before the form loads; when present, the from-number and
        ' the item name in the current language are prefilled, which narrows the first report to
        ' that item.
        If ItemNo <> "" Then
            CmbItemFromNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language; other language values leave the
    ''' layout unchanged.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then SetKeyboardLanguage("ar-SA") : Exit Sub
        If currentLanguage = "en-Us" Then SetKeyboardLanguage("en") : Exit Sub

    End Sub
    ''' <summary>
    ''' Stores the item number in ItemNo for Load to read; it has to be called before the form is
    ''' shown to have any effect.
    ''' </summary>
    Public Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Fills each filter combo from a query returning code, Arabic name and English name, then
    ''' selects 0 so each filter starts off. Salesman and cost center are locked to SalesmanPosID or
    ''' CostCenterPosID when those are not "0", so the filter always applies.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DsMain As New DataSet
        Dim Str As String

        ' Sets up auto-complete on the two item-number boxes and the item-name box.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ' MFrmValue selects which kind of MainData rows fill each combo; the same table feeds
        ' unit, class, group, cost center and company.
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, DsMain, Str, "1")
        CmbUnit.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DsMain, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DsMain, Str, "1")
        CmbGroups.SelectedValue = 0

        ' Customers and suppliers come from the same table, split by FrmValueCust 0 and 1, and
        ' limited to the current branch.
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, DsMain, Str, "1")
        CmbCustomerName.SelectedValue = 0

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, DsMain, Str, "1")
        CmbProviderName.SelectedValue = 0

        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DsMain, Str, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Setting SelectedValue after disabling keeps the fixed salesman in place; FillGridAccount
        ' then filters by it on every run.
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        ' Cost center is the only combo filled with "2" as the last argument.
        Clsmain.filldataset(CmbCostCenter, DsMain, Str, "2")
        CmbCostCenter.SelectedValue = 0
        If Not CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        Str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, DsMain, Str, "1")
        CmbWarehouse.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DsMain, Str, "1")
        CmbCompany.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English layout; errors from switching are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog, kind "4", modally and copies its NOR into the
    ''' from-number without checking for "0"; On Error Resume Next skips any failing step.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same search dialog, but the chosen NAMER goes into the name box.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog of kind "10"; a returned NOR of "0" means nothing was chosen
    ''' and the selection is kept. The handlers below follow the same pattern with their own kind
    ''' codes.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbProviderName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "21"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbProviderName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Cost-center search also puts the focus back on the combo after the dialog closes.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim CostCenterFrm As New FrmSearchData
                CostCenterFrm.Frm = "1"
                CostCenterFrm.ShowDialog()
                If CostCenterFrm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CostCenterFrm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Printing uses the rows already in Tb; it does not rerun the query.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file from the startup folder and builds a title with the
    ''' formatted from and to dates. It then passes Tb under the name "ViewMovmentItems" to
    ''' ClsReport and opens FrmMainReport with mode 2. Summary rows in Tb are printed too. Errors
    ''' are swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim DA1, DA2, TITELR As String
            DA1 = ""
            DA2 = ""
            ' Dates are formatted exactly as in FillGridAccount; an invalid date leaves its part
            ' of the title empty.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DA1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DA2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim Report As String = ""
            TITELR = ""
            If currentLanguage = "ar-Sa" Then
                Report = Application.StartupPath & "\MovementItems.rpt"
                TITELR = (" تقرير حركة صنف / أصناف من تاريخ : " & DA1 & " إلى تاريخ : " & DA2 & "")
            ElseIf currentLanguage = "en-Us" Then
                Report = Application.StartupPath & "\MovementItemsEng.rpt"
                TITELR = (" Report Of Movement Item \ Items From Date : " & DA1 & " To Date : " & DA2 & "")
            End If

            Dim ClsReport = New ClsReport
            ClsReport.SetvaluesForReport("", Tb, Report, "ViewMovmentItems")
            Dim TheFORM As New FrmMainReport

            TheFORM.GetValue(2, TITELR)
            TheFORM.Show()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' F7 refreshes and F4 prints, each only while its button is enabled, and Escape closes the
    ''' form. The function returns False on every path, so the key is never marked as handled here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then FillGridAccount() Else Exit Function
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.Escape Then Me.Close()

    End Function

    ''' <summary>
    ''' Same refresh as F7 and Shown.
    ''' </summary>
    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub
    '***********************************
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs the first fill once the form is visible, so the wait form appears over it and the
    ''' combos are already filled by Load.
    ''' </summary>
    Private Sub FrmMovementItems_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        FillGridAccount()
    End Sub

    ''' <summary>
    ''' Item search for the to-number; like the from-number, NOR is copied without the "0" check.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
        End Select
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
