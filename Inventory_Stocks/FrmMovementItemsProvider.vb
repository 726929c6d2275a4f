' Lists items with the quantities and amounts on invoices whose FrmValue is 12 or 13, filtered by
' date range, branch, financial period and the optional group, company, class, item, name,
' provider, warehouse and pay-type filters. Control runs from Shown or BtnShow/F7 into
' FillGridAccount, which builds the item filter and asks GetSum for one correlated subquery per
' column. It fills the shared dataset Tb, then SumQty, ADDTotal and the RowsAdded handler
' post-process the rows. Printing hands the same Tb to the report, so it prints whatever was last
' loaded.
Imports BasicData
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmMovementItemsProvider
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "MoveProviderOrCustomer"; it is cleared and refilled on every run and
    ''' is also the report's data source.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds and runs the report query. Item-level filters go into strSQL, provider and warehouse
    ''' filters go into the invoice subqueries, and the column sums come from GetSum.
    ''' </summary>
    Private Sub FillGridAccount()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim frmw As New FrmPleaseWait
        frmw.Show()
        Application.DoEvents()
        Try
            Dim strSQL As String

            strSQL = ""
            Dim WarehousesStr As String = ""
            Dim CustOrSend As String = ""
            Dim OrderItems As String = ""
            ' A SelectedValue of "0" means no filter. The LoadTreeGroup result is placed inside IN
            ' (...), so it must come back as a comma-separated list of codes.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim MainGroupStr As String
                MainGroupStr = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                strSQL = strSQL + " And MDCodeGroup  in (" + MainGroupStr + ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MainGroupStr As String
                MainGroupStr = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                strSQL = strSQL + " And MDCodeGroup1  in (" + MainGroupStr + ") "
            End If


            ' @ClassID is added as a parameter on every run, but it only appears in the query text
            ' when a class is chosen.
            If CmbClass.SelectedValue = 0 Then
            Else
                strSQL = strSQL + "  And MDCodeGroup2=@ClassID"
            End If

            ' With both boxes filled, a range is used. With only one filled, it becomes an exact
            ' match, e.g. From "100" and To empty gives ItemID = @ItemFrom.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                strSQL = strSQL + " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                strSQL = strSQL + " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                strSQL = strSQL + " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name is matched as a substring of either name column, whatever the current
                ' language.
                strSQL = strSQL + "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"

            End If

            ' Filter By Provider
            If CmbProviderName.SelectedValue = "0" Then
            Else
                ' CustOrSend is appended inside the AllInvoices subquery because it filters
                ' invoice headers. WarehousesStr is appended after that subquery closes because it
                ' filters detail lines.
                CustOrSend = CustOrSend + " And PrCuID=@ProviderID"

            End If


            If CmbWarehouse.SelectedValue = "0" Then
            Else
                WarehousesStr = WarehousesStr + "  And WareHouseID=@WarehouseID"

            End If


            ' Keeps only items that have at least one detail line on a FrmValue 12 or 13 invoice
            ' in this branch, period and date range, after the provider and warehouse filters. The
            ' pay-type filter is applied only inside GetSum, so a listed item can show zero sums
            ' when its only lines have the other PayType.
            strSQL = strSQL & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in " & _
                    "(Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " " & _
                    "and DateGr>=@DateFrom and DateGr<=@DateTo and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & CustOrSend & ")" & WarehousesStr & ")"


            Dim Tree As String
            Tree = ""

            ' Tree picks the name column that is shown and later aliased as ItemName.
            If currentLanguage = "ar-Sa" Then
                Tree = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Tree = "ItemNameEng"

            End If


            ' OrderItems also feeds ROW_NUMBER in the select, so the S numbering follows the same
            ' order as the ORDER BY.
            If CmbOrder.SelectedIndex = 0 Then
                strSQL += " Order by ItemID"
                OrderItems = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    strSQL += " Order by ItemName"
                    OrderItems = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    strSQL += " Order by ItemNameEng"
                    OrderItems = "ItemNameEng"

                End If


            End If


            ' Each of the four sums is a subquery correlated on Items.ItemID. NetQty and NetAmount
            ' start as 0.00 placeholders for SumQty to fill on the client. All values are rounded
            ' to 2 decimals, and isnull turns a missing sum into 0.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " + OrderItems + ") as S,ItemID," + Tree + " as ItemName, Round(isnull(" & GetSum("QP") & ",0),2) as QtyIn,Round(isnull(" & GetSum("RQP") & ",0),2) as RQtyIn, Round(isnull(" & GetSum("NP") & ",0),2) as QtyAmount,Round(isnull(" & GetSum("RNP") & ",0),2) as RQtyAmount  , 0.00 as NetQty, 0.00 as NetAmount from Items where  ID<>0 " & strSQL & "", SqlConstring)
            ' All parameters are added on every run, whether or not the built text references
            ' them. The dates are passed as the pickers' text.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' If(x, DBNull.Value) sends DBNull when the combo has no SelectedValue.
            Ad.SelectCommand.Parameters.AddWithValue("@ProviderID", If(CmbProviderName.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", If(CmbWarehouse.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@ClassID", If(CmbClass.SelectedValue, DBNull.Value))
            cmd = New SqlCommandBuilder(Ad)
            ' Clears the previous run's rows, including its separator and total rows, before the
            ' new Fill.
            Tb.Clear()
            Ad.Fill(Tb, "MoveProviderOrCustomer")

            ' SumQty must run before ADDTotal so that the NetQty and NetAmount totals sum the
            ' computed values and not the 0.00 placeholders.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("MoveProviderOrCustomer")
            ' Rows appended to the bound table also appear in the grid, and each append triggers
            ' the RowsAdded renumbering.
            ADDTotal()

            ' Moves the current cell to the last row, which is the total row when ADDTotal
            ' succeeded.
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Try block, so it happens whether the query succeeded or failed.
        Clsmain.DBOperation()
        frmw.Close()

    End Sub
    ''' <summary>
    ''' Any error while setting the current cell is ignored.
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
    ''' Computes net figures per row on the client: NetQty = QtyIn − RQtyIn and NetAmount =
    ''' QtyAmount − RQtyAmount, rounded to 2 places. For example, 10.5 − 2.25 gives 8.25.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To Tb.Tables("MoveProviderOrCustomer").Rows.Count - 1
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetQty") = Math.Round((Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyIn")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyIn"))), 2)
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetAmount") = Math.Round((Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyAmount")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyAmount"))), 2)
        Next

    End Sub
    Function GetSum(ByVal NoR As String)
        Dim xValue As Object = Nothing
        Dim CustOrSend As String = ""
        Dim WarehousesStr As String = ""

        ' Filter By Provider
        If CmbProviderName.SelectedValue = "0" Then
        Else
            ' These filters duplicate the ones in FillGridAccount, so each sum covers the same
            ' invoices that qualified the item.
            CustOrSend = CustOrSend + "  And PrCuID=@ProviderID"

        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            WarehousesStr = WarehousesStr + "  And WareHouseID=@WarehouseID"

        End If

        ' Index 0 adds no pay-type condition.
        If CmbTypeInvoice.SelectedIndex = 1 Then ' Payies
            CustOrSend = CustOrSend + "  And PayType=0"
        ElseIf CmbTypeInvoice.SelectedIndex = 2 Then 'Pay later
            CustOrSend = CustOrSend + "  And PayType=1"

        End If
        If NoR = "QP" Then 'Calculate Quantity on More Unit

            ' Quantity is (Quantity + QuantityBouns) × QuantityFull per line. For example, 3 plus
            ' 1 bonus with QuantityFull 12 gives 48.
            xValue = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo " & CustOrSend & " )" & WarehousesStr & ")"


        ElseIf NoR = "RQP" Then 'Calculate Quantity on More Unit R

            xValue = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where  BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo " & CustOrSend & " )" & WarehousesStr & ")"


        ElseIf NoR = "NP" Then 'Calculate with Tax


            ' When checked, the sum uses NetDetails as stored. When unchecked, it subtracts
            ' TaxDetails, so NetDetails 115 with TaxDetails 15 counts as 100.
            If ChAddTax.Checked = True Then
                xValue = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo  " & CustOrSend & " )" & WarehousesStr & ")"
            Else
                xValue = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo  " & CustOrSend & " )" & WarehousesStr & ")"

            End If

        ElseIf NoR = "RNP" Then 'Calculate with Tax R
            If ChAddTax.Checked = True Then
                xValue = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo  " & CustOrSend & " )" & WarehousesStr & ")"
            Else
                xValue = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo  " & CustOrSend & " )" & WarehousesStr & ")"

            End If
        End If


        Return xValue
    End Function
    ''' <summary>
    ''' Sums column T over every row currently in the table. On an empty table, Compute returns
    ''' DBNull, its text is empty, and Val turns that into 0. Any exception also yields 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim MyVal As Object
        Try
            MyVal = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            MyVal = 0
        End Try
        Return MyVal
    End Function
    ''' <summary>
    ''' Appends a separator row, then a total row. The separator's zeros are already in the table
    ''' when SumTotal runs, so they add nothing to the totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow
            dr = Tb.Tables("MoveProviderOrCustomer").NewRow()
            ' The "=====" ItemID and "=======" ItemName markers are what the double-click and
            ' RowsAdded handlers check for.
            dr("ItemID") = "====="
            dr("ItemName") = "======="
            dr("QtyIn") = 0
            dr("RQtyIn") = 0
            dr("QtyAmount") = 0
            dr("RQtyAmount") = 0
            dr("NetQty") = 0
            dr("NetAmount") = 0

            Tb.Tables("MoveProviderOrCustomer").Rows.Add(dr)
            ' The total row leaves ItemID empty, so a double-click on it opens nothing.
            dr = Tb.Tables("MoveProviderOrCustomer").NewRow()
            dr("ItemName") = Clsmain.GetMsg("TotalN")
            dr("QtyIn") = SumTotal("QtyIn")
            dr("RQtyIn") = SumTotal("RQtyIn")
            dr("NetQty") = SumTotal("NetQty")
            dr("NetAmount") = SumTotal("NetAmount")
            dr("QtyAmount") = SumTotal("QtyAmount")
            dr("RQtyAmount") = SumTotal("RQtyAmount")
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(dr)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the item-movement form for the clicked item through the shared ItemNo. The separator
    ''' is excluded by its marker, and the total row is excluded because its empty ItemID gives "".
    ''' Errors, such as having no current row, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" AndAlso DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "=====" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmMovementItemsProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 of both combos is the default, which means no pay-type filter and ordering by
        ' ItemID.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()

    End Sub
    ''' <summary>
    ''' Item-number boxes switch the keyboard layout to English whenever they get focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Pressing the Ctrl key (key code 17) opens the search form modally and copies its NOR result
    ''' into the box. On Error Resume Next ignores any failure.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 4
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR

        End Select


    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 4
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
        End Select


    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 4
                Frm.ShowDialog()
                ' The name box takes NAMER rather than NOR from the search form.
                CmbItemName.Text = Frm.NAMER
        End Select


    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 10
                Frm.ShowDialog()
                ' A NOR of "0" is treated as no selection, so the current choice is kept.
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 11
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 13
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 14
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets up autocomplete for the item boxes and loads each filter combo. Each combo is then set
    ''' to 0, the value FillGridAccount treats as no filter.
    ''' </summary>
    Sub FillComboBoxes()


        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim Tbl As New DataSet
        Dim sql As String
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tbl, sql, 1)
        CmbGroups.SelectedValue = 0


        ' Fill Class
        Dim Tbl1 As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tbl, sql, 1)
        CmbClass.SelectedValue = 0

        Dim Tbl2 As New DataSet
        ' Fill Provider
        sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, Tbl2, sql, 1)
        CmbProviderName.SelectedValue = 0

        Dim Tbl4 As New DataSet
        '   Fill Warehouse
        sql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, Tbl4, sql, 1)
        CmbWarehouse.SelectedValue = 0


        Dim Tbl3 As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tbl3, sql, 1)
        CmbCompany.SelectedValue = 0


    End Sub
    ''' <summary>
    ''' Permissions 483 and 484 enable Show and Print. The F7 and F5 shortcuts check the same
    ''' Enabled flags.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsper As New ClsPermissions
        BtnShow.Enabled = clsper.HasPermission(PermissionString, 483)
        BtnPrint.Enabled = clsper.HasPermission(PermissionString, 484)


    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, F7 and F5 run Show and Print when allowed, and Escape closes the
    ''' form. The function returns its default False, so normal key processing still continues.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else

            End If

        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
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

    Private Sub FrmMovementItemsProvider_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' PermissionString must be loaded before SetThisFormPermissions reads it. The report then
        ' runs once automatically when Show is allowed.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridAccount()
        End If
    End Sub

    Private Sub BtnPrint_Click_1(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the report file and subtitle by language and adds the provider name when one is
    ''' selected. It then passes Tb, separator and total rows included, to the report without
    ''' re-querying.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim Subtitel As String = ""
            Dim ReportDataString As String = ""
            Dim th As String = ""

            If currentLanguage = "ar-Sa" Then
                th = Application.StartupPath & "\MovementItemsProvider.rpt"
                Subtitel = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ' The subtitle is empty if the language is neither value, and the report path is
                ' empty too.
                If CmbProviderName.SelectedValue <> 0 Then
                    Subtitel = Subtitel & " , أسم المورد :  " & CmbProviderName.Text & ""
                End If

            ElseIf currentLanguage = "en-Us" Then
                th = Application.StartupPath & "\MovementItemsProviderEng.rpt"
                Subtitel = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    Subtitel = Subtitel & " , Supplier Name :  " & CmbProviderName.Text & ""
                End If
            End If

            Dim RP As New ClsReport
            RP.SetvaluesForReport("", Tb, th, "MoveProviderOrCustomer")


            Dim frm As New FrmMainReport
            frm.GetValue(2, Subtitel)
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Renumbers the S column from 1 on every rows-added event, overwriting the ROW_NUMBER values.
    ''' It stops at the separator row, so neither the separator nor the total row gets a number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim i As Integer = 1
        For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
            With row
                If Not .IsNewRow Then
                    If .Cells("ItemName").Value = "=======" Then
                        Exit For
                    End If
                    .Cells("S").Value = i
                    i = i + 1
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Ctrl opens the provider search. A NOR of "0" leaves the current provider unchanged.
    ''' </summary>
    Private Sub CmbProviderName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case 17
                Dim Frm As New FrmSearchData
                Frm.Frm = 21
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbProviderName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The name box follows the interface language, so names can be typed in the matching script.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")

        End If
    End Sub


End Class
