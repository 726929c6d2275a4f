' Recalculates the average cost price of stock items for one branch and financial year and can
' write the result back to the item units. FillGridAccount builds one SQL query from the filter
' controls, with GetSum supplying a correlated subquery for each quantity or value total. It loads
' the result into the shared DataSet Tb, lets SumQty derive the new cost per row, then applies the
' hide filter, ADDTotal and MoveRow. UPDATARECORDBALANCECARDACCOUNT walks the grid rows up to the
' separator row that ADDTotal appends, updates UnitsItems for each item and then reloads the grid.
Imports Classes
Imports BasicData
Public Class FrmManCostPriceItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "PurchaseCosyPrice", which is refilled on every load. After each load
    ''' it also carries the separator and total rows, so code reading the rows must stop at the
    ''' separator.
    ''' </summary>
    Private Tb As New DataSet
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the WHERE fragment Str and ORDER BY fragment Str2 from the filters, runs the query,
    ''' computes CostPriceNew, hides rows, then binds the table and appends totals. The same routine
    ''' reloads the grid after a save.
    ''' </summary>
    Private Sub FillGridAccount()
        ' The wait form is shown and DoEvents lets it paint before the long query blocks the UI
        ' thread.
        Dim F As New FrmPleaseWait
        F.Show()
        Application.DoEvents()
        Try
            Dim Str, Str2 As String
            Dim StrGroups, StrCompany As String
            Str = "" : Str2 = ""
            ' Lists the invoice FrmValue codes that make an item appear in the list. Codes 12 and
            ' 13 are always included; 6, 24 and 3 are added by the same checkboxes that switch on
            ' the matching GetSum terms.
            Dim S = "12,13"


            ' "0" is the all entry that FillComboBoxes selects. Any other value is passed to
            ' LoadTreeGroup, and its text goes inside IN (...), so it must come back as a
            ' comma-separated code list.
            If CmbGroups.SelectedValue = "0" Then
            Else
                StrGroups = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str = Str & " And MDCodeGroup  in (" & StrGroups & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                StrCompany = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Str = Str & " And MDCodeGroup1  in (" & StrCompany & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Str = Str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            ' With both boxes filled the IDs are a range; with only one filled that single ID must
            ' match. For example, From 100 and To empty gives ItemID = 100.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str = Str & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            ' Index 0 means no filter; any other index n filters on TypeItems = n - 1. For
            ' example, index 2 gives TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Str = Str & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Index 0 applies no status filter; index 1 keeps StatsItems 0 and index 2 keeps
            ' StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                Str = Str & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Str = Str & "  And StatsItems = 1"
            End If
            If ChKReceiveBranach.Checked = True Then
                S += ",6"
            End If
            If ChKReceiveProduction.Checked = True Then
                S += ",24"
            End If
            If ChKAddIncome.Checked = True Then
                S += ",3"
            End If
            ' Keeps only items with at least one detail line on an invoice of the chosen branch
            ' and FinancialID whose FrmValue is in S. For example, with only production checked, S
            ' is "12,13,24".
            Str = Str & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and FrmValue in (" & S & ")))"
            ' Index 0 sorts by ID and index 1 by the name column of the current language. Load
            ' selects index 1.
            If CmbOrder.SelectedIndex = 0 Then
                Str2 = " Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Str2 = " Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    Str2 = " Order by ItemNameEng"
                End If
            End If
            ' The chosen name column is aliased to ItemName, so the grid column binds the same way
            ' in either language.
            Dim Field As String = ""
            If currentLanguage = "ar-Sa" Then
                Field = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Field = "ItemNameEng"
            End If
            ' Qty adds FrmValue 12 quantities, subtracts 13 and adds the enabled 6, 24 and 3
            ' terms; Amount does the same with values. UnitPriceCostOpen here holds the total
            ' opening value, not a unit price. CostPriceNew starts as the constant 0.00 until
            ' SumQty fills it. CostPriceOld is the largest UnitPriceAverage of the item's
            ' MDCodeUnit unit in the branch, which is why MDCodeUnit is in the GROUP BY.
            Ad = New SqlClient.SqlDataAdapter("Select ItemID," & Field & " as ItemName,Round(" & GetSum("OQ") & ",3) as QuantityIn,Round(" & GetSum("OC") & ",3) as UnitPriceCostOpen, Round(isnull(" & GetSum("QP") & "" _
                                              & "-" & GetSum("RQP") & "" _
                                              & "+" & GetSum("QRB") & "" _
                                              & "+" & GetSum("QRP") & "" _
                                              & "+" & GetSum("QINS") & ",0),3) as Qty,Round(isnull(" & GetSum("NP") & "" _
                                              & "-" & GetSum("RNP") & "" _
                                              & "+" & GetSum("NRB") & "" _
                                              & "+" & GetSum("NRP") & "" _
                                              & "+" & GetSum("NINS") & ",0),3) as Amount,Round(isnull(" & GetSum("EX") & ",0),3) as AmountExp,0.00 as CostPriceNew,Round(isnull(" & GetSum("LP") & ",0),3) as LastPrice" _
                                              & " , Round((isnull((select max(UnitPriceAverage) from UnitsItems where UnitsItems.ItemID=Items.ItemID and UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & CmbBranchName.SelectedValue & "),0)),3) as CostPriceOld " _
                                              & " from Items where  ID<>0" & Str & " Group By ItemID," & Field & ",MDCodeUnit" & Str2 & "", SqlConstring)
            ' All three parameters are added on every run, even when Str does not mention them.
            ' SQL Server accepts declared parameters that the text does not use.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Empties the previous load, including its total rows, because Fill would otherwise
            ' append the new rows after the old ones.
            Tb.Clear()
            Ad.Fill(Tb, "PurchaseCosyPrice")
            ' SumQty must run before the hide filter, because filter 1 compares CostPriceNew,
            ' which is still 0 until it is computed.
            SumQty()
            ' Index 1 keeps only rows whose stored average already equals the new cost; index 2
            ' keeps only rows whose stored average equals the last price; index 0 keeps every row.
            ' Rows are Unchanged after Fill, so Delete only marks them and the index loop stays
            ' valid. AcceptChanges then removes the marked rows.
            If CmbHideItems.SelectedIndex = 1 Then
                For I As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count - 1
                    If Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("CostPriceOld")) = Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("CostPriceNew")) Then

                    Else
                        Tb.Tables("PurchaseCosyPrice").Rows(I).BeginEdit()
                        Tb.Tables("PurchaseCosyPrice").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("PurchaseCosyPrice").AcceptChanges()
            ElseIf CmbHideItems.SelectedIndex = 2 Then
                For I As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count - 1
                    If Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("CostPriceOld")) = Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("LastPrice")) Then

                    Else
                        Tb.Tables("PurchaseCosyPrice").Rows(I).BeginEdit()
                        Tb.Tables("PurchaseCosyPrice").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("PurchaseCosyPrice").AcceptChanges()
            End If
            ' ADDTotal adds its rows to the table that is already bound, so they show at the
            ' bottom of the grid. MoveRow then moves to them.
            DGVINVOICE.DataSource = Tb.Tables("PurchaseCosyPrice")
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' These two steps sit after the Try, so the wait form also closes when the load fails and
        ' the error has been shown.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    ''' <summary>
    ''' After ADDTotal the last row is the total row, so selecting it scrolls the grid to the end.
    ''' An empty grid is skipped and errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums a column over every row of the table; DBNull cells are skipped and the zeros in the
    ''' separator row change nothing. The result is rounded to 2 places although the columns carry
    ''' 3, so 1.005 + 2.004 shows as 3.01. Any error, such as a missing table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Dim TT As Object
            TT = Val(Tb.Tables("PurchaseCosyPrice").Compute("Sum(" & T & ")", String.Empty).ToString())
            Return Math.Round(TT, 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sets CostPriceNew = (Amount + opening value + AmountExp) / (Qty + opening quantity), rounded
    ''' to 3 places. Example: opening quantity 10 worth 50, Qty 30 with Amount 170, and expenses 20
    ''' gives 240 / 40 = 6.000.
    ''' </summary>
    Public Sub SumQty()
        For I As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count - 1
            ' When both quantities sum to 0 the new cost is set to 0 instead of dividing by zero.
            ' This includes a case like +5 and -5.
            If Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("Qty")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("QuantityIn")) = 0 Then
                Tb.Tables("PurchaseCosyPrice").Rows(I)("CostPriceNew") = 0
            Else
                Tb.Tables("PurchaseCosyPrice").Rows(I)("CostPriceNew") = Math.Round((Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("Amount")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("UnitPriceCostOpen")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("AmountExp"))) / (Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("Qty")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(I)("QuantityIn"))), 3)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the SQL text of one subquery correlated on Items.ItemID and limited to the chosen
    ''' branch and FinancialID. A term whose checkbox is off returns the number 0, which
    ''' concatenates as "0", so the caller's arithmetic stays valid. Every quantity term counts
    ''' (Quantity + QuantityBouns) * QuantityFull.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        If NoR = "QP" Then
            ' Example: Quantity 5 plus QuantityBouns 1 with QuantityFull 12 counts as 72.
            GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =12)),0)"
        ElseIf NoR = "RQP" Then
            GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =13)),0)"
        ElseIf NoR = "QRB" Then
            If ChKReceiveBranach.Checked = True Then
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =6)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "NP" Then
            ' The value terms for codes 12 and 13 use NetDetails - TaxDetails. The terms for codes
            ' 6, 24 and 3 use NetDetails as it stands.
            GetSum = "isnull((Select Round(isnull(SUM(NetDetails-TaxDetails),0),3) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =12)),0)"
        ElseIf NoR = "RNP" Then
            GetSum = "isnull((Select Round(isnull(SUM(NetDetails-TaxDetails),0),3) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =13)),0)"
        ElseIf NoR = "NRB" Then
            If ChKReceiveBranach.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),3) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =6)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "LP" Then
            If ChKReceiveBranach.Checked = True Then
                ' Takes the detail line with the highest ID among this item's lines on matching
                ' invoices, and divides its Price by QuantityFull. For example, Price 60 with
                ' QuantityFull 12 gives 5.000. With ChKReceiveBranach checked, code 6 lines can
                ' also supply the last price.
                GetSum = "isnull((Select Round(Price/QuantityFull,3)  from AllInvoicesDetails  where  AllInvoicesDetails.ItemID=Items.ItemID and ID=(Select Max(ID) from AllInvoicesDetails as AllInvoicesDetails1 Where AllInvoicesDetails1.ItemID=AllInvoicesDetails.ItemID and AllInvoicesDetails1.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue In (6,12)))),0)"
            Else
                GetSum = "isnull((Select Round(Price/QuantityFull,3)  from AllInvoicesDetails  where  AllInvoicesDetails.ItemID=Items.ItemID and ID=(Select Max(ID) from AllInvoicesDetails as AllInvoicesDetails1 Where AllInvoicesDetails1.ItemID=AllInvoicesDetails.ItemID and AllInvoicesDetails1.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =12))),0)"
            End If
        ElseIf NoR = "EX" Then
            If ChKAddExpenssPurchase.Checked = True Then
                ' Gives each line a share of its invoice's Amount in proportion to the line's
                ' value without tax. For example, Amount 100 on an invoice worth 1000 without tax,
                ' with a line worth 250, adds 25. Invoices with a zero Amount or a zero value
                ' without tax are left out.
                GetSum = "isnull((Select Round(SUM((isnull(Amount,0)/(NetInv-TaxAmount))*(NetDetails-TaxDetails)),3) from  ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.ItemID=Items.ItemID and BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and FrmValue =12 and Amount<>0 and (NetInv-TaxAmount)<>0),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "OQ" Then
            ' The opening quantity comes from the Quantity table for the branch and is not
            ' filtered by FinancialID.
            GetSum = "isnull((Select isnull(SUM(QuantityIn),0) from  Quantity where Quantity.ItemID=Items.ItemID and Quantity.BranchID=" & CmbBranchName.SelectedValue & "),0)"
        ElseIf NoR = "OC" Then
            ' Sums QuantityIn * UnitPriceCostOpen, so 10 units at 5 contribute 50. That is why
            ' SumQty adds this value to Amount.
            GetSum = "isnull((Select isnull(SUM(QuantityIn*UnitPriceCostOpen),0) from  ViewItems where ViewItems.ItemID=Items.ItemID and ViewItems.BranchID=" & CmbBranchName.SelectedValue & "),0)"
        ElseIf NoR = "QINS" Then
            If ChKAddIncome.Checked = True Then
                ' Code 3 quantities and values are counted only on invoices with PayType=1.
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =3 and PayType=1)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "NINS" Then
            If ChKAddIncome.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),3) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =3 and PayType=1)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "QRP" Then
            If ChKReceiveProduction.Checked = True Then
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =24)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "NRP" Then
            If ChKReceiveProduction.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),3) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =24 )),0)"
            Else
                GetSum = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Appends a separator row whose marker text ("=====" in ItemID, "=======" in ItemName) the
    ''' double-click handler, the save loop and RowsAdded test for. It then appends a totals row
    ''' whose ItemID is left empty. If an error occurs it is swallowed, and any rows already added
    ''' stay.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim RowTotal As DataRow = Tb.Tables("PurchaseCosyPrice").NewRow
            RowTotal("ItemID") = "====="
            RowTotal("ItemName") = "======="
            RowTotal("Qty") = 0
            RowTotal("Amount") = 0
            RowTotal("CostPriceNew") = 0
            RowTotal("LastPrice") = 0
            RowTotal("CostPriceOld") = 0
            RowTotal("AmountExp") = 0
            Tb.Tables("PurchaseCosyPrice").Rows.Add(RowTotal)
            Dim RowTotal1 As DataRow = Tb.Tables("PurchaseCosyPrice").NewRow

            ' The totals row label comes from the message table through GetMsg, so it follows the
            ' interface language.
            RowTotal1("ItemName") = Clsmain.GetMsg("TotalN")
            RowTotal1("Qty") = SumTotal("Qty")
            RowTotal1("Amount") = SumTotal("Amount")
            RowTotal1("CostPriceNew") = SumTotal("CostPriceNew")
            RowTotal1("LastPrice") = SumTotal("LastPrice")
            RowTotal1("CostPriceOld") = SumTotal("CostPriceOld")
            RowTotal1("AmountExp") = SumTotal("AmountExp")
            RowTotal1("QuantityIn") = SumTotal("QuantityIn")
            RowTotal1("UnitPriceCostOpen") = SumTotal("UnitPriceCostOpen")
            Tb.Tables("PurchaseCosyPrice").Rows.Add(RowTotal1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Skips the totals row (empty ID) and the separator row. For any other row it sets the shared
    ''' ItemNo to the row's ID before opening FrmMovementItems under the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString = "" OrElse DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString = "=====" Then
                Exit Sub
            End If

            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
            Dim FRMD As New FrmMovementItems
            FRMD.MdiParent = Me.MdiParent
            FRMD.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The branch list is filled in the current language before the current BranchID is selected.
    ''' FillComboBoxes then sets the group, class and company filters to 0, and GetSetting applies
    ''' number formats to the grid columns.
    ''' </summary>
    Private Sub FrmManCostPriceItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        End If
        CmbBranchName.SelectedValue = CInt(BranchID)
        CmbTypeMan.SelectedIndex = 0
        CmbHideItems.SelectedIndex = 0

        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbOrder.SelectedIndex = 1
        Call FillComboBoxes()
        Call GetSetting()
    End Sub
    ''' <summary>
    ''' Reads PriceDeci and takes its length minus 2 as the number of decimals in the grid format.
    ''' For example, a five-character setting such as "0.000" gives "N3". Any error leaves the
    ''' existing formats unchanged.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim CS As New SqlClient.SqlConnection
            CS.ConnectionString = SqlConstring
            Dim COM As New SqlClient.SqlCommand
            COM.Connection = CS
            CS.Open()
            COM.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim RE As SqlClient.SqlDataReader = COM.ExecuteReader
            If RE.Read Then
                Price3 = RE("PriceDeci")
                Price3D = Val(Len(Price3)) - 2
            End If
            COM.Dispose()
            RE.Close()
            CS.Close()
            DGVINVOICE.Columns("Amount").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("AmountExp").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("CostPriceNew").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("LastPrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("CostPriceOld").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the group (MFrmValue 2), class (17) and company (6) lists. Each list is then set to 0,
    ''' the value FillGridAccount treats as no filter.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DSG, DSC, DSCM As New DataSet
        Dim StrC As String

        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        StrC = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DSG, StrC, 1)
        CmbGroups.SelectedValue = 0
        StrC = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DSG, StrC, 1)
        CmbClass.SelectedValue = 0
        StrC = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DSCM, StrC, 1)
        CmbCompany.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog in mode "4" and copies the chosen number into the
    ''' From box. On Error Resume Next lets any failure pass silently.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemFromNo.Text = F.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the same item search as the From box and fills the To box with the chosen number.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemToNo.Text = F.NOR
        End Select
    End Sub

    ''' <summary>
    ''' The branch search uses mode "16". The selection changes only when the dialog returns
    ''' something other than "0".
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "16"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbBranchName.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' This box takes the dialog's NAMER rather than NOR, so it receives the item's name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemName.Text = F.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' The group, class and company searches use modes "10", "11" and "13". Each keeps the current
    ''' selection when the dialog returns "0".
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "10"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbGroups.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "11"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbClass.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "13"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCompany.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Maps Enter to Tab, F7 to show, F9 to save and Escape to close. F7 and F9 act only while
    ''' their buttons are enabled. No return value is ever set, so the function returns False and
    ''' every key still goes through normal processing.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.F9 Then
            If BtnManten.Enabled = True Then
                UPDATARECORDBALANCECARDACCOUNT()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Colours the CostPriceOld cell pink when it equals the recalculated CostPriceNew and yellow
    ''' otherwise. Errors, such as rows without these values, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try


            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("CostPriceNew").Value) = Val(DGVINVOICE.Rows(e.RowIndex).Cells("CostPriceOld").Value) Then
                DGVINVOICE.Item(DGVINVOICE.Columns.Item("CostPriceOld").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            Else
                DGVINVOICE.Item(DGVINVOICE.Columns.Item("CostPriceOld").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default. It then updates UnitsItems for every grid row
    ''' above the separator, using one open connection and one reused command.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim Message As String
        Message = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), Clsmain.GetMsg("HeaderRepN"),
            MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
        If Message = vbNo Then
            Exit Sub
        End If
        Dim CS As New SqlClient.SqlConnection
        CS.ConnectionString = SqlConstring
        If CS.State = ConnectionState.Closed Then CS.Open()
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = CS
        CMD.CommandType = CommandType.Text
        Try
            ' Only rows still shown in the grid are written, so the hide filter also limits what
            ' is saved. The loop stops at the separator, so the totals row is never saved.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("ItemName").Value.ToString = "=======" Then
                        Exit For
                    End If
                    CMD.Parameters.Clear()
                    ' Index 0 writes both the last price into UnitPriceCost and the new cost into
                    ' UnitPriceAverage. Index 1 writes only UnitPriceAverage and index 2 writes
                    ' only UnitPriceCost.
                    If CmbTypeMan.SelectedIndex = 0 Then
                        ' The price is formatted with the invariant culture so the SQL text always
                        ' uses "." as the decimal mark. It is multiplied by each UnitsItems row's
                        ' own Qty; for example, a new cost of 6 on a unit with Qty 12 stores
                        ' 72.000.
                        CMD.CommandText = "Update  UnitsItems set [UnitPriceCost]=Round(" & Val(row.Cells("LastPrice").Value).ToString(Globalization.CultureInfo.InvariantCulture) & "*Qty,3) ,[UnitPriceAverage]=Round(" & Val(row.Cells("CostPriceNew").Value).ToString(Globalization.CultureInfo.InvariantCulture) & "*Qty,3)  where ItemID= @ItemID and BranchID=" & CmbBranchName.SelectedValue & ""
                    ElseIf CmbTypeMan.SelectedIndex = 1 Then
                        CMD.CommandText = "Update  UnitsItems set [UnitPriceAverage]=Round(" & Val(row.Cells("CostPriceNew").Value).ToString(Globalization.CultureInfo.InvariantCulture) & "*Qty,3)  where ItemID= @ItemID and BranchID=" & CmbBranchName.SelectedValue & ""
                    ElseIf CmbTypeMan.SelectedIndex = 2 Then
                        CMD.CommandText = "Update  UnitsItems set [UnitPriceCost]=Round(" & Val(row.Cells("LastPrice").Value).ToString(Globalization.CultureInfo.InvariantCulture) & "*Qty,3)  where ItemID= @ItemID and BranchID=" & CmbBranchName.SelectedValue & ""
                    End If
                    CMD.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    ' Each item is written on its own. If one fails, earlier items stay updated
                    ' and the grid is reloaded after the error is shown.
                    CMD.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تحديث أسعار الاصناف", 14, EnumDoc.Edit, row.Cells("ItemID").Value.ToString, CmbBranchName.SelectedValue)
                End If
            Next row
            ' The reload reads back the stored averages, so saved rows show CostPriceOld equal to
            ' CostPriceNew and turn pink.
            FillGridAccount()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            FillGridAccount()
        End Try
        ' The command and connection are closed after the Try, so they also close when a save
        ' error has been caught.
        CMD.Dispose()
        CS.Close()

    End Sub

    Private Sub FrmManCostPriceItems_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    Private Sub FrmManCostPriceItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 for every real item row whenever rows are added. It stops at the
    ''' separator row so the summary rows stay unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim Number As Integer = 1
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                If row.Cells("ItemName").Value = "=======" Then
                    Exit For
                End If
                row.Cells("S").Value = Number
                Number = Number + 1
            End If
        Next row
    End Sub

    Private Sub BtnManten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManten.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub

    ''' <summary>
    ''' Only shows or hides the column. The AmountExp values, and the CostPriceNew values that
    ''' include them, change only on the next show, because GetSum reads this checkbox when the
    ''' query is built.
    ''' </summary>
    Private Sub ChKAddExpenssPurchase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKAddExpenssPurchase.CheckedChanged
        If ChKAddExpenssPurchase.Checked = True Then
            DGVINVOICE.Columns("AmountExp").Visible = True
        Else
            DGVINVOICE.Columns("AmountExp").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both item number boxes switch the keyboard to English when they get focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The name box switches the keyboard to match the interface language, so typed names fit the
    ''' name column being searched.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
End Class
