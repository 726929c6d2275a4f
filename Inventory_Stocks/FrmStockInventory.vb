''' <summary>
''' Builds a per-item stock movement report for one branch over a date range and shows it in a grid
''' with a totals row at the bottom. FillGridAccount turns the filter controls into SQL conditions,
''' and GetSum and GetSumPr supply the correlated subqueries for quantities and amounts inside and
''' before the period. After the query fills the shared DataSet Tb, SumQty derives each closing
''' balance and its value, rows are dropped by the sign of that balance, and ADDTotal appends a
''' separator row and a totals row. The branch's permission string sets CostHide, which masks
''' cost-based prices in the grid and is passed to the printed report. The form's Shown event loads
''' the branch permissions and warehouses before the first fill, so CostHide is already set when the
''' grid is formatted.
''' </summary>
Public Class FrmStockInventory
    ''' <summary>
    ''' Shared helper used for lookups, combo filling, search-tree expansion, messages and settings.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the table "EViewMovementItems" that FillGridAccount fills, SumQty and ADDTotal change,
    ''' the grid binds to and BTNPRINTED hands to the report.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Starts True, so cost columns show until SetThisFormPermissions reads the permission for the
    ''' selected branch.
    ''' </summary>
    Dim CostHide As Boolean = True
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Depends on PermissionString being loaded for the current branch first, which
    ''' CmbBranchName_SelectionChangeCommitted does just before calling it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim TempPerm As New Classes.ClsPermissions
        CostHide = TempPerm.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)

    End Sub
    ''' <summary>
    ''' Each filter appends a fragment that starts with "And" to CndCmd, and CndCmd is placed after
    ''' "where ID&lt;&gt; 0". Every filter must therefore come before the ORDER BY fragment added
    ''' further down, which has to stay last.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim CndCmd As String = ""
        Dim ss As String = ""
        ' The wait form is shown and DoEvents lets it paint before the long query blocks the UI
        ' thread. It is closed after the Try block, so it also closes when the query fails.
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Dim Con As New SqlClient.SqlConnection
        Try
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The value returned is placed inside an IN (...) list, so LoadTreeGroup must
                ' return a comma-separated list of codes. The same holds for the company lookup
                ' below.
                Dim MDCodeGroup As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                CndCmd = CndCmd & " And MDCodeGroup  in (" & MDCodeGroup & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MDCodeGroup2 As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                CndCmd = CndCmd & " And MDCodeGroup1  in (" & MDCodeGroup2 & ") "
            End If
            ' The class filter uses the @ClassID parameter, which is added only under the same
            ' non-zero condition further down. The two checks must stay in step.
            If CmbClass.SelectedValue = 0 Then
            Else
                CndCmd = CndCmd & "  And MDCodeGroup2=@ClassID"
            End If

            ' With both numbers given, the filter is a BETWEEN range. With only one given, it
            ' becomes an exact match on that number. With neither, no item-number condition is
            ' added.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                CndCmd = CndCmd & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                CndCmd = CndCmd & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                CndCmd = CndCmd & " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' Matches the typed text anywhere in either the Arabic or the English name column.
                CndCmd = CndCmd & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            ' Index 0 adds no status condition. Index 1 keeps StatsItems = 0 and index 2 keeps
            ' StatsItems = 1.
            If CmbStats.SelectedIndex = 1 Then
                CndCmd = CndCmd & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                CndCmd = CndCmd & "  And StatsItems = 1"
            End If

            ' The list index is shifted by one because index 0 means all types: index 1 gives
            ' TypeItems = 0 and index 3 gives TypeItems = 2.
            If CmbType.SelectedIndex = 0 Then
            Else
                CndCmd = CndCmd & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Keeps only items that appear in an invoice of the chosen document kind for this
            ' branch and financial year, with no date limit. The mapping from index to FrmValue
            ' (1→9, 2→12, 3→5 ... 18→31) must match the ND/Nstore lists in GetSum and GetSumPr.
            If CmbOrderDoc.SelectedIndex = 1 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=9 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=12 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=5 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=6 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=10 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"

            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=13 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=4 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=3 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=23 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=24 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=1 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=2 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=7 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=25 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=26 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=28 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=30 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                CndCmd = CndCmd & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=31 and BranchID=@BranchID and FinancialID=" & FinancialID & "))"

            End If
            ' Chooses which UnitsItems price column feeds PriceAverage, and so Total. Indexes 1, 2
            ' and 5 are the cost-based columns that DGVINVOICE_CellFormatting masks.
            If CmbPrice.SelectedIndex = 0 Then
                ss = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                ss = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                ss = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                ss = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                ss = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                ss = "UnitPriceCostOpen"
            End If

            ' ORDER BY is appended to CndCmd last because CndCmd ends the SELECT text. Index 1
            ' sorts on the name column that matches the UI language.
            If CmbOrder.SelectedIndex = 0 Then
                CndCmd = CndCmd & " Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    CndCmd = CndCmd & " Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    CndCmd = CndCmd & " Order by ItemNameEng"
                End If
            ElseIf CmbOrder.SelectedIndex = 2 Then
                CndCmd = CndCmd & " Order by Groups"
            End If
            Dim ColNameItem As String = ""
            Dim ColNameUnit As String = ""
            Dim ThirdColumn As String = ""
            ' Picks the Arabic or English columns for the item name and for the unit and group
            ' names looked up in MainData.
            If currentLanguage = "ar-Sa" Then
                ColNameItem = "ItemName"
                ColNameUnit = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ColNameItem = "ItemNameEng"
                ColNameUnit = "MNameEng"
            End If

            Dim Cmd As New SqlClient.SqlCommand
            Con.ConnectionString = SqlConstring
            Con.Open()
            Cmd = Con.CreateCommand
            Cmd.CommandType = CommandType.Text
            ' All these parameters are added on every run, even when the query text does not
            ' reference some of them. The date parameters are passed as the date pickers' text.
            Cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Cmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Cmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' @WarehouseID is added only when a warehouse is chosen, matching the condition under
            ' which GetSum and GetSumPr put "WareHouseID=@WarehouseID" into their subqueries.
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Cmd.Parameters.AddWithValue("@WarehouseID", CmbWarehouse.SelectedValue)
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Cmd.Parameters.AddWithValue("@ClassID", CmbClass.SelectedValue)
            End If
            ' OtyO is the opening balance: stored QuantityIn from the Quantity table, plus
            ' incoming moves before @DateFrom, minus outgoing moves before @DateFrom. QtyIn,
            ' QtyOut, InAmount and OutAmount are the in-period sums. QtyC and Total start as 0.00
            ' placeholders for SumQty to fill. PriceAverage is the chosen price for the item's
            ' unit in this branch, or 0 if there is none.
            Cmd.CommandText = "Select ItemID," & ColNameItem & " as ItemName,(Select " & ColNameUnit & " from MainData where MainData.MDCode=Items.MDCodeUnit and MFrmValue=1) as Units,(Select " & ColNameUnit & " from MainData where MainData.MDCode=Items.MDCodeGroup and MFrmValue=2) as Groups,Round(isnull(Round( " & GetSum("S") & ",2),0)+isnull(Round( " & GetSumPr("IE") & ",2),0)-isnull(Round( " & GetSumPr("OE") & ",2),0),2) as OtyO,isnull(Round( " & GetSum("I") & ",2),0)  as QtyIn,isnull(Round( " & GetSum("IN") & ",2),0)  as InAmount,isnull(Round( " & GetSum("O") & ",2),0)  as QtyOut,isnull(Round( " & GetSum("ON") & ",2),0)  as OutAmount,0.00 as QtyC,isnull((Select " & ss & " from UnitsItems where UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.ItemID=Items.ItemID  and  UnitsItems.BranchID=@BranchID),0) as PriceAverage,0.00 as Total from Items where  ID<> 0" & CndCmd & ""
            ' The adapter is built from the text, and its SelectCommand is then swapped for Cmd so
            ' that the parameters added above are sent.
            Dim Ad As New SqlClient.SqlDataAdapter(Cmd.CommandText, Con)
            Ad.SelectCommand = Cmd
            ' Clears the rows left from the previous run, including the old separator and totals
            ' rows, before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "EViewMovementItems")
            ' Must run before the balance filter below, because that filter tests QtyC, which is
            ' only 0.00 until SumQty computes it.
            SumQty()

            ' Index 1 keeps rows with a positive balance, index 2 keeps negative ones, index 3
            ' keeps zero ones, and index 0 keeps all rows. Rows just filled are Unchanged, so
            ' Delete only marks them and the row count stays fixed during the loop. AcceptChanges
            ' then removes the marked rows.
            If CmbQtyBalance.SelectedIndex = 1 Then
                Dim i As Integer
                For i = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(i).Item("QtyC") > 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(i).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(i).Delete()
                    End If
                Next i
                Tb.Tables("EViewMovementItems").AcceptChanges()

            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                Dim i As Integer
                For i = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(i).Item("QtyC") < 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(i).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(i).Delete()
                    End If
                Next i
                Tb.Tables("EViewMovementItems").AcceptChanges()

            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                Dim i As Integer
                For i = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(i).Item("QtyC") = 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(i).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(i).Delete()
                    End If
                Next i
                Tb.Tables("EViewMovementItems").AcceptChanges()
            End If

            ' The grid is bound only after filtering. ADDTotal then adds its rows to the same
            ' bound table, so they appear at the bottom.
            DGVINVOICE.DataSource = Tb.Tables("EViewMovementItems")
            Con.Close()
            ADDTotal()
            ' Runs after ADDTotal so the selection lands on the totals row.
            MoveRow()
        Catch ex As Exception
            ' The error is swallowed; only the connection is closed.
            Con.Close()
        End Try
        Clsmain.DBOperation()
        Frm.Close()

    End Sub
    ''' <summary>
    ''' Making the last row's ItemID cell current scrolls the grid to the bottom. Any failure, for
    ''' example an empty or unbound grid, is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing balance QtyC = OtyO + QtyIn − QtyOut, and Total = PriceAverage × QtyC, each rounded
    ''' to 2 places. Example: OtyO 10, QtyIn 5, QtyOut 3 gives QtyC 12, and with PriceAverage 2.5
    ''' the Total is 30. Val turns a DBNull or empty cell into 0.
    ''' </summary>
    Public Sub SumQty()
        Dim iRow As Integer
        For iRow = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
            Tb.Tables("EViewMovementItems").Rows(iRow)("QtyC") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(iRow)("OtyO")) + Val(Tb.Tables("EViewMovementItems").Rows(iRow)("QtyIn")) - Val(Tb.Tables("EViewMovementItems").Rows(iRow)("QtyOut")), 2)
            Tb.Tables("EViewMovementItems").Rows(iRow)("Total") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(iRow)("PriceAverage")) * Val(Tb.Tables("EViewMovementItems").Rows(iRow)("QtyC")), 2)
        Next iRow
    End Sub

    Public Function GetSum(ByVal NoR As String)

        Dim Sql As Object = ""
        Dim cmdx As String = ""
        Dim Cmd As String = ""
        Dim ND As String = ""
        Dim Nstore As String = ""
        ' ND lists the FrmValue kinds counted as incoming and Nstore those counted as outgoing,
        ' chosen from the document-kind filter. "-1" makes a list match nothing, so that side sums
        ' to 0. Indexes 14–16 put the same kind on both sides, and the ProductItem conditions
        ' below split its lines between in and out.
        If CmbOrderDoc.SelectedIndex = 0 Then
            ND = "1,3,6,10,12,24,25,26,28,30"
            Nstore = "2,4,5,9,13,25,26,28,31"
        ElseIf CmbOrderDoc.SelectedIndex = 1 Then
            ND = "-1"
            Nstore = "9"
        ElseIf CmbOrderDoc.SelectedIndex = 2 Then
            ND = "12"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 3 Then
            ND = "-1"
            Nstore = "5"
        ElseIf CmbOrderDoc.SelectedIndex = 4 Then
            ND = "6"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 5 Then
            ND = "10"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 6 Then
            ND = "-1"
            Nstore = "13"
        ElseIf CmbOrderDoc.SelectedIndex = 7 Then
            ND = "-1"
            Nstore = "4"
        ElseIf CmbOrderDoc.SelectedIndex = 8 Then
            ND = "3"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 9 Then
            ND = "-1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 10 Then
            ND = "24"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 11 Then
            ND = "1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 12 Then
            ND = "-1"
            Nstore = "2"
        ElseIf CmbOrderDoc.SelectedIndex = 13 Then
            ND = "-1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 14 Then
            ND = "25"
            Nstore = "25"
        ElseIf CmbOrderDoc.SelectedIndex = 15 Then
            ND = "26"
            Nstore = "26"
        ElseIf CmbOrderDoc.SelectedIndex = 16 Then
            ND = "28"
            Nstore = "28"
        ElseIf CmbOrderDoc.SelectedIndex = 17 Then
            ND = "30"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 18 Then
            ND = "-1"
            Nstore = "31"
        End If

        ' These conditions are appended after the invoice subquery closes. They therefore filter
        ' the detail rows (or the Quantity rows for "S") by warehouse, and with the checkbox they
        ' exclude rows whose WarehouseID is 0.
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            cmdx = cmdx & "  And WareHouseID=@WarehouseID"
        End If
        If ChKAddSalesInvoice.Checked Then
            cmdx = cmdx & " and WarehouseID<>0"
        End If

        If NoR = "I" Then
            ' Quantities are in base units: (Quantity + QuantityBouns) × QuantityFull, so 3 plus 1
            ' bonus at QuantityFull 12 counts as 48. For kind 25 only lines with ProductItem '0'
            ' count as incoming. For kind 30 only offer lines count. For kinds 26 and 28 only
            ' product lines count.
            Sql = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue in (" & ND & ")  and DateGr>=@DateFrom and DateGr<=@DateTo   and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ") " & cmdx & ")"
        ElseIf NoR = "O" Then
            ' These conditions mirror the incoming side: kind 25 counts its product lines as
            ' outgoing, kinds 26 and 28 count their non-product lines, and kind 31 counts only
            ' offer lines.
            Sql = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (" & Nstore & ")   and DateGr>=@DateFrom and DateGr<=@DateTo  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0')   and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ")" & cmdx & ")"
            ' Kind 23 is not in any Nstore list, so its product lines are added as outgoing by
            ' this extra term. That happens only with all documents (index 0) or kind 23 selected
            ' (index 9).
            If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 9 Then
                Sql = Sql & "+" & "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue =23  and DateGr>=@DateFrom and DateGr<=@DateTo and AllInvoicesDetails.ProductItem<>'0' " & Cmd & ")" & cmdx & ")"
            End If
        ElseIf NoR = "IN" Then
            Sql = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue in (" & ND & ")   and DateGr>=@DateFrom and DateGr<=@DateTo  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ") " & cmdx & ")"
        ElseIf NoR = "ON" Then
            Sql = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (" & Nstore & ")   and DateGr>=@DateFrom and DateGr<=@DateTo  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ")" & cmdx & ")"
            If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 9 Then
                ' For kind 23 the outgoing amount adds TotalDetails, while the other amount terms
                ' sum NetDetails.
                Sql = Sql & "+" & "(Select isnull(SUM(TotalDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue=23  and DateGr>=@DateFrom and DateGr<=@DateTo and AllInvoicesDetails.ProductItem<>'0' " & Cmd & ")" & cmdx & ")"
            End If
        ElseIf NoR = "S" Then
            ' The stored opening quantity has no date or FrmValue condition. Only the branch and
            ' the warehouse conditions apply to it.
            Sql = "(Select isnull(SUM(QuantityIn),0) from  Quantity where Quantity.ItemID=Items.ItemID and BranchID=@BranchID " & cmdx & ")"
        End If
        ' Kind 7 lines are split by sign, for all documents (index 0) or kind 7 alone (index 13).
        ' If QuantityBouns − Quantity ≥ 0 the difference is incoming, otherwise Quantity −
        ' QuantityBouns is outgoing. For example, 8 and 10 give 2 in, and 10 and 7 give 3 out.
        ' These sums are not multiplied by QuantityFull.
        If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 13 Then
            If NoR = "I" Then
                Sql = Sql & "+" & "(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and  AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue =7  and DateGr>=@DateFrom and DateGr<=@DateTo " & Cmd & ") " & cmdx & ")"
            ElseIf NoR = "O" Then
                Sql = Sql & "+" & "(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and   AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7   and DateGr>=@DateFrom and DateGr<=@DateTo " & Cmd & ")" & cmdx & ")"

            ElseIf NoR = "IN" Then
                Sql = Sql & "+" & "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where NetDetails>=0 and AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue=7   and DateGr>=@DateFrom and DateGr<=@DateTo " & Cmd & ") " & cmdx & ")"
            ElseIf NoR = "ON" Then
                ' Negative NetDetails of kind 7 are negated, so they add to OutAmount as a
                ' positive value.
                Sql = Sql & "+" & "(Select -isnull(SUM(NetDetails),0) from  AllInvoicesDetails where NetDetails<0 and AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7  and DateGr>=@DateFrom and DateGr<=@DateTo " & Cmd & ")" & cmdx & ")"
            End If
        End If
        Return Sql
    End Function
    Public Function GetSumPr(ByVal NoR As String)

        Dim Sql As Object = ""
        Dim cmdx As String = ""
        Dim Cmd As String = ""
        Dim ND As String = ""
        Dim Nstore As String = ""
        If CmbOrderDoc.SelectedIndex = 0 Then
            ND = "1,3,6,10,12,24,25,26,28,30"
            Nstore = "2,4,5,9,13,25,26,28,31"
        ElseIf CmbOrderDoc.SelectedIndex = 1 Then
            ND = "-1"
            Nstore = "9"
        ElseIf CmbOrderDoc.SelectedIndex = 2 Then
            ND = "12"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 3 Then
            ND = "-1"
            Nstore = "5"
        ElseIf CmbOrderDoc.SelectedIndex = 4 Then
            ND = "6"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 5 Then
            ND = "10"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 6 Then
            ND = "-1"
            Nstore = "13"
        ElseIf CmbOrderDoc.SelectedIndex = 7 Then
            ND = "-1"
            Nstore = "4"
        ElseIf CmbOrderDoc.SelectedIndex = 8 Then
            ND = "3"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 9 Then
            ND = "-1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 10 Then
            ND = "24"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 11 Then
            ND = "1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 12 Then
            ND = "-1"
            Nstore = "2"
        ElseIf CmbOrderDoc.SelectedIndex = 13 Then
            ND = "-1"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 14 Then
            ND = "25"
            Nstore = "25"
        ElseIf CmbOrderDoc.SelectedIndex = 15 Then
            ND = "26"
            Nstore = "26"
        ElseIf CmbOrderDoc.SelectedIndex = 16 Then
            ND = "28"
            Nstore = "28"
        ElseIf CmbOrderDoc.SelectedIndex = 17 Then
            ND = "30"
            Nstore = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 18 Then
            ND = "-1"
            Nstore = "31"
        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            cmdx = cmdx & "  And WareHouseID=@WarehouseID"
        End If
        If ChKAddSalesInvoice.Checked Then
            cmdx = cmdx & " And WarehouseID<>0"
        End If
        ' Unlike GetSum, the pre-period sums leave out rows whose TypeItems is 1 or 6.
        cmdx = cmdx & " And TypeItems not in (1,6)"
        If NoR = "IE" Then
            Sql = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue in (" & ND & ")  and  DateGr<@DateFrom and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ") " & cmdx & ")"
        ElseIf NoR = "OE" Then
            Sql = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (" & Nstore & ")   and DateGr<@DateFrom  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0')   and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & Cmd & ")" & cmdx & ")"
            If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 9 Then
                Sql = Sql & "+" & "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue =23  and DateGr<@DateFrom and AllInvoicesDetails.ProductItem<>'0' " & Cmd & ")" & cmdx & ")"
            End If
        End If
        ' Applies the same kind 7 split by sign as GetSum, limited to dates before the period.
        If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 13 Then
            If NoR = "IE" Then
                Sql = Sql & "+" & "(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and  AllInvoicesDetails.ItemID=Items.ItemID  and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=" & FinancialID & " and  FrmValue =7  and DateGr<@DateFrom " & Cmd & ") " & cmdx & ")"
            ElseIf NoR = "OE" Then
                Sql = Sql & "+" & "(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and   AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7   and DateGr<@DateFrom " & Cmd & ")" & cmdx & ")"
            End If

        End If

        Return Sql
    End Function
    ''' <summary>
    ''' Sums one column of the result table with DataTable.Compute. An empty table gives DBNull,
    ''' which ToString turns into "", and Val turns that into 0. Any error, such as an unknown
    ''' column name, also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("EViewMovementItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row and then a totals row. The separator's numeric cells are set to 0 so
    ''' the totals computed afterwards over the whole table are unchanged. PriceAverage is not
    ''' totalled.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Row As DataRow
            Row = Tb.Tables("EViewMovementItems").NewRow
            Row("ItemID") = "====="
            Row("ItemName") = "======="
            Row("QtyIn") = 0
            Row("QtyOut") = 0
            Row("PriceAverage") = 0
            Row("OtyO") = 0
            Row("QtyC") = 0
            Row("InAmount") = 0
            Row("OutAmount") = 0
            Row("Total") = 0
            Tb.Tables("EViewMovementItems").Rows.Add(Row)
            Row = Tb.Tables("EViewMovementItems").NewRow
            ' An empty ItemID on the totals row makes DGVINVOICE_CellDoubleClick ignore it.
            Row("ItemID") = ""
            Row("ItemName") = Clsmain.GetMsg("TotalN")
            Row("OtyO") = SumTotal("OtyO")
            Row("QtyOut") = SumTotal("QtyOut")
            Row("QtyIn") = SumTotal("QtyIn")
            Row("InAmount") = SumTotal("InAmount")
            Row("OutAmount") = SumTotal("OutAmount")
            Row("QtyC") = SumTotal("QtyC")
            Row("Total") = SumTotal("Total")
            Tb.Tables("EViewMovementItems").Rows.Add(Row)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog and copies the chosen number into the box. Errors
    ''' are skipped by On Error Resume Next.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "4"
                SearchForm.ShowDialog()
                Me.CmbItemFromNo.Text = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "4"
                SearchForm.ShowDialog()
                Me.CmbItemToNo.Text = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "4"
                SearchForm.ShowDialog()
                ' The name search uses NAMER, so the box receives the item's name rather than its
                ' number.
                Me.CmbItemName.Text = SearchForm.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "10"
                SearchForm.ShowDialog()
                ' A result of "0" leaves the current selection unchanged. The same rule applies to
                ' the class, company, warehouse and branch searches below.
                If SearchForm.NOR <> "0" Then Me.CmbGroups.SelectedValue = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "11"
                SearchForm.ShowDialog()
                If SearchForm.NOR <> "0" Then Me.CmbClass.SelectedValue = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "13"
                SearchForm.ShowDialog()
                If SearchForm.NOR <> "0" Then Me.CmbCompany.SelectedValue = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "14"
                SearchForm.ShowDialog()
                If SearchForm.NOR <> "0" Then Me.CmbWarehouse.SelectedValue = SearchForm.NOR
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchForm As New BasicData.FrmSearchData
                SearchForm.Frm = "16"
                SearchForm.ShowDialog()
                If SearchForm.NOR <> "0" Then Me.CmbBranchName.SelectedValue = SearchForm.NOR
        End Select
    End Sub
    ''' <summary>
    ''' The branch list is loaded first so the current BranchID can be selected. FillComboBoxes then
    ''' loads the warehouses of that branch. The defaults are: average price (index 2), all
    ''' balances, order by name, all documents, all types and all statuses.
    ''' </summary>
    Private Sub FrmStockInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        End If
        CmbBranchName.SelectedValue = CInt(BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbPrice.SelectedIndex = 2
        CmbQtyBalance.SelectedIndex = 0
        CmbOrder.SelectedIndex = 1
        CmbOrderDoc.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        FillComboBoxes()

    End Sub
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            ' The name box switches the keyboard to the language of the UI, while the number boxes
            ' always use English.
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Each list is preset to 0, the value FillGridAccount treats as no filter. The warehouse list
    ''' depends on the branch already selected in CmbBranchName.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim ds1 As New DataSet
        Dim sSQL As String = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchName.SelectedValue & " "
        Clsmain.filldataset(CmbWarehouse, ds1, sSQL, "1")
        CmbWarehouse.SelectedValue = 0

        Dim ds2 As New DataSet
        sSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds2, sSQL, "1")
        CmbGroups.SelectedValue = 0

        Dim ds4 As New DataSet
        sSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds4, sSQL, "1")
        CmbCompany.SelectedValue = 0

        Dim ds3 As New DataSet
        sSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds2, sSQL, "1")
        CmbClass.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab to move focus. F4 prints and F7 refreshes, each only while its
    ''' button is enabled, and Escape closes the form. No value is assigned, so the function returns
    ''' False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F4 Then
            If BtnPrint1.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridAccount()
            Else
            End If
        End If

        If keyData = Keys.Escape Then Me.Close()

    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridAccount()
    End Sub

    Private Sub BtnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint1.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Does nothing when the grid has no rows. Otherwise it passes the whole DataSet, including the
    ''' separator and totals rows, to the report file that matches the language. The header carries
    ''' the date range and the branch–warehouse caption, and CostHide goes to the report form.
    ''' </summary>
    Function BTNPRINTED()

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Rpath As String = ""
                Dim Header As String = ""
                If currentLanguage = "ar-Sa" Then
                    Rpath = Application.StartupPath & "\InventoryMovementStock.rpt"
                    Header = " تقرير حركة المخزون من تاريخ : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    Rpath = Application.StartupPath & "\InventoryMovementStockEng.rpt"
                    Header = " Report Of Movement Inventory From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
                Dim Obj As New Reports.ClsReport
                Obj.SetvaluesForReport("", Tb, Rpath, "EViewMovementItems")
                Dim frm As New Reports.FrmMainReport
                Dim Branch As String = ""
                Branch = CmbBranchName.Text & " - " & CmbWarehouse.Text
                frm.GetValueHi5(3, Header, CmbOrderDoc.Text, Branch, CostHide, 0)
                frm.Show()
            End If
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Passes the item number to the movement form through the shared ItemNo value, so it must be
    ''' set before that form is shown. Empty item numbers are ignored, and so are errors.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When the chosen price is cost-based (index 1, 2 or 5) and CostHide is False, each
    ''' PriceAverage and Total cell is shown as asterisks of the same length. For example, "12.50"
    ''' appears as "*****". The underlying data is not changed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If Not CostHide Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the branch permissions and warehouse list before the first fill, so CostHide is
    ''' current before any cell is formatted.
    ''' </summary>
    Private Sub FrmStockInventory_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbBranchName_SelectionChangeCommitted(sender, e)
        Call FillGridAccount()
    End Sub

    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' PermissionString is read for the user and the newly chosen branch before
    ''' SetThisFormPermissions uses it. The warehouse list is then reloaded for that branch and
    ''' reset to 0.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        Dim ds1 As New DataSet
        Clsmain.filldataset(CmbWarehouse, ds1, "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchName.SelectedValue & " ", "1")
        CmbWarehouse.SelectedValue = 0

    End Sub

End Class
