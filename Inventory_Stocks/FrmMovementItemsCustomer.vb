' Builds a per-item movement report for one branch and financial year, summing quantities and
' amounts from invoices with FrmValue 9 and with FrmValue 10 inside a date range. FillGridAccount
' turns the filter controls into SQL fragments and asks GetSum for four correlated subqueries that
' become report columns. It fills the shared DataSet Tb, then SumQty fills the net columns,
' ADDTotal appends a separator and a totals row, and MoveRow selects the last row. BTNPRINTED
' sends that same table to a report, so printing shows whatever the last fill produced.
' Permissions read when the form is shown enable or disable showing and printing, and the grid
' fills at once if showing is allowed.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmMovementItemsCustomer
    Dim Clsmain As New ClsClasses()

    ''' <summary>
    ''' Shared by filling, SumQty, SumTotal, ADDTotal and printing; every one of them addresses the
    ''' table as "MoveProviderOrCustomer", so the name must stay the same everywhere.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Both the adapter and the command builder are replaced on every fill.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds and runs the report query. A selected value of "0" in any filter combo means that
    ''' filter is left out. Errors are shown to the user, and DBOperation and closing the wait form run
    ''' either way because they sit after the Try.
    ''' </summary>
    Private Sub FillGridAccount()
        ' DoEvents lets the wait form paint before the blocking query runs on the UI thread.
        Dim Frm As New FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Try
            ' SelectC holds conditions on the outer Items query, SynParentC holds conditions on
            ' AllInvoices headers, SelectType holds conditions on AllInvoicesDetails rows, and
            ' SelectOrder names the column that ROW_NUMBER orders by.
            Dim SelectC As String = ""
            Dim SynParentC As String = ""
            Dim SelectType As String = ""
            Dim SelectOrder As String = ""
            '-------------------------------------------------------------------
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The returned string is pasted directly inside IN (...), so it has to be a
                ' comma-separated list of group codes that is valid as SQL.
                Dim GrpID As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SelectC += " And MDCodeGroup  in (" & GrpID & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim GrpID As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SelectC += " And MDCodeGroup1  in (" & GrpID & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                ' The @ClassID parameter is added below whether or not this clause is present; SQL
                ' Server ignores parameters that the command text does not reference.
                SelectC += "  And MDCodeGroup2=@ClassID"
            End If

            ' Both bounds give a range. Only one bound gives an exact match on that value; for
            ' example From "100" with an empty To yields ItemID = '100'. With no bounds there is
            ' no item-number filter.
            If (CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "") Then
                SelectC += " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf (CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "") Then
                SelectC += " And ItemID = @ItemFromNo"
            ElseIf (CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "") Then
                SelectC += " And ItemID = @ItemToNo"
            End If
            If (CmbItemName.Text.Trim <> "") Then
                ' Matches a substring in either the Arabic or the English name column, whatever
                ' the interface language is.
                SelectC += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            Else

            End If
            If CmbProviderName.SelectedValue = "0" Then
            Else
                ' This provider condition only limits which items are listed. GetSum adds its own
                ' provider condition to the summed columns.
                SynParentC += " And PrCuID=@ProviderID"
            End If
            ' SelectType and SynParentC feed the filter appended next, which keeps only items that
            ' have at least one matching detail row in the date range. The invoice-type combo is
            ' not part of that filter; only GetSum applies it, so an item can be listed with
            ' all-zero sums.
            If ChAddJoinItem.Checked = True Then
                SelectType = " And ProductItem='0'"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                SelectType += "  And WareHouseID=@WarehouseID"
            End If

            '-------------------------------------------------------------------------------'
            SelectC += " And  ItemID In (Select ItemID from  AllInvoicesDetails where InvoiceCode in (Select  InvoiceCode from AllInvoices where " &
                        "BranchID=" & BranchID & " and DateGr>=@DateFrom and DateGr<=@DateTo and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & SynParentC & ") " & SelectType & ")"
            ' The name column shown is picked by the interface language and aliased as ItemName,
            ' so the grid and the report always see the same column name.
            Dim CmbColumn As String = ""
            If currentLanguage = "ar-Sa" Then
                CmbColumn = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                CmbColumn = "ItemNameEng"
            End If

            ' SelectOrder drives ROW_NUMBER, so the serial column S follows the same order as the
            ' ORDER BY appended to SelectC.
            If CmbOrder.SelectedIndex = 0 Then
                SelectC += " Order by ItemID"
                SelectOrder = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    SelectC += " Order by ItemName"
                    SelectOrder = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    SelectC += " Order by ItemNameEng"
                    SelectOrder = "ItemNameEng"
                End If

            Else

            End If

            ' Returns one row per Items record whose ID is not 0, with four GetSum subqueries,
            ' each defaulted to 0 and rounded to 2 places. NetQty and NetAmount come back as 0.00
            ' placeholders that SumQty fills on the client. The subqueries use the same @
            ' parameters as the outer filter, so one parameter set serves both.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY " & SelectOrder & ") as S,ItemID," & CmbColumn & " as ItemName, Round(isnull(" & GetSum("QP") & ",0),2) as QtyIn,Round(isnull(" & GetSum("RQP") & ",0),2) as RQtyIn, Round(isnull(" & GetSum("NP") & ",0),2) as QtyAmount,Round(isnull(" & GetSum("RNP") & ",0),2) as RQtyAmount  , 0.00 as NetQty, 0.00 as NetAmount from Items where  ID<>0 " & SelectC & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ClassID", CmbClass.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@ProviderID", CmbProviderName.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", CmbWarehouse.SelectedValue)

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the DataSet first keeps the previous result, including its separator and
            ' totals rows, from piling up on repeated shows.
            Tb.Clear()
            Ad.Fill(Tb, "MoveProviderOrCustomer")
            ' Order matters here. The net columns must be computed before ADDTotal sums them, and
            ' MoveRow runs last so that it lands on the totals row.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("MoveProviderOrCustomer")
            ADDTotal()
            MoveRow()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub

    ''' <summary>
    ''' Selects the ItemID cell of the last grid row, which after ADDTotal is the totals row, so the
    ''' grid scrolls to the bottom. Any error is ignored.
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
    ''' Computes, per row, NetQty = QtyIn - RQtyIn and NetAmount = QtyAmount - RQtyAmount, each
    ''' rounded to 2 places; for example QtyIn 12.5 and RQtyIn 2.25 give 10.25. The SQL isnull
    ''' wrappers keep these inputs from being null.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To Tb.Tables("MoveProviderOrCustomer").Rows.Count - 1
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetQty") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyIn")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyIn")), 2)
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetAmount") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyAmount")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyAmount")), 2)
        Next
    End Sub
    ''' <summary>
    ''' Returns the SQL text of a scalar subquery that is correlated on Items.ItemID, so it only
    ''' works inside the outer Items query. QP and RQP sum (Quantity+QuantityBouns)*QuantityFull
    ''' over FrmValue 9 and FrmValue 10 invoices; for example 3 plus a bonus of 1, times 12, gives
    ''' 48. NP and RNP sum NetDetails over the same two invoice kinds, less TaxDetails when tax is
    ''' excluded.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        Dim ST As String = ""
        Dim SType As String = ""
        Dim Str As String


        ' ST filters invoice headers. The provider condition applies when one is picked, and the
        ' invoice-type combo maps index 1 to PayType 0 and index 2 to PayType 1, while index 0
        ' adds no condition.
        If CmbProviderName.SelectedValue = "0" Then
        Else
            ST += "  And PrCuID=@ProviderID"
        End If
        If CmbTypeInvoice.SelectedIndex = 1 Then
            ST += "  And PayType=0"
        ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
            ST += "  And PayType=1"
        End If

        ' SType repeats the detail-row conditions from FillGridAccount, so the item list and the
        ' sums cover the same rows; change both together.
        If ChAddJoinItem.Checked = True Then
            SType = " And ProductItem='0'"
        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            SType += "  And WareHouseID=@WarehouseID"
        End If
        If NoR = "QP" Then
            Str = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where " &
                " AllInvoicesDetails.ItemID=Items.ItemID and " &
                " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>=@DateFrom and DateGr<=@DateTo " & ST & " )" & SType & ")"
        ElseIf NoR = "RQP" Then
            Str = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where " &
                " AllInvoicesDetails.ItemID=Items.ItemID and " &
                " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where " &
                " BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>=@DateFrom and DateGr<=@DateTo " & ST & " )" & SType & ")"
        ElseIf NoR = "NP" Then
            ' When ChAddTax is checked the amount includes tax (NetDetails); otherwise TaxDetails
            ' is subtracted from each detail row.
            If ChAddTax.Checked = True Then
                Str = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where " &
                " AllInvoicesDetails.ItemID=Items.ItemID and " &
                " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>=@DateFrom and DateGr<=@DateTo  " & ST & " )" & SType & ")"


            Else
                Str = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where " &
                " AllInvoicesDetails.ItemID=Items.ItemID and " &
                " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>=@DateFrom and DateGr<=@DateTo  " & ST & " )" & SType & ")"

            End If
        ElseIf NoR = "RNP" Then
            If ChAddTax.Checked = True Then
                Str = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where " &
                            " AllInvoicesDetails.ItemID=Items.ItemID and " &
                            " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>=@DateFrom and DateGr<=@DateTo  " & ST & " )" & SType & ")"


            Else
                Str = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where " &
                            " AllInvoicesDetails.ItemID=Items.ItemID and " &
                            " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>=@DateFrom and DateGr<=@DateTo  " & ST & " )" & SType & ")"

            End If


        End If

        Return Str
    End Function

    ''' <summary>
    ''' Sums column T over every row currently in the table and rounds to 2 places. Any failure,
    ''' such as a missing column, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends two rows. The first is a separator with zeros, so it adds nothing to the sums. The
    ''' second is a totals row whose values are computed before it is added, which prevents it from
    ''' counting itself. For example, NetQty values of 10.25 and 4 plus the separator's 0 give a
    ''' total of 14.25. Any error is ignored and the grid simply shows no totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As System.Data.DataRow
            row = Tb.Tables("MoveProviderOrCustomer").NewRow
            ' The "=====" ItemID is the marker that the double-click handler checks so it can skip
            ' this row.
            row("ItemID") = "====="
            row("ItemName") = "======="
            row("QtyIn") = 0
            row("RQtyIn") = 0
            row("QtyAmount") = 0
            row("RQtyAmount") = 0
            row("NetQty") = 0
            row("NetAmount") = 0
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(row)
            row = Tb.Tables("MoveProviderOrCustomer").NewRow
            ' The totals row leaves ItemID unset. Its DBNull value turns into "" on ToString, so a
            ' double-click on it is ignored as well.
            row("ItemName") = Clsmain.GetMsg("TotalN")
            row("QtyIn") = (SumTotal("QtyIn"))
            row("RQtyIn") = (SumTotal("RQtyIn"))
            row("NetQty") = (SumTotal("NetQty"))
            row("NetAmount") = (SumTotal("NetAmount"))

            row("QtyAmount") = (SumTotal("QtyAmount"))
            row("RQtyAmount") = (SumTotal("RQtyAmount"))
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(row)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the single-item movement form for the clicked item, passing the item number through
    ''' the shared ItemNo variable and copying the ChAddJoinItem setting. The separator and totals
    ''' rows are skipped, and errors are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" AndAlso DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "=====" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString

                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent
                Frm.ChAddJoinItem.Checked = Me.ChAddJoinItem.Checked

                Frm.Show()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Sets the default start date from setting "D", selects all invoice types and ID ordering,
    ''' then loads the combos. Permissions and the first fill wait for the Shown event.
    ''' </summary>
    Private Sub FrmMovementItemsCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Item-number boxes switch the keyboard layout to English on focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies its NOR result into the box. F3
    ''' does nothing, and On Error Resume Next skips any failing statement.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemFromNo.Text = frm.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemToNo.Text = frm.NOR
        End Select
    End Sub
    ''' <summary>
    ''' This handler uses the dialog's NAMER result instead of NOR, because this box filters by
    ''' name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' A NOR of "0" leaves the combo unchanged; any other result is selected as the combo's value.
    ''' The combo handlers below do the same with their own dialog mode.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "11"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = frm.NOR
                End If

        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbWarehouse.SelectedValue = frm.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Each combo is loaded through filldataset and then set to the value 0, which FillGridAccount
    ''' reads as "no filter" for that combo.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim Sql As String = ""
        Dim Ds1 As New DataSet
        Dim Ds2 As New DataSet
        ''---------------------------------------------1

        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds1, Sql, "1")
        Me.CmbGroups.SelectedValue = 0
        Dim ds7 As New DataSet
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds1, Sql, "1")
        Me.CmbClass.SelectedValue = 0
        Dim Ds3 As New DataSet
        '----------------------------
        Sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbProviderName, Ds3, Sql, "1")
        Me.CmbProviderName.SelectedValue = 0
        Dim Ds5 As New DataSet
        Sql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, Ds5, Sql, "1")
        Me.CmbWarehouse.SelectedValue = 0
        '----------------------------11
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds2, Sql, "1")
        Me.CmbCompany.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' The same Enabled flags also gate the F7 and F5 shortcuts in ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPermissions As New ClsPermissions
        BtnShow.Enabled = ClsPermissions.HasPermission(PermissionString, 481)
        BtnPrint.Enabled = ClsPermissions.HasPermission(PermissionString, 482)
    End Sub

    ''' <summary>
    ''' Enter moves focus as Tab would, F7 shows the report, F5 prints it and Escape closes the
    ''' form; F7 and F5 act only when their button is enabled.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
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
            Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' PermissionString is loaded for the logged-in user and the branch, and this has to happen
    ''' before SetThisFormPermissions reads it. The automatic fill happens only when showing is
    ''' allowed.
    ''' </summary>
    Private Sub FrmMovementItemsCustomer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridAccount()
        End If
    End Sub

    Private Sub BtnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or the English report file by language and builds a header giving the date
    ''' range, plus the provider name when one is selected. It prints the current Tb as it stands,
    ''' separator and totals rows included, and shows any error to the user.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim t As String = ""
            Dim RName As String = ""
            Dim SearchStr As String = ""
            If currentLanguage = "ar-Sa" Then
                RName = Application.StartupPath & "\MovementItemsCustomer.rpt"
                SearchStr = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    SearchStr += " , أسم العميل :  " & CmbProviderName.Text
                End If
            ElseIf currentLanguage = "en-Us" Then
                RName = Application.StartupPath & "\MovementItemsCustomerEng.rpt"
                SearchStr = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    SearchStr += " , Customer Name :  " & CmbProviderName.Text

                End If
            End If

            Dim Cr As New ClsReport
            Cr.SetvaluesForReport("", Tb, RName, "MoveProviderOrCustomer")
            Dim Frm As New FrmMainReport
            Frm.GetValue(2, SearchStr)
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    Private Sub CmbProviderName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F3

            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "20"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbProviderName.SelectedValue = frm.NOR
                End If

        End Select

    End Sub

    Private Sub CmbProviderName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProviderName.SelectedIndexChanged

    End Sub

    Private Sub CmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGroups.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The item-name box switches the keyboard layout to match the interface language on focus.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub


End Class
