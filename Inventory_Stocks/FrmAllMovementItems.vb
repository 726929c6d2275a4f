' Builds an item movement report with one row per item. Each row holds the item's starting
' quantity from the Quantity table and its summed invoice quantities per invoice kind (FrmValue)
' in the current FinancialID, filtered by the form's combo boxes, date range and item range.
' FillGridAccount builds the SQL, calling GetSum once per invoice kind for a correlated subquery,
' and binds the parameters those fragments use. It then fills the shared DataSet Tb, SumQty works
' out Diff, and ADDTotal appends a separator row and a totals row. Load fills the combo boxes, and
' Shown loads permissions before the first fill. BTNPRINTED sends the same Tb to a report.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmAllMovementItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds table ViewItemsMove1. FillGridAccount refills it, SumQty, ADDTotal and SumTotal work
    ''' on it, and BTNPRINTED passes it to the report, so a print shows whatever the last fill left
    ''' here, including the separator and totals rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter is built on every fill, because the SELECT text changes with the filters
    ''' chosen.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    '###########################################################
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the whole report. It builds the WHERE fragments from the filters, builds the SELECT
    ''' with one GetSum subquery per column part, and binds the parameters. It then fills Tb,
    ''' optionally drops items with no movement, computes Diff, binds the grid and appends the
    ''' totals. Any error is shown in a message box, and the wait form is closed either way.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim frmObjects As FrmPleaseWait
        frmObjects = New FrmPleaseWait
        frmObjects.Show()
        ' The query runs on the UI thread, so DoEvents lets the wait form paint before the
        ' blocking Fill.
        Application.DoEvents()
        Try
            Dim SqlStr As String = ""
            Dim Stor As String = ""
            Dim Branch As String = ""
            Dim Item As String = ""
            Dim NewDate As String = ""
            Stor = ""
            Branch = ""
            Item = ""
            ' Item names the column that is aliased as ItemName, chosen by the interface language,
            ' so the grid and report always read one column name.
            If currentLanguage = "ar-Sa" Then
                Item = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Item = "ItemNameEng"
            End If
            ' A SelectedValue of "0" means no filter for every combo box here. Stor and Branch go
            ' only into the OtyO subquery on the Quantity table. GetSum adds its own branch and
            ' warehouse conditions to the invoice subqueries.
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Stor += "  And WarehouseID=@WarehouseID"
            End If

            If CmbBranchName.SelectedValue = "0" Then
            Else
                Branch += "  And BranchID=@BranchID"
            End If

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The result of LoadTreeGroup is pasted straight into an IN list, so it must come
                ' back as comma-separated SQL values. Groups use level 2 and companies use level
                ' 6.
                NewDate = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SqlStr += " And MDCodeGroup  in (" & NewDate & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                NewDate = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SqlStr += " And MDCodeGroup1  in (" & NewDate & ") "
            End If
            ' If both numbers are given, the item range is inclusive. If only one is given, the
            ' match is exact. For example, From 100 and an empty To gives ItemID = @ItemFromNo, so
            ' only item 100 is shown.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                SqlStr = SqlStr & " And ItemID Between @ItemFromNo and @ItemToNo"
            Else
                If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                    SqlStr = SqlStr & " And ItemID = @ItemFromNo"
                ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                    SqlStr = SqlStr & " And ItemID = @ItemToNo"
                End If
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The typed text is matched as a substring against both the Arabic and English
                ' name columns, whatever the interface language.
                SqlStr = SqlStr & "  And (ItemName like N'%'+@ItemName+N'%' or ItemNameEng like N'%'+@ItemName+N'%')"
            End If
            ' Index 0 is the no-filter entry. Any other index maps to a TypeItems value one lower,
            ' so index 2 filters TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                SqlStr = SqlStr & "  And TypeItems=" & (CmbType.SelectedIndex - 1) & ""
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                SqlStr += "  And MDCodeGroup2=@ClassID"
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                SqlStr = SqlStr & "  And TypeItems=" & (CmbType.SelectedIndex - 1) & ""
            End If
            '=====================================================================================
            Ad = New SqlDataAdapter("Select ItemID," & Item & " as ItemName,isnull((select sum(QuantityIn) from Quantity where ItemID=Items.ItemID" & Branch & Stor & "),0) as OtyO, " & _
              GetSum(12) & "-" & GetSum(13) & " as QtyP," & _
              GetSum(6) & " as QtyInR," & GetSum(1) & "+" & GetSum(7) & " as EditA," & GetSum(3) & "+" & GetSum(24) & "+" & GetSum(25) & "+" & GetSum(30) & " as QtyIn," & _
              GetSum(9) & "-" & GetSum(10) & " as QtyS," & GetSum(5) & " as QtyInT," & GetSum(2) & "+" & GetSum(8) & " as EditS, " & _
              GetSum(4) & "+" & GetSum(23) & "+" & GetSum(26) & "+" & GetSum(31) & " as QtyOut,0.00 as Diff" & _
              " from Items where  ID<>0 " & SqlStr & "", SqlConstring)
            ' The item and date parameters are always added, even when no placeholder uses them.
            ' SqlClient accepts extra parameters, so only missing ones cause a failure.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' The date and time texts are joined with one space, so the value matches the DateGr
            ' +' '+ TimeIN expression that GetSum compares against.
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate2", DTFrom.Text & " " & FromTime.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate2", DTTo.Text & " " & ToTime.Text)
            ' Each conditional parameter must follow the same test that put its placeholder in the
            ' SQL, here or in GetSum. A placeholder without a value makes Fill throw, the catch
            ' shows the error, and the grid keeps its old rows.
            If Not CmbWarehouse.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", CmbWarehouse.SelectedValue)
            End If
            If Not CmbBranchName.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            End If
            If Not CmbClass.SelectedValue = 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@ClassID", CmbClass.SelectedValue)
            End If
            If Not CmbCustomerName.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", CmbCustomerName.SelectedValue)
            End If
            If Not CmbProviderName.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ProviderID", CmbProviderName.SelectedValue)
            End If
            If Not CmbNameSalesman.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows but keeps the table schema, so the old item rows and the
            ' previous separator and totals rows do not pile up across refills.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsMove1")
            ' Delete on a freshly filled (Unchanged) row only marks it Deleted, so the row indexes
            ' stay valid while the loop runs. AcceptChanges then removes the marked rows. OtyO is
            ' not part of the test, so an item with only starting stock and no movement is removed
            ' too.
            If ChMove.Checked = True Then
                For m As Integer = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                    If Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyOut")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyP")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyInR")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("EditA")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyIn")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyS")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyInT")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("EditS")) = 0 And Val(Tb.Tables("ViewItemsMove1").Rows(m)("QtyOut")) = 0 Then
                        Tb.Tables("ViewItemsMove1").Rows(m).BeginEdit()
                        Tb.Tables("ViewItemsMove1").Rows(m).Delete()
                    End If
                Next
                Tb.Tables("ViewItemsMove1").AcceptChanges()
            End If
            ' SumQty must run before ADDTotal, so that every item row has its Diff before
            ' SumTotal("Diff") adds them up.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMove1")

            ' Rows added after the DataSource is set still show in the grid, because the grid is
            ' bound to this same table.
            ADDTotal()
            ' ItemNo is cleared so that a later Load of this form does not prefill the item filter
            ' with an item passed in earlier.
            ItemNo = ""
            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after both the success and the error path, because the catch does not rethrow.
        Clsmain.DBOperation()
        frmObjects.Close()
    End Sub
    '======================================================================================
    Private Sub MoveRow()
        Try
            ' After ADDTotal the last row is the totals row, so this scrolls the grid to the
            ' totals. Any error, such as an unselectable cell, is ignored.
            If DGVINVOICE.Rows.Count > 0 Then

                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '=======================================================================
    Dim CostHide As Boolean = True
    '=========================================================================
    Private Sub SetThisFormPermissions()
        ' CostHide becomes False when the user lacks the cost permission. CellFormatting and the
        ' report both read it.
        Dim clsp As New ClsPermissions
        CostHide = clsp.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)
        ' Without permission 402 the branch combo is locked. It then keeps the user's own branch,
        ' which FillComboBoxes selected, so the branch filter cannot be removed.
        If clsp.HasPermission(PermissionString, 402) = False Then
            CmbBranchName.Enabled = False
        End If
    End Sub
    '============================================================================================
    Public Sub SumQty()
        ' Diff is OtyO + QtyP + QtyInR + EditA + QtyIn - QtyS - QtyInT - QtyOut - EditS, rounded
        ' to 2 places. For example, OtyO 10, QtyP 5, QtyIn 2, QtyS 4 and QtyOut 1 give 12. Val
        ' turns DBNull or empty cells into 0.
        For f As Integer = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
            Tb.Tables("ViewItemsMove1").Rows(f)("Diff") = Math.Round(Val((Tb.Tables("ViewItemsMove1").Rows(f)("OtyO"))) _
                                            + Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyP"))) _
                                            + Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyInR"))) _
                                            + Val((Tb.Tables("ViewItemsMove1").Rows(f)("EditA"))) _
                                            + Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyIn"))) _
                                            - Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyS"))) _
                                            - Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyInT"))) _
                                            - Val((Tb.Tables("ViewItemsMove1").Rows(f)("QtyOut"))) _
                                            - Val((Tb.Tables("ViewItemsMove1").Rows(f)("EditS"))), 2)

        Next
    End Sub
    ''' <summary>
    ''' Returns a SQL scalar expression for the SELECT list of FillGridAccount. It is a Round(...,2)
    ''' subquery that sums detail quantities for the outer Items row, limited to invoices of the
    ''' current FinancialID whose FrmValue matches the requested kind. For most kinds the quantity
    ''' is (Quantity+QuantityBouns)*QuantityFull. The expression uses @-placeholders that
    ''' FillGridAccount must bind under the same conditions.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        Dim SqlStr As String = ""
        Dim Cust As String = ""
        Dim Prov As String = ""
        Dim Stor As String = ""
        Dim TT
        Dim NewDate As String = ""

        ' "/  /" is the text of an empty masked date box. The date condition is added only when
        ' both dates are filled.
        If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
            SqlStr = SqlStr & " And DateGr +' '+ TimeIN  BETWEEN @FromDate2 AND @ToDate2"
        End If
        ' Cust is used only for kinds 9 and 10, and Prov only for kinds 12 and 13. The customer
        ' and provider choices therefore affect just those columns.
        If CmbCustomerName.SelectedValue = "0" Then
        Else
            Cust = Cust & "  And PrCuID=@CustomerID"
        End If
        If CmbProviderName.SelectedValue = "0" Then
        Else
            Prov = Prov & "  And PrCuID=@ProviderID"
        End If
        ' The cost center tree from LoadTreeCostCenter is pasted into an IN list, and it applies
        ' to the invoice header rows.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            NewDate = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            Dim CostCenterStr As String = " And CostCenterID  in (" & NewDate & ") "
            SqlStr += CostCenterStr
        End If
        If CmbNameSalesman.SelectedValue = "0" Then
        Else
            SqlStr = SqlStr & " And SalesManCode=@SalesManCode"
        End If

        ' Branch, salesman, date and cost center conditions sit inside the AllInvoices subquery
        ' and filter invoice headers. Stor is appended after that subquery closes, so the
        ' warehouse filters the detail rows.
        If CmbBranchName.SelectedValue = "0" Then
        Else
            SqlStr = SqlStr & "  And BranchID=@BranchID"
        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            Stor = Stor & "  And WarehouseID=@WarehouseID"
        End If
        ' NoR arrives as a string, and these comparisons convert it to a number. Passing 12
        ' therefore matches the first branch.
        If NoR = 12 Or NoR = 13 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID " & _
                "and  AllInvoicesDetails.InvoiceCode in " & _
                "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue =" & NoR & " " & Prov & SqlStr & " )" & Stor & "),2)"
        End If
        If NoR = 9 Or NoR = 10 Then
            ' When the checkbox is set, detail lines with WarehouseID 0 are left out of kinds 9
            ' and 10.
            If ChKAddSalesInvoice.Checked = True Then
                TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                     "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                     "AllInvoicesDetails.WarehouseID<>0 and " & _
                     "AllInvoicesDetails.InvoiceCode in " & _
                     "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  " & Cust & SqlStr & " )" & Stor & "),2)"
            Else
                TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                     "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                     " AllInvoicesDetails.InvoiceCode in " & _
                     "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  " & Cust & SqlStr & " )" & Stor & "),2)"

            End If
        End If
        If NoR = 1 Or NoR = 2 Or NoR = 3 Or NoR = 4 Or NoR = 5 Or NoR = 6 Or NoR = 24 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =" & NoR & " " & SqlStr & " )" & Stor & "),2)"
        End If
        ' Kinds 7 and 8 both read FrmValue 7 lines, without the QuantityFull factor, and split
        ' them by the sign of -Quantity+QuantityBouns. A line with Quantity -4 and QuantityBouns 0
        ' gives 4, which counts in kind 7.
        If NoR = 7 Then
            TT = "Round((Select isnull(SUM(-Quantity+QuantityBouns),0)  " & _
                 "from  AllInvoicesDetails where (-Quantity+QuantityBouns)>=0 and AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue =7 " & SqlStr & " )" & Stor & "),2)"
        End If
        ' A line with Quantity 5 and QuantityBouns 2 gives -3. The leading minus turns the sum
        ' positive, so it counts as 3 in kind 8 and subtracts through EditS.
        If NoR = 8 Then
            TT = "Round((Select -isnull(SUM(-Quantity+QuantityBouns),0)  " _
                 & "from  AllInvoicesDetails where (-Quantity+QuantityBouns)<0 and AllInvoicesDetails.ItemID=Items.ItemID and " _
                 & " AllInvoicesDetails.InvoiceCode in " _
                 & "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue =7 " & SqlStr & " )" & Stor & "),2)"
        End If
        ' Only lines whose ProductItem is not '0' are counted for kind 23.
        If NoR = 23 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.ProductItem<>'0' and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  " & SqlStr & " )" & Stor & "),2)"
        End If
        ' Kind 25 adds the ProductItem='0' lines of FrmValue 25 to the ProductItem<>'0' lines of
        ' FrmValues 26 and 28. Kind 26 mirrors this with the sets swapped. Kind 25 feeds QtyIn and
        ' kind 26 feeds QtyOut.
        If NoR = 25 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.ProductItem='0'  and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =25 " & SqlStr & " )" & Stor & ")+" & _
                 "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.ProductItem<>'0'  and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue In (26,28) " & SqlStr & " )" & Stor & "),2)"

        End If
        If NoR = 26 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.ProductItem='0'  and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue in (26,28) " & SqlStr & " )" & Stor & ")+" & _
                 "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.ProductItem<>'0'  and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where  FinancialID=" & FinancialID & " and  FrmValue =25 " & SqlStr & " )" & Stor & "),2)"
        End If


        ' Kinds 30 and 31 count only lines whose OfferItem is not '0'.
        If NoR = 30 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.OfferItem<>'0' and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =30  " & SqlStr & " )" & Stor & "),2)"
        End If
        If NoR = 31 Then
            TT = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) " & _
                 "from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
                 " AllInvoicesDetails.OfferItem<>'0' and AllInvoicesDetails.InvoiceCode in " & _
                 "(Select  InvoiceCode from AllInvoices where FinancialID=" & FinancialID & " and  FrmValue =31 " & SqlStr & " )" & Stor & "),2)"
        End If
        ' Every kind that FillGridAccount passes matches one of the branches above, so TT is
        ' always set for those calls.
        Return TT
    End Function
    '==================================================================================
    Function SumTotal(ByVal T As String)
        Try
            ' A sum over no values returns DBNull. ToString makes it empty text and Val makes that
            ' 0. Any other error also gives 0.
            Return Math.Round(Val(Tb.Tables("ViewItemsMove1").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Appends a separator row and then a totals row. It runs after SumQty, and after the ChMove
    ''' filter has removed rows, so the totals cover only the item rows that remain. Errors are
    ''' ignored, which leaves the grid without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim r As DataRow
            ' The separator row holds zeros in every quantity column, so adding it before the sums
            ' does not change any total.
            r = Tb.Tables("ViewItemsMove1").NewRow
            r("ItemID") = "====="
            r("ItemName") = "======="
            r("OtyO") = 0
            r("QtyIn") = 0
            r("QtyOut") = 0
            r("QtyP") = 0
            r("QtyS") = 0
            r("EditS") = 0
            r("EditA") = 0
            r("QtyInT") = 0
            r("QtyInR") = 0
            r("Diff") = 0
            Tb.Tables("ViewItemsMove1").Rows.Add(r)
            ' ItemID is left unset on the totals row, so its cell is DBNull. Its ToString is then
            ' empty, and CellDoubleClick ignores that row.
            r = Tb.Tables("ViewItemsMove1").NewRow
            r("ItemName") = Clsmain.GetMsg("TotalN")
            r("QtyIn") = SumTotal("QtyIn")
            r("QtyOut") = SumTotal("QtyOut")
            r("OtyO") = SumTotal("OtyO")
            r("QtyP") = SumTotal("QtyP")
            r("QtyS") = SumTotal("QtyS")
            r("EditS") = SumTotal("EditS")
            r("EditA") = SumTotal("EditA")
            r("QtyInT") = SumTotal("QtyInT")
            r("QtyInR") = SumTotal("QtyInR")
            r("Diff") = SumTotal("Diff")
            Tb.Tables("ViewItemsMove1").Rows.Add(r)
        Catch ex As Exception
        End Try
    End Sub
    '=============================================================================
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The double-clicked row's ItemID goes into the shared ItemNo before FrmMovementItems
            ' opens under the same MDI parent.
            If Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim frR As New FrmMovementItems
                frR.MdiParent = MdiParent
                frR.Show()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Without cost permission, the PriceCost and Net cells are shown as asterisks of the
            ' same length, so "12.50" becomes "*****". The underlying value is not changed.
            If CostHide = False Then
                If Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Or Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    '==================================================================================================
    Private Sub FrmAllMovementItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Filters are set up here, but the first fill waits for Shown, so permissions are loaded
        ' before it runs.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        Call FillComboBoxes()
        ' ItemNo, set through GetItem or by another form, prefills the item number and the name in
        ' the current language.
        If ItemNo <> "" Then
            CmbItemFromNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
            End If
        End If
    End Sub
    '=================================================================================
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard layout is switched to match the interface language for name entry. The
        ' number fields below always switch to English.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If

    End Sub
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        ' A Ctrl key press opens the search form in its item mode, and the chosen number is copied
        ' back without any check. On Error Resume Next ignores failures in the dialog.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemFromNo.Text = frm.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' In each picker below, a NOR of "0" means nothing was chosen, so the current selection is
    ''' kept. Each one opens the search form with its own mode code.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "11"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbWarehouse.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "20"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCustomerName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub


    Private Sub CmbProviderName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "21"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbProviderName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "26"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = frm.NOR
                End If
                ' Focus is returned to the combo after the dialog closes.
                Me.CmbCostCenter.Focus()
        End Select
    End Sub
    '=============================================================================
    Sub FillComboBoxes()
        ' Fills every filter combo from the database through filldataset, sharing one DataSet.
        ' Each combo is then set to 0, the no-filter value that FillGridAccount and GetSum test
        ' for.
        Dim ComboDataSet As New DataSet()
        Dim SqlStr As String
        Call Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        '=============================================================================
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ComboDataSet, SqlStr, "1")
        CmbGroups.SelectedValue = 0
        '============================================================================
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ComboDataSet, SqlStr, "1")
        CmbClass.SelectedValue = 0
        '=======================================================================
        SqlStr = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, ComboDataSet, SqlStr, "1")
        ' Branch is the exception: it starts on the user's own BranchID, so the first report is
        ' limited to that branch until the user changes it.
        CmbBranchName.SelectedValue = CInt(BranchID)
        '=======================================================================
        SqlStr = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, ComboDataSet, SqlStr, "1")
        CmbCustomerName.SelectedValue = 0
        '===============================================================================
        SqlStr = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, ComboDataSet, SqlStr, "1")
        CmbProviderName.SelectedValue = 0
        '=======================================================================
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ComboDataSet, SqlStr, "1")
        CmbCompany.SelectedValue = 0
        '=========================================================================================
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, ComboDataSet, SqlStr, "2")
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center or salesman is configured for the POS, that value is forced and
        ' its combo is locked.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        '===============================================================================
        SqlStr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, ComboDataSet, SqlStr, "1")
        CmbWarehouse.SelectedValue = 0
        '===============================================================================
        SqlStr = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ComboDataSet, SqlStr, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        '================================================================================
    End Sub
    '===========================================================================================
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus like Tab, F7 runs the report, F5 prints and Escape closes. F7 and F5
        ' act only while their buttons are enabled.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmAllMovementItems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Permissions must be loaded before SetThisFormPermissions and the first fill, so that
        ' CostHide and the branch lock are in place when the grid is first drawn.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        Call FillGridAccount()
    End Sub

    ''' <summary>
    ''' Stores the item number for the Load prefill, so it has an effect only when called before the
    ''' form is shown.
    ''' </summary>
    Public Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function

    Private Sub BtnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English report file by language and builds a header from the date and
    ''' time fields as they are at print time. The rows come from the last fill of Tb, separator and
    ''' totals included.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SqlStr As String = ""
            Dim FromDate As String = ""
            Dim ToDate As String = ""
            FromDate = DTFrom.Text & " " & FromTime.Text
            ToDate = DTTo.Text & " " & ToTime.Text
            Dim path As String = ""
            Dim Header As String = ""
            If currentLanguage = "ar-Sa" Then
                path = Application.StartupPath() & "\InventoryMovementItems.rpt"
                Header = " تقرير حركة الاصناف  من تاريخ : " & FromDate & " إلى تاريخ : " & ToDate & ""
            ElseIf currentLanguage = "en-Us" Then
                path = Application.StartupPath() & "\InventoryMovementItemsEng.rpt"
                Header = " Report Of Movements Items  From Date : " & FromDate & " To Date : " & ToDate & ""
            End If
            Dim obj As New ClsReport
            obj.SetvaluesForReport("", Tb, path, "ViewItemsMove1")
            Dim report As New FrmMainReport()
            ' CostHide is passed on, so the report can hide costs the same way the grid does.
            report.GetValueHi(2, Header, CostHide)
            report.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemToNo.Text = frm.NOR
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "16"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbBranchName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub
End Class
