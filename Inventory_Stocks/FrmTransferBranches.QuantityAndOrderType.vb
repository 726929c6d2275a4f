' Checks stock for the item being entered on a branch transfer voucher and links the voucher to an
' earlier source document chosen by order type. It also drives keyboard navigation and lookups on
' the form. GetQuantity converts warehouse stock, less what the grid already holds, into the
' selected unit. When the order number field is left, GetInvoiceType first looks for another
' transfer already tied to that order, and only if none is found does LoadDispayInvoicesReturn
' pull the source document into the grid. Item lookup hands its result back through the
' module-wide ItemsNo field, and FillGridUnit totals grid quantities per unit for display.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the entered quantity exceeds the stock available in the selected unit and
    ''' the user has not chosen to go on. Items whose TypeItems value is "1" leave at once with
    ''' False, so no stock check is made for them.
    ''' </summary>
    Function GetQuantity() As Boolean

        ' Y stays False unless the quantity check fails, and it also stays at its last value if an
        ' exception is swallowed below.
        Dim Y As Boolean = False
        Dim msg As String
        Dim CurrentQty As String = ""
        Dim Qty As String = ""
        ' Stays "0" when the fill factor is zero, so any positive quantity then counts as
        ' exceeding stock.
        Dim UnitQtyDiv As String = "0"
        If Clsmain.GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) = "1" Then
            Exit Function
        Else
            ' Available stock is the stored balance for item, warehouse, branch and batch minus
            ' what rows already in the grid take (SumQty). When X is True, the quantity
            ' Clsmain.GetQuantityCurrentInvoice reports for the voucher in TxtID is added back.
            If X = Not True Then
                CurrentQty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
            ElseIf X = True Then

                CurrentQty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
            End If
            Try
                ' Dividing by TxtQtyFill rescales the balance to the chosen unit, rounded to two
                ' places: 25 with a fill of 12 gives 2.08, so a quantity of 3 fails the check
                ' while 2 passes.
                If Val(TxtQtyFill.Text) = "0" Then
                Else
                    UnitQtyDiv = Math.Round(Val(Val(CurrentQty) / Val(TxtQtyFill.Text)), 2)
                End If
                If Val(TxtQty.Text) > Val(UnitQtyDiv) Then
                    Dim ExpDateGive As New ClsPermissions
                    ' Users holding this permission may override the shortage with Yes, which
                    ' leaves Y False, while No keeps the block. Without the permission the message
                    ' only informs, and Y is always True.
                    If ExpDateGive.HasPermission(PermissionString, ePermissions.NotSaveVoucherWithMessageInventorySotres_UnitL1) = True Then
                        Dim response As String
                        response = MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbNewLine _
                                                           & Clsmain.GetMsg("AtualQtyN") & UnitQtyDiv, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        ' Handle the user response
                        If response = DialogResult.Yes Then
                            Y = False
                        Else
                            Y = True
                        End If
                    Else
                        Y = True
                        MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbNewLine _
                                                & Clsmain.GetMsg("AtualQtyN") & UnitQtyDiv, Clsmain.GetMsg("HeaderRepN"))


                    End If
                End If
            Catch ex As Exception

            End Try


        End If

        Return Y
    End Function
    ''' <summary>
    ''' Looks for another voucher with FrmValue 5 for the same destination branch and financial year
    ''' that already carries this order number, ignoring the current invoice number. It returns that
    ''' voucher's InvoiceID, or 0 when none is found or the query fails. Ty chooses the column
    ''' compared with the order number: 1 ReturnInvoiceID, 2 BookingID, 3 OrderPurchase.
    ''' </summary>
    Public Function GetInvoiceType(ByVal Ty As Integer)
        Dim ConSQL As New SqlConnection
        Try
            GetInvoiceType = 0

            ConSQL.ConnectionString = SqlConstring
            Dim cmdSQL As New SqlCommand
            cmdSQL.Connection = ConSQL
            ConSQL.Open()
            ' Any other Ty leaves CommandText empty, so ExecuteReader throws and the catch keeps
            ' the 0 result.
            If Ty = 1 Then
                cmdSQL.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=@BranchTo and  FinancialID=@FinancialID and ReturnInvoiceID=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            ElseIf Ty = 2 Then
                cmdSQL.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=@BranchTo and  FinancialID=@FinancialID and BookingID=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"

            ElseIf Ty = 3 Then
                cmdSQL.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=@BranchTo and  FinancialID=@FinancialID and OrderPurchase=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            End If
            cmdSQL.Parameters.AddWithValue("@BranchTo", CmbBranchTo.SelectedValue)
            cmdSQL.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmdSQL.Parameters.AddWithValue("@TypeOrderNo", TxtTypeOrderNo.Text)
            cmdSQL.Parameters.AddWithValue("@InvoiceNo", TxtInvoiceNo.Text)

            Dim DRellReader As SqlDataReader = cmdSQL.ExecuteReader
            ' Only the first matching row is used, even if several transfers share the order.
            If DRellReader.Read Then
                GetInvoiceType = DRellReader.Item(0).ToString
            End If
            cmdSQL.Dispose()
            DRellReader.Close()

            ConSQL.Close()
        Catch ex As Exception

        Finally
            ' Runs on every exit path; closing an already closed SqlConnection has no effect, so
            ' the earlier Close does not conflict with it.
            ConSQL.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shows the destination branch's account balance. The branch code maps to its account through
    ''' BranchsAndWarehouse.BWAccID, and the balance is read from ViewChartOfAccount for the current
    ''' branch and financial year, then formatted by Clsmain.GetDis. The text is white when
    ''' Clsmain.GetBalanceAcc returns True and navy otherwise, and any error is swallowed.
    ''' </summary>
    Function BalanceBranch()
        Try
            ' With no destination branch selected, the balance shows 0 and no lookup is made.
            If CmbBranchTo.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                'accout balance

                Dim SupplierAcc As String
                SupplierAcc = Clsmain.GetEnter4("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchTo.SelectedValue)

                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", SupplierAcc, "BranchID", BranchID, "FinancialID", FinancialID)))
                If Clsmain.GetBalanceAcc(SupplierAcc, PermissionStringAcc) Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If

            End If

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Enter moves on to the quantity box, part of the keyboard chain through the entry fields.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only for changes made by the user, so the batch list is
    ''' reloaded for the item in the newly chosen warehouse, but not when code sets SelectedValue,
    ''' as BtnInventoryDevice_Click does.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub TxtInvoiceNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.TextChanged

    End Sub
    ''' <summary>
    ''' Enter skips the order number when index 0 is selected, the type for which the order number
    ''' is disabled.
    ''' </summary>
    Private Sub CmbType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        If CmbType.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter
                    CmbItemNo.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter
                    TxtTypeOrderNo.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Index 0 disables and empties the order number, and every other type makes it editable.
    ''' Changes are ignored while BtnSave is disabled.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If BtnSave.Enabled Then
            If CmbType.SelectedIndex = 0 Then
                TxtTypeOrderNo.Enabled = False
                TxtTypeOrderNo.Text = ""
            Else
                TxtTypeOrderNo.Enabled = True
            End If
        End If
    End Sub
    Private Sub TxtTypeOrderNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTypeOrderNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Loads the source document named by the order number into the grid, choosing the query and
    ''' fill routine by CmbType. Type 1 is a FrmValue 36 record whose QutationID is this branch and
    ''' BranchID the destination. Type 2 is a FrmValue 23 record matched on BookingID with the
    ''' destination in OrderPurchase. Type 3 is a FrmValue 9 record of the destination branch. Index
    ''' 0 builds no query, so the exception is swallowed and nothing loads.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Dim ConSQL As New SqlConnection
        Try
            ConSQL.ConnectionString = SqlConstring
            Dim cmdSQL As New SqlCommand
            cmdSQL.Connection = ConSQL
            ConSQL.Open()
            If CmbType.SelectedIndex = 1 Then
                cmdSQL.CommandText = "Select CostCenterID,InvoiceCode from AllInvoices where InvoiceID=@TypeOrderNo And FinancialID=@FinancialID And QutationID=@BranchID And BranchID=@BranchTo and FrmValue=36"
            ElseIf CmbType.SelectedIndex = 2 Then
                cmdSQL.CommandText = "Select CostCenterID,InvoiceCode from AllInvoices where BookingID=@TypeOrderNo And FinancialID=@FinancialID And OrderPurchase=@BranchTo and FrmValue=23 and BranchID=@BranchID "
            ElseIf CmbType.SelectedIndex = 3 Then
                cmdSQL.CommandText = "Select CostCenterID,InvoiceCode from AllInvoices where InvoiceID=@TypeOrderNo And FinancialID=@FinancialID And BranchID=@BranchTo and FrmValue=9"
            End If
            cmdSQL.Parameters.AddWithValue("@TypeOrderNo", TxtTypeOrderNo.Text)
            cmdSQL.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmdSQL.Parameters.AddWithValue("@BranchID", BranchID)
            cmdSQL.Parameters.AddWithValue("@BranchTo", CmbBranchTo.SelectedValue)
            Dim DRellReader As SqlDataReader = cmdSQL.ExecuteReader

            ' The InvoiceCode found is passed to the FillGridAdju routine for the type, and the
            ' record's cost center is selected afterwards.
            If DRellReader.Read Then
                If CmbType.SelectedIndex = 1 Then
                    FillGridAdjuReturnRequstBranch(DRellReader("InvoiceCode").ToString)
                ElseIf CmbType.SelectedIndex = 2 Then
                    FillGridAdjuReturnBooking(DRellReader("InvoiceCode").ToString)

                ElseIf CmbType.SelectedIndex = 3 Then
                    FillGridAdjuInvoice(DRellReader("InvoiceCode").ToString)
                End If


                ' A cost center not in the combo's list leaves SelectedValue Nothing, so it falls
                ' back to 0.
                CmbCostCenter.SelectedValue = CInt(Val(DRellReader("CostCenterID").ToString))
                If CmbCostCenter.SelectedValue Is Nothing Then
                    CmbCostCenter.SelectedValue = 0
                End If

            Else
                ' Answering Yes keeps the typed number and No clears it; either way TbD, the note
                ' and the total are cleared.
                Dim Answer As String = MessageBox.Show(CmbType.Text & " : " & Clsmain.GetMsg("OrderNotFound") & " : " & CmbBranchTo.Text & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If Answer = vbYes Then
                Else
                    TxtTypeOrderNo.Text = ""
                End If

                TbD.Clear()
                TxtNote.Text = ""
                TxtTotal.Text = ""

            End If
            DRellReader.Close()
            ConSQL.Close()
        Catch ex As Exception

        Finally
            ConSQL.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs only while BtnSave is enabled and a type other than 0 is chosen. For types 1 and 2,
    ''' GetInvoiceType rejects an order already used by another transfer, shows that transfer's
    ''' number and returns focus to the field; type 3 skips that check. The source is loaded only
    ''' after the check passes, and BranchWarehouseEnbled runs even when the order number is empty.
    ''' </summary>
    Private Sub TxtTypeOrderNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTypeOrderNo.Leave
        If BtnSave.Enabled Then

            Dim ReturnType As String = ""
            If CmbType.SelectedIndex <> 0 Then
                If TxtTypeOrderNo.Text.ToString <> "" Then
                    If CmbType.SelectedIndex = 1 Then
                        'جلب نوع الامر الطلب عملية بيع
                        ReturnType = GetInvoiceType(1)
                    ElseIf CmbType.SelectedIndex = 2 Then
                        'جلب نوع الامر الطلب عملية بيع
                        ReturnType = GetInvoiceType(2)

                    ElseIf CmbType.SelectedIndex = 3 Then
                        ReturnType = 0
                    End If
                    ' GetInvoiceType returns 0 or an InvoiceID; stored in a String, 0 becomes "0".
                    If ReturnType <> "0" Then
                        MessageBox.Show(CmbType.Text & " : " & Clsmain.GetMsg("RequstedFoundNoN") & " : " & ReturnType, Clsmain.GetMsg("HeaderRepN"))
                        TxtTypeOrderNo.Text = ""
                        TxtTypeOrderNo.Focus()
                    Else
                        LoadDispayInvoicesReturn()
                    End If


                End If

                BranchWarehouseEnbled()

            End If
        End If
    End Sub
    Private Sub TxtTypeOrderNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTypeOrderNo.TextChanged

    End Sub
    ''' <summary>
    ''' Imports counted lines from a file picked in FrmDeviceInventory: objRe(0) is the file path,
    ''' objRe(1) the warehouse and objRe(2) the separator. For each line the code sets the item,
    ''' runs CmbItemNo_Leave to load it, sets the warehouse and quantity, then calls
    ''' BtnAddItem_Click, so lines go through the same handlers as typed entries.
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInventoryDevice.Click
        Dim frmInventoryDevice As New FrmDeviceInventory
        frmInventoryDevice.ShowDialog()
        If frmInventoryDevice.objRe(0) <> "" Then

            Using tr As System.IO.StreamReader = System.IO.File.OpenText(frmInventoryDevice.objRe(0))

            Dim str As String


            Dim Counte As Integer = 1
            Do
                str = tr.ReadLine()

                ' Each line must be item code, separator, quantity. A line without the separator,
                ' including a blank line, is skipped.
                If Not IsNothing(str) Then
                    Dim dynamicString As String = str
                    Dim separatorChars As Char()
                    ' Converting the separator string to Char keeps only its first character.
                    separatorChars = New Char() {"" & frmInventoryDevice.objRe(2) & ""}
                    Dim words As String() = dynamicString.Split(separatorChars)
                    ' Continue Do jumps to the Loop Until test, which passes because str is not
                    ' Nothing, so reading goes on. Fields after the second are ignored.
                    If words.Length < 2 Then Continue Do

                    CmbItemNo.Text = words(0)

                    CmbItemNo_Leave(sender, e)
                    CmbWarehoseName.SelectedValue = frmInventoryDevice.objRe(1)

                    TxtQty.Text = words(1)
                    BtnAddItem_Click(sender, e)
                End If
            Loop Until str Is Nothing
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Delegates to LblGaidNo_Click, so the button and the label behave the same.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Totals the Quantity cell of every grid row whose UnitID equals ID, with Val turning blank or
    ''' non-numeric cells into 0. It returns 0 when no row matches, and a partial sum if a row
    ''' throws.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)

        Try
            SumUnit = 0
            For Each Row As DataGridViewRow In DGVINVOICE.Rows

                If Row.Cells("UnitID").Value = ID Then

                    SumUnit = Val(Row.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Builds the per-unit summary label, one line per unit in MainData with MFrmValue 1 that has a
    ''' positive total in the grid, written as "total name". Each new line is put in front, so lines
    ''' appear in reverse table order: units A 3, B 0, C 5 give "5 C" above "3 A", and B is left
    ''' out.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim DT As New DataTable()
            Dim DA As New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Dim CMB As New SqlCommandBuilder(DA)
            Dim Str As String = ""
            Dim Str11 As String = ""
            DT.Clear()
            DA.Fill(DT)
            For z = 0 To DT.Rows.Count - 1
                Str11 = SumUnit(DT.Rows(z)("MDCode").ToString)
                If Val(Str11) > 0 Then
                    If Str = "" Then
                        Str = Str11 & " " & DT.Rows(z)("MName").ToString
                    Else
                        Str = Str11 & " " & DT.Rows(z)("MName").ToString & vbNewLine & Str
                    End If
                End If
            Next
            LblQtyUnit.Text = Str
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FrmSearch As New FrmSearchData
        FrmSearch.Frm = "1"
        FrmSearch.ShowDialog()
        ' A result of "0" from the search means nothing was picked; focus returns to the cost
        ' center either way.
        If FrmSearch.NOR <> "0" Then
            CmbCostCenter.SelectedValue = FrmSearch.NOR

        End If
        CmbCostCenter.Focus()

    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchTo.Focus()
            ' F5 opens the same cost center search as BtnBrowse, without moving focus afterwards.
            Case Keys.F5
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If

        End Select
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
    End Sub

    Private Sub CmbWarehouseTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehouseTo.SelectedIndexChanged

    End Sub
    Private Sub CmbBranchTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchTo.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Stores the chosen item number in the module-wide ItemsNo, which BtnBrowseItem_Click reads
    ''' once the search dialog closes.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowseItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseItem.Click
        Dim FrmSearch As New FrmSearchItems
        FrmSearch.GETITEMSNO("TIn", CmbItemNo.Text)

        FrmSearch.ShowDialog()
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)

            ' ItemsNo is cleared after use, so a later search that picks nothing does not reuse
            ' the previous item.
            ItemsNo = ""
            CmbUnitName.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Enter on the browse button moves on to the unit combo, as a successful browse does.
    ''' </summary>
    Private Sub BtnBrowseItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowseItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

End Class
