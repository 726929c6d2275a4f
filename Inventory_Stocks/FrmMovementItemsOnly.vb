' Shows the stock movement of one item over a date range as a grid. The grid has an opening
' balance row, one row per invoice line, a running balance, and totals for quantity in and out. It
' can print the grid or open the source document of a row. FillGridAccountFirst drives each load:
' it computes the opening quantity, seeds the ItemMovementOnly table of the shared Tb dataset with
' one opening row, and calls FillGridAccount. FillGridAccount appends the movement rows, then
' ADDTotal appends a separator row and two total rows. SumTN then fills QtyBalance from the top
' down until it meets the separator, and a SelectedValue of "0" in any filter combo means that
' filter is skipped.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports PointOfSales
Imports Purchases
Imports Reports

''' <summary>
''' Form for the item movement report; all the report data lives in Tb, which is rebuilt on each
''' load and is also what the print path passes to the report.
''' </summary>
Public Class FrmMovementItemsOnly
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the ItemMovementOnly table. Its columns come from the literal column list of the Items
    ''' query in FillGridAccountFirst, and every other method reads that table or appends rows to
    ''' it.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Adapter for the opening-row query; it is replaced on every load and only its Fill is used
    ''' here.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Builder attached to Ad on each load; FillGridAccount and GetTotalPeriod each declare a local
    ''' cmd that hides this field inside them.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#Region "How To Use Function"
    ''' <summary>
    ''' Entry point for a load, called by BtnShow, F7 and the Load event. It computes the opening
    ''' quantity, creates the opening row, then delegates to FillGridAccount, SumTN and MoveRow in
    ''' that order.
    ''' </summary>
    Private Sub FillGridAccountFirst()
        ' The wait form is shown and DoEvents lets it paint before the blocking database work
        ' starts; every exit path below closes it.
        Dim frmP As New FrmPleaseWait()
        frmP.Show()
        Application.DoEvents()
        Try
            Dim Str As String, StrSearch As String = ""
            ' An item number is required, because both the opening-row query and the balance are
            ' computed for a single item.
            If CmbItemNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
                CmbItemNo.Focus()
                frmP.Close()
                Exit Sub
            End If
            ' The filter for the ViewItems sum uses the item, branch, warehouse and batch, but not
            ' the unit, document type, cost center or salesman filters.
            If CmbItemNo.Text.Trim <> "" Then StrSearch = StrSearch & " And ItemID = N'" & CmbItemNo.Text.Replace("'", "''") & "' "
            If CmbBranchName.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & " and  BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If TxtBatchNo.Text.Trim <> "" Then
                StrSearch = StrSearch & "  And BatchNo=N'" & TxtBatchNo.Text.Replace("'", "''") & "'"
            End If
            ' Opening quantity is the QuantityIn sum from ViewItems plus the net of matching lines
            ' dated before DTFrom from GetTotalPeriod. For example, 30 from ViewItems plus 10 from
            ' earlier lines gives 40.
            Dim Total As String = Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where  TypeItems<>1 " & StrSearch & "")) + GetTotalPeriod()
            Dim SName As String = ""
            ' Picks the item name column that matches the UI language; any other language leaves
            ' SName empty.
            If currentLanguage = "ar-Sa" Then
                SName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                SName = "ItemNameEng"
            End If
            ' The literal columns here define the whole schema of ItemMovementOnly, which
            ' FillGridAccount and ADDTotal then fill. Any column added to the report must be added
            ' to this select as well. If no Items row matches, Rows(0) below raises and the empty
            ' Catch ends the load with the table left empty.
            Ad = New SqlClient.SqlDataAdapter("SELECT  '' as InvoiceCode,  ItemID, " & SName & " as ItemName, '' as InvoiceID, '' as DateGr,N'" & Clsmain.GetMsg("PorBal") & "' as TypeDes,'' as Unit, 0 as QuantityFull,0.00 as CostPrice,0.00 as Price,0.00 as NetDetails, 0.00 as QtyIn, 0.00  as QtyOut,0.00 as QtyBalance,0 as FrmValue, '0' as ProductItem,'' as PCName,0 as BraID,'' as BranchName FROM Items where ID <>0 and ItemID='" & CmbItemNo.Text.Replace("'", "''") & "'", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear removes the rows of every table in Tb but keeps the columns, so a reload does
            ' not stack onto the previous result.
            Tb.Clear()
            Ad.Fill(Tb, "ItemMovementOnly")
            ' The opening total goes into QtyIn when it is zero or positive. When it is negative,
            ' it is written to QtyOut with its sign kept. For example, Total 40 gives QtyIn 40 and
            ' QtyOut 0, while Total -5 gives QtyIn 0 and QtyOut -5.
            If Val(Total) >= 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyIn") = Val(Total)
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyOut") = 0
            ElseIf Val(Total) < 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyIn") = 0
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyOut") = Val(Total)
            End If
            ' The opening row shows no price or net amount.
            Tb.Tables("ItemMovementOnly").Rows(0).Item("Price") = DBNull.Value
            Tb.Tables("ItemMovementOnly").Rows(0).Item("NetDetails") = DBNull.Value
            ' SumTN starts its running balance from this cell, not from QtyIn and QtyOut, so the
            ' opening row's sign split does not affect the balance.
            Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyBalance") = Val(Total)
            ' FillGridAccount must run first because it appends the movement rows and, through
            ' ADDTotal, the separator row that SumTN stops at.
            FillGridAccount()
            SumTN()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after the Try block whether the load succeeded or failed, before the wait form is
        ' closed.
        Clsmain.DBOperation()
        frmP.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell in the InvoiceID column of the last grid row, which scrolls the grid
    ''' to the totals. Any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the Sr cells with each row's index, so the opening row gets 0. It runs before
    ''' ADDTotal, so the summary rows appended afterwards are not numbered here.
    ''' </summary>
    Public Sub SerialNo()
        For Each T As DataGridViewRow In DGVINVOICE.Rows
            T.Cells("Sr").Value = T.Index
        Next
    End Sub
    ''' <summary>
    ''' Fills QtyBalance with a running balance in row order, so the balance follows whatever ORDER
    ''' BY was chosen in DUOrder. It returns the last balance computed.
    ''' </summary>
    Public Function SumTN()
        Dim Sum As Object = 0
        For I As Integer = 0 To Tb.Tables("ItemMovementOnly").Rows.Count - 1
            ' The separator row written by ADDTotal ends the walk. Its balance is blanked, and the
            ' total rows below it are left untouched.
            If Tb.Tables("ItemMovementOnly").Rows(I).Item("TypeDes") = "============" Then
                Tb.Tables("ItemMovementOnly").Rows(I).Item("QtyBalance") = DBNull.Value
                Exit For
            End If
            ' The first row is the opening row, whose QtyBalance already holds the opening total.
            If I = 0 Then
                Sum = Tb.Tables("ItemMovementOnly").Rows(I).Item("QtyBalance")
            Else
                ' Each later row adds its in quantity and subtracts its out quantity. For example,
                ' an opening of 40, then QtyIn 10, then QtyOut 15 gives balances of 50 and 35.
                Sum = Val(Tb.Tables("ItemMovementOnly").Rows(I).Item("QtyIn")) - Val(Tb.Tables("ItemMovementOnly").Rows(I).Item("QtyOut")) + Val(Sum)
                Tb.Tables("ItemMovementOnly").Rows(I).Item("QtyBalance") = Math.Round(Val(Sum), 2)
            End If
        Next
        Return Sum
    End Function
#End Region
#Region "Over Write Function"
    ''' <summary>
    ''' Appends one row per matching invoice line in the date range to ItemMovementOnly, then binds
    ''' the grid, numbers the rows and adds the totals. Any error is shown in a message box.
    ''' </summary>
    Private Sub FillGridAccount()
        Try
            Dim Str As String, FV As String = 0, StrSearch As String = ""
            ' The date range and item are sent as parameters, while the combo-based filters are
            ' concatenated as numbers.
            StrSearch = StrSearch & " And DateGr  BETWEEN @DateFrom AND @DateTo"
            ' FV is the language flag passed to dbo.DesInvoice, selecting 0 for Arabic and 1 for
            ' English.
            If currentLanguage = "ar-Sa" Then
                FV = 0
            ElseIf currentLanguage = "en-Us" Then
                FV = 1
            End If
            If CmbItemNo.Text.Trim <> "" Then StrSearch = StrSearch & " And ItemID = @ItemID "
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If TxtBatchNo.Text.Trim <> "" Then
                StrSearch = StrSearch & "  And BatchNo=@BatchNo"
            End If
            ' Maps the CmbOrderDoc index to a FrmValue filter. Index 0, or any index above 18,
            ' adds no filter. The same list is repeated in GetTotalPeriod, and both lists must
            ' change together so the opening balance and the rows agree.
            If CmbOrderDoc.SelectedIndex = 1 Then
                StrSearch = StrSearch & " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                StrSearch = StrSearch & " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                StrSearch = StrSearch & " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                StrSearch = StrSearch & " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                StrSearch = StrSearch & " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                StrSearch = StrSearch & " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                StrSearch = StrSearch & " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                StrSearch = StrSearch & " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                StrSearch = StrSearch & " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                StrSearch = StrSearch & " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                StrSearch = StrSearch & " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                StrSearch = StrSearch & " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                StrSearch = StrSearch & " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                StrSearch = StrSearch & " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                StrSearch = StrSearch & " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                StrSearch = StrSearch & " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                StrSearch = StrSearch & " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                StrSearch = StrSearch & " and  FrmValue=31"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Code As String = ""
                ' LoadTreeCostCenter returns the IDs for the chosen cost center, and that string
                ' is placed unchanged inside IN ( ).
                Dim ID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, Code)
                Dim Str1 As String
                Str1 = " And CostCenterID  in (" & ID & ") "
                StrSearch = StrSearch & Str1
            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                StrSearch = StrSearch & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & " And  BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            ' When checked, only lines with a nonzero WarehouseID are kept.
            If ChKAddSalesInvoice.Checked Then StrSearch = StrSearch & " and WarehouseID<>0"
            If CmbUnit.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            ' The ORDER BY is appended last because StrSearch is added after every other condition
            ' in the final query. Any new condition must be added before this block.
            If DUOrder.SelectedIndex = 0 Then
                StrSearch = StrSearch & " Order by Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 1 Then
                StrSearch = StrSearch & " Order by DateGr"
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrSearch = StrSearch & " Order by QtyIn "
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrSearch = StrSearch & " Order by QtyOut "
            End If
            ' Language-specific column names for the item, the unit, the customer or provider
            ' name, and the branch name.
            Dim N1 As String = "", N2 As String = "", N3 As String = "", BN As String = ""
            If (currentLanguage = "ar-Sa") Then
                N1 = "ItemName"
                N3 = "MName"
                N2 = "PCName"
                BN = "dbo.BranchsAndWarehouse.BWBrWaName"
            ElseIf (currentLanguage = "en-Us") Then
                N1 = "ItemNameEng"
                N3 = "MNameEng"
                N2 = "PCNameEng"
                BN = "dbo.BranchsAndWarehouse.BWBrWaNameEng"
            End If
            Dim con As New SqlConnection

            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            ' All four parameters are always added, even when the matching condition was not
            ' appended. The dates are passed as the text of the pickers.
            cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            cmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BatchNo", TxtBatchNo.Text)
            con.Open()
            ' Excludes the listed FrmValue types and keeps type 23 lines only when ProductItem is
            ' nonzero. It keeps types 30 and 31 only when OfferItem is nonzero, and limits rows to
            ' the current FinancialID. For type 7 the quantity is negated before
            ' dbo.QuantityIn0rOut splits it into in and out. InvoiceID is returned as
            ' "BwCodeID-InvoiceID", the form later passed to GetInvoiceRef.
            cmd.CommandText = "SELECT " & BN & " as BranchName, dbo.AllInvoices.BranchID as BraID,dbo.AllInvoices.InvoiceCode, dbo.AllInvoicesDetails.ItemID,(Select " & N1 & " from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID) as ItemName, CAST(BranchsAndWarehouse.BwCodeID AS Nvarchar) + N'-' + CAST(dbo.AllInvoices.InvoiceID AS Nvarchar) As InvoiceID, dbo.AllInvoices.DateGr,dbo.DesInvoice(dbo.AllInvoices.FrmValue," & FV & ") as TypeDes,(Select " & N3 & " from  MainData where  MainData.MDCode=dbo.AllInvoicesDetails.UnitID) as Unit, dbo.AllInvoicesDetails.QuantityFull,dbo.AllInvoicesDetails.CostPrice,dbo.AllInvoicesDetails.Price, case When dbo.AllInvoices.FrmValue=23 then   dbo.AllInvoicesDetails.TotalDetails else dbo.AllInvoicesDetails.NetDetails End As NetDetails,Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn, case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut,0.00 as QtyBalance,dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem, CASE WHEN dbo.AllInvoices.PrCuID = 0 THEN dbo.AllInvoices.CustomerName ELSE (SELECT " & N2 & " FROM ProviderCustomers WHERE ProviderCustomers.ProviderCustomerID = dbo.AllInvoices.PrCuID AND ProviderCustomers.BranchID = dbo.AllInvoices.BranchID) END as PCName FROM  dbo.AllInvoices INNER JOIN  dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode LEFT OUTER JOIN  dbo.BranchsAndWarehouse ON dbo.AllInvoices.BranchID = dbo.BranchsAndWarehouse.BWCode  where   AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38) and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and  AllInvoices.FinancialID=" & FinancialID & "" & StrSearch & ""
            Dim Reader As SqlDataReader
            Reader = cmd.ExecuteReader
            Dim nic As DataRow
            ' Every reader value goes through ToString and Val, so NULL columns become empty text
            ' or 0 instead of raising.
            While Reader.Read
                nic = Tb.Tables("ItemMovementOnly").NewRow
                nic("BraID") = Reader("BraID").ToString
                nic("InvoiceCode") = Reader("InvoiceCode").ToString
                nic("ItemID") = Reader("ItemID").ToString
                nic("ItemName") = Reader("ItemName").ToString
                nic("InvoiceID") = Reader("InvoiceID").ToString
                nic("DateGr") = Reader("DateGr").ToString
                nic("TypeDes") = Reader("TypeDes").ToString
                nic("Unit") = Reader("Unit").ToString
                nic("QuantityFull") = Val(Reader("QuantityFull").ToString)
                nic("Price") = Val(Reader("Price").ToString)
                nic("CostPrice") = Val(Reader("CostPrice").ToString)
                nic("NetDetails") = Val(Reader("NetDetails").ToString)
                ' For FrmValue 25, 26 and 28 lines whose ProductItem is "0", the direction is
                ' swapped. On type 25 the out value is booked as in, and on types 26 and 28 the in
                ' value is booked as out.
                If Val(Reader("FrmValue").ToString) = 25 And Reader("ProductItem").ToString = "0" Then
                    nic("QtyIn") = Val(Reader("QtyOut").ToString) * Val(Reader("QuantityFull").ToString)
                    nic("QtyOut") = 0
                ElseIf Val(Reader("FrmValue").ToString) = 26 And Reader("ProductItem").ToString = "0" Then
                    nic("QtyIn") = 0
                    nic("QtyOut") = Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                ElseIf Val(Reader("FrmValue").ToString) = 28 And Reader("ProductItem").ToString = "0" Then
                    nic("QtyIn") = 0
                    nic("QtyOut") = Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                Else
                    ' Quantities are scaled by QuantityFull. For example, QtyIn 3 with
                    ' QuantityFull 12 gives 36.
                    nic("QtyIn") = Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                    nic("QtyOut") = Val(Reader("QtyOut").ToString) * Val(Reader("QuantityFull").ToString)
                End If
                ' Price is recomputed as the net amount, rounded to 3 places, divided by the
                ' booked quantity. For example, 120.5 over 36 gives about 3.347. A line with no in
                ' or out quantity keeps the Price read from the line.
                If Val(nic("QtyIn")) > 0 Then
                    nic("Price") = Math.Round(Val(Reader("NetDetails").ToString), 3) / Val(nic("QtyIn"))
                ElseIf Val(nic("QtyOut")) > 0 Then
                    nic("Price") = Math.Round(Val(Reader("NetDetails").ToString), 3) / Val(nic("QtyOut"))
                End If
                ' Always 0.00 from the query; SumTN overwrites it later.
                nic("QtyBalance") = Val(Reader("QtyBalance").ToString)
                nic("ProductItem") = Reader("ProductItem").ToString
                nic("PCName") = Reader("PCName").ToString
                nic("BranchName") = Reader("BranchName").ToString
                nic("FrmValue") = Reader("FrmValue").ToString
                Tb.Tables("ItemMovementOnly").Rows.Add(nic)
            End While
            cmd.Dispose()
            Reader.Close()
            con.Close()

            ' Binding happens after all rows are added. SerialNo runs before ADDTotal, so only the
            ' opening and movement rows are numbered.
            DGVINVOICE.DataSource = Tb.Tables("ItemMovementOnly")
            SerialNo()
            ADDTotal()
            ' Clears the item handed in through GetItem, so it is used for only one automatic
            ' load.
            ItemNo = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sums one column over the grid rows with a nonempty InvoiceID, skipping DBNull cells, and
    ''' rounds the result to 2 places. This leaves out the opening row and the separator and total
    ''' rows, whose InvoiceID is empty.
    ''' </summary>
    Public Function SUMTotalQty(TN As String) As Object
        Dim Sum As Object = 0
        For Each T As DataGridViewRow In DGVINVOICE.Rows
            If T.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(T.Cells("" & TN & "").Value) Then
                Else
                    Sum = Val(T.Cells("" & TN & "").Value) + Val(Sum)
                End If
            End If
        Next
        Sum = Math.Round(Val(Sum), 2)
        Return Sum
    End Function
    ''' <summary>
    ''' Like SUMTotalQty, but it only counts rows whose TQ column is above 0. For example,
    ''' NetDetails is summed only over lines with QtyIn greater than 0.
    ''' </summary>
    Public Function SUMTotalNet(TN As String, TQ As String) As Object
        Dim Sum As Object = 0
        For Each T As DataGridViewRow In DGVINVOICE.Rows
            If T.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(T.Cells("" & TN & "").Value) Then
                Else
                    If Val(T.Cells("" & TQ & "").Value) > 0 Then
                        Sum = Val(T.Cells("" & TN & "").Value) + Val(Sum)
                    End If
                End If
            End If
        Next
        Sum = Math.Round(Val(Sum), 2)
        Return Sum
    End Function
    ''' <summary>
    ''' Appends three rows after the movement rows: a separator row and the in and out total rows.
    ''' It must run while the grid holds only the opening and movement rows, because the sums read
    ''' the grid.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim nc As DataRow = Tb.Tables("ItemMovementOnly").NewRow
            nc("InvoiceID") = ""
            nc("DateGr") = "======"
            ' SumTN stops at this exact TypeDes text, so the two strings must stay identical.
            nc("TypeDes") = "============"
            nc("ItemName") = "=============="
            nc("NetDetails") = 0
            nc("QuantityFull") = 0
            nc("QtyIn") = 0
            nc("QtyOut") = 0
            Tb.Tables("ItemMovementOnly").Rows.Add(nc)
            nc = Nothing
            nc = Tb.Tables("ItemMovementOnly").NewRow
            nc("InvoiceID") = ""
            ' The in total row carries the summed QtyIn and the net amount of the lines with QtyIn
            ' greater than 0.
            nc("TypeDes") = Clsmain.GetMsg("QtyInPer")
            nc("QtyIn") = SUMTotalQty("QtyIn")
            nc("QtyOut") = 0
            nc("NetDetails") = SUMTotalNet("NetDetails", "QtyIn")
            Tb.Tables("ItemMovementOnly").Rows.Add(nc)
            nc = Nothing
            nc = Tb.Tables("ItemMovementOnly").NewRow
            nc("InvoiceID") = ""
            ' The out total row carries the summed QtyOut and the net amount of the lines with
            ' QtyOut greater than 0.
            nc("TypeDes") = Clsmain.GetMsg("QtyOutPer")
            nc("QtyIn") = 0
            nc("QtyOut") = SUMTotalQty("QtyOut")
            nc("NetDetails") = SUMTotalNet("NetDetails", "QtyOut")
            Tb.Tables("ItemMovementOnly").Rows.Add(nc)
            nc = Nothing
        Catch ex As Exception
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Computes net amount per unit for the rows of the ViewMovmentItems table in Tb: the FrmValue
    ''' 12 sums minus the FrmValue 13 sums. For example, quantities 100 and 20 with amounts 500 and
    ''' 100 give 400 / 80 = 5. It returns 0 when the quantities cancel and Nothing if any step
    ''' raises.
    ''' </summary>
    Public Function SumNet()
        Try
            Dim QI1 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyIn)", "FrmValue=12").ToString), 2)
            Dim QI2 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyOut)", "FrmValue=13").ToString), 2)
            Dim QI3 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=12").ToString), 2)
            Dim QI4 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=13").ToString), 2)
            If Val(QI1) - Val(QI2) = 0 Then
                Return 0
            Else
                Return (Val(QI3) - Val(QI4)) / (Val(QI1) - Val(QI2))
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the source document of the double-clicked row in the matching form, as an MDI child of
    ''' this form's parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Only rows of the logged-in branch open a document. The separator and total rows
            ' carry no BraID, so they exit here.
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
            Else
                Exit Sub
            End If
            ' The document form is chosen by the row's FrmValue, and each form may be sized from
            ' GetSizeWForm when that returns something other than "0". FrmValue types with no
            ' branch here do nothing.
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                Dim SalesInvoice As New FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then SalesInvoice.Width = Clsmain.GetSizeWForm("Sales")
                SalesInvoice.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                SalesInvoice.MdiParent = Me.MdiParent
                SalesInvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                Dim ReturnSalesInvoice As New FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then ReturnSalesInvoice.Width = Clsmain.GetSizeWForm("Sales")
                ReturnSalesInvoice.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ReturnSalesInvoice.MdiParent = Me.MdiParent
                ReturnSalesInvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 12 Then
                Dim PurchasesInvoice As New FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then PurchasesInvoice.Width = Clsmain.GetSizeWForm("Purch")
                PurchasesInvoice.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                PurchasesInvoice.MdiParent = Me.MdiParent
                PurchasesInvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                Dim ReturnPurchasesInvoices As New FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then ReturnPurchasesInvoices.Width = Clsmain.GetSizeWForm("RPurch")
                ReturnPurchasesInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ReturnPurchasesInvoices.MdiParent = Me.MdiParent
                ReturnPurchasesInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 5 Then
                Dim TransferBranches As New FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then TransferBranches.Width = Clsmain.GetSizeWForm("TrRe")
                TransferBranches.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                TransferBranches.MdiParent = Me.MdiParent
                TransferBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 6 Then
                Dim RecivesBranches As New FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then RecivesBranches.Width = Clsmain.GetSizeWForm("TrRe")
                RecivesBranches.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                RecivesBranches.MdiParent = Me.MdiParent
                RecivesBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 3 Then
                Dim ExchangesBranches As New FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then ExchangesBranches.Width = Clsmain.GetSizeWForm("TrRe")
                ' FrmValue 3 passes 1 as the first argument to GetTypeAddj where most branches
                ' pass 0.
                ExchangesBranches.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ExchangesBranches.MdiParent = Me.MdiParent
                ExchangesBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 4 Then
                Dim IncomingExchangesBranches As New FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then IncomingExchangesBranches.Width = Clsmain.GetSizeWForm("TrRe")
                IncomingExchangesBranches.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                IncomingExchangesBranches.MdiParent = Me.MdiParent
                IncomingExchangesBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 1 Then
                Dim EditAdjustment As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then EditAdjustment.Width = Clsmain.GetSizeWForm("SoEd")
                EditAdjustment.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                EditAdjustment.MdiParent = Me.MdiParent
                EditAdjustment.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 2 Then
                Dim EditAdjustment As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then EditAdjustment.Width = Clsmain.GetSizeWForm("SoEd")
                ' FrmValue 1 and 2 open the same form, differing only in the first GetTypeAddj
                ' argument, 0 or 1.
                EditAdjustment.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                EditAdjustment.MdiParent = Me.MdiParent
                EditAdjustment.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 7 Then
                Dim InventoryStocks As New FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then InventoryStocks.Width = Clsmain.GetSizeWForm("Dif")
                InventoryStocks.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                InventoryStocks.MdiParent = Me.MdiParent
                InventoryStocks.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                Dim Booking As New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then Booking.Width = Clsmain.GetSizeWForm("Book")
                Booking.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Booking.MdiParent = Me.MdiParent
                Booking.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                Dim BookingReturn As New PointOfSales.FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then BookingReturn.Width = Clsmain.GetSizeWForm("RBook")
                BookingReturn.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                BookingReturn.MdiParent = Me.MdiParent
                BookingReturn.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the net quantity of matching lines dated before DTFrom in the current FinancialID.
    ''' It uses the same filters as FillGridAccount, apart from the date range and the sort. It
    ''' returns "0" when nothing matches; if reading fails it shows the error and returns what was
    ''' summed so far.
    ''' </summary>
    Public Function GetTotalPeriod()
        ' Starts as "0", so no matching lines yields "0".
        Dim TotalQty As Object = "0"
        Try
            Dim Str As String, StrSearch As String = ""
            ' Only lines strictly before DTFrom are counted; DTTo and the sort order play no part
            ' in a sum.
            StrSearch = StrSearch & " And DateGr  < @DateFrom"
            If CmbItemNo.Text.Trim <> "" Then StrSearch = StrSearch & " And ItemID = @ItemID "
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & " And  BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                StrSearch = StrSearch & " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If TxtBatchNo.Text.Trim <> "" Then
                StrSearch = StrSearch & "  And BatchNo=@BatchNo"
            End If
            If CmbOrderDoc.SelectedIndex = 1 Then
                StrSearch = StrSearch & " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                StrSearch = StrSearch & " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                StrSearch = StrSearch & " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                StrSearch = StrSearch & " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                StrSearch = StrSearch & " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                StrSearch = StrSearch & " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                StrSearch = StrSearch & " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                StrSearch = StrSearch & " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                StrSearch = StrSearch & " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                StrSearch = StrSearch & " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                StrSearch = StrSearch & " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                StrSearch = StrSearch & " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                StrSearch = StrSearch & " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                StrSearch = StrSearch & " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                StrSearch = StrSearch & " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                StrSearch = StrSearch & " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                StrSearch = StrSearch & " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                StrSearch = StrSearch & " and  FrmValue=31"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Code As String = ""
                Dim ID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, Code)
                Dim Str1 As String
                Str1 = " And CostCenterID  in (" & ID & ") "
                StrSearch = StrSearch & Str1
            End If
            Dim con As New SqlConnection
            If CmbNameSalesman.SelectedValue <> "0" Then
                StrSearch = StrSearch & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If ChKAddSalesInvoice.Checked Then StrSearch = StrSearch & " and WarehouseID<>0"

            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BatchNo", TxtBatchNo.Text)
            con.Open()
            ' Uses the same exclusions, type 7 negation and FinancialID limit as the
            ' FillGridAccount query, so the opening balance follows the same rules as the listed
            ' rows.
            cmd.CommandText = "SELECT dbo.AllInvoices.BranchID as BraID, dbo.AllInvoicesDetails.QuantityFull,Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn, case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut,dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem FROM         dbo.AllInvoices INNER JOIN         dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode  where    AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38) and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and  AllInvoices.FinancialID=" & FinancialID & "" & StrSearch & ""
            Dim Reader As SqlDataReader
            Reader = cmd.ExecuteReader
            Dim nic As DataRow
            ' Applies the same 25, 26 and 28 direction swap as FillGridAccount and scales by
            ' QuantityFull. For example, an ordinary line with QtyIn 2 and QuantityFull 6 adds 12.
            While Reader.Read
                If Val(Reader("FrmValue").ToString) = 25 And Reader("ProductItem").ToString = "0" Then
                    TotalQty = Val(TotalQty) + Val(Reader("QtyOut").ToString) * Val(Reader("QuantityFull").ToString)
                ElseIf Val(Reader("FrmValue").ToString) = 26 And Reader("ProductItem").ToString = "0" Then
                    TotalQty = Val(TotalQty) - Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                ElseIf Val(Reader("FrmValue").ToString) = 28 And Reader("ProductItem").ToString = "0" Then
                    TotalQty = Val(TotalQty) - Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                ElseIf Val(Reader("QtyIn").ToString) > 0 Then
                    TotalQty = Val(TotalQty) + Val(Reader("QtyIn").ToString) * Val(Reader("QuantityFull").ToString)
                ElseIf Val(Reader("QtyOut").ToString) > 0 Then
                    TotalQty = Val(TotalQty) - Val(Reader("QtyOut").ToString) * Val(Reader("QuantityFull").ToString)
                End If
            End While
            cmd.Dispose()
            Reader.Close()
            con.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return TotalQty
    End Function
    ''' <summary>
    ''' Sets the defaults: no document type filter and sort by date. FillComboBoxes must run before
    ''' FillDataBranch, because the latter filters by the branch it selects.
    ''' </summary>
    Private Sub FrmMovementItemsOnly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbOrderDoc.SelectedIndex = 0
        DUOrder.SelectedIndex = 1
        FillComboBoxes()
        FillDataBranch()
        ' An item set through GetItem before the form loads triggers an immediate load.
        If ItemNo <> "" Then
            CmbItemNo.Text = ItemNo
            FillGridAccountFirst()
        End If
    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Handles both CmbItemNo and TxtBatchNo, switching the keyboard to English; errors are
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus, TxtBatchNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog. Its number and name are copied into both boxes
    ''' even if nothing was picked, and On Error Resume Next ignores any failure.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchDataProduct As New FrmSearchData
                SearchDataProduct.Frm = "4"
                SearchDataProduct.ShowDialog()
                CmbItemNo.Text = SearchDataProduct.NOR
                CmbItemName.Text = SearchDataProduct.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchDataProduct As New FrmSearchData
                SearchDataProduct.Frm = "4"
                SearchDataProduct.ShowDialog()
                CmbItemNo.Text = SearchDataProduct.NOR
                CmbItemName.Text = SearchDataProduct.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Stores the item for the next Load of this form; it has effect only if called before the form
    ''' is shown. It always returns Nothing.
    ''' </summary>
    Public Function GetItem(ItemR As String)
        ItemNo = ItemR
        Return Nothing
    End Function
    ''' <summary>
    ''' Links the item number and name boxes for autocomplete, loads the units, and loads the
    ''' branches with the logged-in branch selected.
    ''' </summary>
    Public Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Dim DT As New DataSet
        Dim Str As String
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, DT, Str, "1")
        CmbUnit.SelectedValue = 0
        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DT, Str, "1")
        CmbBranchName.SelectedValue = CInt(BranchID)
    End Sub
    ''' <summary>
    ''' Reloads the cost center, warehouse and salesman lists for the selected branch, or all of
    ''' them when the branch is "0". It is called on Load and whenever the user commits a branch
    ''' change. Each list is reset to 0.
    ''' </summary>
    Public Sub FillDataBranch()
        Dim DT As New DataSet
        Dim Str As String
        If CmbBranchName.SelectedValue = "0" Then
            Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Else
            Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & CmbBranchName.SelectedValue & ""
        End If
        Clsmain.filldataset(CmbCostCenter, DT, Str, "2")
        CmbCostCenter.SelectedValue = 0
        ' A nonzero CostCenterPosID fixes the cost center filter to that value and disables the
        ' combo.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        If CmbBranchName.SelectedValue = "0" Then
            Str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted"
        Else
            Str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchName.SelectedValue & ""
        End If
        Clsmain.filldataset(CmbWarehouse, DT, Str, "1")
        CmbWarehouse.SelectedValue = 0
        If CmbBranchName.SelectedValue = "0" Then
            Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where SalesManCode<>0"
        Else
            Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & CmbBranchName.SelectedValue & ""
        End If
        Clsmain.filldataset(CmbNameSalesman, DT, Str, "1")
        CmbNameSalesman.SelectedValue = 0
    End Sub
#Region "How To Used Printeng"
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints only when the grid has rows. It passes the whole Tb dataset, with its opening,
    ''' movement and total rows, to the report.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim SPath As String = ""
                Dim PathLogo As String = ""
                ' The report file is chosen by UI language and by ShowBranchPrint, which selects
                ' the layout with the branch column. The title carries the date range.
                If currentLanguage = "ar-Sa" Then
                    If ShowBranchPrint.Checked = False Then
                        SPath = Application.StartupPath & "\MovementItemsOnly.rpt"
                    Else
                        SPath = Application.StartupPath & "\MovementItemsOnlyBranch.rpt"
                    End If
                    PathLogo = " تقرير حركة صنف تفصيلي من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    If ShowBranchPrint.Checked = False Then
                        SPath = Application.StartupPath & "\MovementItemsOnlyEng.rpt"
                    Else
                        SPath = Application.StartupPath & "\MovementItemsOnlyBranchEng.rpt"
                    End If
                    PathLogo = " Report Of Movement Item Detials From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
                Dim Rpt As New ClsReport()
                Rpt.SetvaluesForReport("", Tb, SPath, "ItemMovementOnly")
                Dim frmR As New FrmMainReport
                Dim Str As String = ""
                ' Header line built from the visible branch and cost center texts.
                Str = CmbBranchName.Text & " - " & CmbCostCenter.Text
                frmR.GetValue3(3, PathLogo, Str)
                frmR.Show()
            End If
        Catch ex As Exception
        End Try

    End Function
#End Region
    ''' <summary>
    ''' F7 reloads and F4 prints, each only when the matching button is enabled. Escape closes the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                FillGridAccountFirst()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccountFirst()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog with the given Frm code. The combo takes the result
    ''' only when it is not "0", and errors are ignored. The same pattern is used for the unit, cost
    ''' center, salesman and warehouse combos below.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewSearchDealer As New FrmSearchData
                NewSearchDealer.Frm = "16"
                NewSearchDealer.ShowDialog()
                If NewSearchDealer.NOR <> "0" Then
                    CmbBranchName.SelectedValue = NewSearchDealer.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Only a user's committed branch choice reloads the dependent lists; setting SelectedValue in
    ''' code does not fire this handler.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        FillDataBranch()
    End Sub
    Private Sub CmbUnit_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewSearchPayments As New FrmSearchData
                NewSearchPayments.Frm = "15"
                NewSearchPayments.ShowDialog()
                If NewSearchPayments.NOR <> "0" Then
                    CmbUnit.SelectedValue = NewSearchPayments.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewSearchPayments As New FrmSearchData
                NewSearchPayments.Frm = "1"
                NewSearchPayments.ShowDialog()
                If NewSearchPayments.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = NewSearchPayments.NOR
                End If
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewSearchData As New FrmSearchData
                NewSearchData.Frm = "26"
                NewSearchData.ShowDialog()
                If NewSearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = NewSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewSearchData As New FrmSearchData
                NewSearchData.Frm = "14"
                NewSearchData.ShowDialog()
                If NewSearchData.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = NewSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehouse.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Shows the BranchName column only when branch printing is checked, matching the report layout
    ''' chosen in BTNPRINTED.
    ''' </summary>
    Private Sub ShowBranchPrint_CheckedChanged(sender As Object, e As EventArgs) Handles ShowBranchPrint.CheckedChanged
        If ShowBranchPrint.Checked Then
            DGVINVOICE.Columns("BranchName").Visible = True
        Else
            DGVINVOICE.Columns("BranchName").Visible = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim PermObj As New ClsPermissions

        ' The branch filter stays editable only when the user's permission string grants
        ' permission 402.
        CmbBranchName.Enabled = PermObj.HasPermission(PermissionString, 402)

    End Sub
    Private Sub FrmMovementItemsOnly_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs after Load, so CmbBranchName already holds the logged-in branch when the permission
        ' string is read for it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()

    End Sub

    ''' <summary>
    ''' Fills the item name from the typed number in the UI language.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        If currentLanguage = "ar-Sa" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
        End If
    End Sub
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        If currentLanguage = "ar-Sa" Then
            ' Fills the item number from the typed name, using the name column of the current UI
            ' language.
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
        End If
    End Sub
End Class
