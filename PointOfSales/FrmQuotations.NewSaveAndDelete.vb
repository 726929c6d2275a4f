' Drives a quotation form whose records live in AllInvoices under FrmValue 8. Two methods swap the
' form between a browse mode and an edit mode: toolbar buttons, the grid layout and the enabled
' state of every input change together, and permission checks then narrow what can be edited.
' F-keys and Escape reach the same actions as the toolbar, but only while the matching button is
' enabled. Saving checks the discount in the totals against a per-user or per-customer limit.
' Deleting asks for confirmation, and sometimes a PIN, before a stored procedure removes the
' record.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handling this event at all stops the grid from showing its default dialog for bad cell
    ''' values; the handler does nothing else.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Maps F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete and Escape close onto
    ''' the toolbar actions. A disabled button makes the key return False without calling the base,
    ''' so the base's shortcut handling is skipped for that key. Keys not listed here go on to the
    ''' base at the end.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If (keyData = Keys.F8) Then
            ' Delete
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
                Return True

            Else

                Return False
            End If


        End If
        If (keyData = Keys.F2) Then
            ' Add New
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
                Return True
            Else
                Return False
            End If


        End If

        If (keyData = Keys.F6) Then
            ' Undo
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
                Return True
            Else
                Return False
            End If


        End If

        If (keyData = Keys.F7) Then
            ' Find
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
                Return True
            Else
                Return False
            End If


        End If

        If (keyData = Keys.F3) Then
            'Edit
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
                Return True
            Else
                Return False
            End If


        End If


        If (keyData = Keys.F4) Then
            ' Print
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
                Return True
            Else
                Return False
            End If


        End If


        If (keyData = Keys.F5) Then
            ' Save
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
                Return True
            Else
                Return False
            End If


        End If
        If (keyData = Keys.Escape) Then
            ' Exit
            If BtnExit.Enabled = True Then
                Me.Close()
                Return True
            Else
                Return False
            End If


        End If





        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
#Region "BTNENABLED"
    ''' <summary>
    ''' Browse mode: toolbar actions on, save and undo off, the grid fills the form with its headers
    ''' shown, and every text box and combo is disabled. SetThisFormPermissions runs after the
    ''' buttons are enabled, so anything it sets wins over these defaults.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()


        BtnUndo.Enabled = False

        '''SAVE EDIT
        BtnSave.Enabled = False

        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True

        BtnPrint.Enabled = True
        BtnTransfer.Enabled = True
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)

        Call SetThisFormPermissions()
        TxtTime.Enabled = False

        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblPerTax.Visible = False
        TxtTaxPerItem.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Edit mode, the reverse of browse mode. The inputs are enabled first, so the permission
    ''' checks below can turn single fields off again.
    ''' </summary>
    Private Sub BtnEnableFalse()

        BtnSave.Enabled = True
        BtnUndo.Enabled = True

        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnTransfer.Enabled = False
        BtnInventoryDevice.Visible = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()


        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 659)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 689)

        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 595)
        ' NEWRECORD makes the invoice number editable before calling here, so without permission
        ' 688 this line takes that back. With the permission, the caller's setting is kept.
        If ClsPer.HasPermission(PermissionString, 688) = False Then
            TxtInvoiceNo.ReadOnly = True
        End If
        ' Permission 800 decides whether the price can be typed. Without it, the price list combo
        ' is also disabled.
        If ClsPer.HasPermission(PermissionString, 800) = False Then

            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If

        If ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        If ClsPer.HasPermission(PermissionString, 413) = False Then
            TxtDiscountItems.ReadOnly = True
            TxtDiscountAmount.ReadOnly = True
            TxtDiscountPer.ReadOnly = True
        End If

        TxtTime.Enabled = False


        ' A SalesmanPosID other than "0" locks the salesman to that ID. The selection is only
        ' written while X is False, the state NEWRECORD sets, so an existing choice is kept
        ' otherwise.
        If SalesmanPosID <> "0" Then
            If X = False Then CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        Else
            If X = False Then CmbNameSalesman.SelectedValue = 0

        End If
        If CashierPosID <> "0" Then
            ' The fund is also filled when it is still blank, even if X is True.
            If X = False Or CmbFund.Text = "" Then CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        Else
            ' Setting SelectedIndex to 0 on a combo with no items throws; the error is ignored and
            ' the fund stays unselected.
            Try
                If X = False Then CmbFund.SelectedIndex = 0
            Catch ex As Exception

            End Try

        End If
        ClearText()
        LblPerTax.Visible = False
        TxtTaxPerItem.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub
#End Region


#Region "TEXTBOXDISABLD"


    ''' <summary>
    ''' Walks the control tree depth first, so text boxes and combos inside panels and group boxes
    ''' are reached too. Only those two types are disabled; the containers stay enabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)

        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then

                DirectCast(ctrl, TextBox).Enabled = False

            End If
            If TypeOf ctrl Is ComboBox Then

                DirectCast(ctrl, ComboBox).Enabled = False

            End If


        Next

    End Sub
    ''' <summary>
    ''' The mirror of EnableFalseTextBox, enabling every nested TextBox and ComboBox.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then

                DirectCast(ctrl, TextBox).Enabled = True

            End If

            If TypeOf ctrl Is ComboBox Then

                DirectCast(ctrl, ComboBox).Enabled = True

            End If

        Next

    End Sub

#End Region

#Region "POSTNAMEUSER"

    ''' <summary>
    ''' Sets the window title to the form caption plus the user name looked up by ID in UsersData.
    ''' It does this only while an invoice number is shown. Lookup errors are ignored and leave the
    ''' title as it was.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Me.Text = Clsmain.GetMsg("QuotionInvoice") + " | " + Clsmain.GetMsg("UserName") + " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "BtnNew"
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()


    End Sub
    ''' <summary>
    ''' X is set False first, so BtnEnableFalse fills in the default salesman and fund. The new code
    ''' comes from InvoiceCode over all of AllInvoices. The invoice number lookup is passed FrmValue
    ''' 8 with the current branch and financial year.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()

            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 8, "BranchID", BranchID, "FinancialID", FinancialID)

            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            CmbTypeInvoice.SelectedIndex = 0
            Call BtnEnableFalse()
            TxtInvoiceNo.Focus()
            TxtCustomerBalance.Text = 0
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            ProTax = "1"
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

#End Region

#Region "ClearDATA"
    ''' <summary>
    ''' Only the form's direct children are cleared; controls nested in containers keep their text.
    ''' TxtPerCu is reset to 0, which makes saving fall back to the user's discount limit.
    ''' </summary>
    Private Sub CLEARDATA()

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next

        TxtPerCu.Text = 0

    End Sub

#End Region

#Region "TOTAL"
    ''' <summary>
    ''' Rebuilds the footer totals from the grid rows, using the text boxes as running sums. Each
    ''' pass reads them back with Val, so GetDis formatting is applied only after the loop.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim Sum1 As String = "0"

        Dim Sum3 As String = "0"

        For Each row As DataGridViewRow In DGVINVOICE.Rows

            TxtTotals.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' Rows with StatsTax 0 go to the untaxed bucket, all others to the taxed bucket. Sum3
            ' keeps the taxed amount after discount.
            If Val(row.Cells("StatsTax").Value) = 0 Then


                Sum1 = Val(Sum1) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)

                TxtVat0.Text = Val(TxtVat0.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)

            Else

                Sum3 = Val(Sum3) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)

                TxtVat1.Text = Val(TxtVat1.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)

            End If

        Next

        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            ' Discount percent of the gross total, guarded against a zero total. Example: gross
            ' 200 with discount 15 gives 7.5.
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If


        If Val(Sum3) = 0 Then
            TxtTaxPer.Text = 0
        Else

            ' Tax percent is taken against the taxed net, not the gross. Example: taxed gross 100
            ' with discount 10 gives Sum3 90, and tax 13.5 gives 15.0.
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(Sum3), 1)
        End If

        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))

    End Sub
#End Region

#Region "BtnSave And BtnUpDate"
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()

    End Sub
    ''' <summary>
    ''' Saves only when Validations passes, the grid has rows and the discount percent is within the
    ''' limit. A non-zero TxtPerCu is the limit; otherwise the user's limit for the invoice type
    ''' applies. Example: TxtPerCu 0, a cash invoice, a user cash limit of 10 and a discount of 12
    ''' show the message and nothing is saved.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()

        If Validations() = False Then Exit Sub
        If DGVINVOICE.Rows.Count > 0 Then
            Dim PriceMOOR As String = ""
            If Val(TxtPerCu.Text) = 0 Then

                PriceMOOR = Val(GETPERCENTINVOICEUSER())
            Else
                PriceMOOR = TxtPerCu.Text
            End If
            ' The check is strictly greater, so a discount equal to the limit is saved. The
            ' limit is compared as is, so a limit of 7.5 stays 7.5.
            If Val(TxtDiscountPer.Text) > Val(PriceMOOR) Then
                MessageBox.Show(Clsmain.GetMsg("DiscountNoN") + " (" + PriceMOOR + ")%", Clsmain.GetMsg("HeaderRepN"))

            Else


                SaveRecord()


            End If
        Else

            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))


            Exit Sub


        End If


    End Sub

    ''' <summary>
    ''' Index 0 reads the user's cash discount limit and index 1 the credit limit. Any other index,
    ''' including no selection, reaches no Return, so the function returns Nothing.
    ''' </summary>
    Function GETPERCENTINVOICEUSER() As Object

        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' cash
            Return Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        Else
            If CmbTypeInvoice.SelectedIndex = 1 Then

                ' credit
                Return Clsmain.DiscountUser(UserLoginID, "DiscountCredit", 1)
            End If
        End If


    End Function
#End Region

#Region "DELETEREOCRD"
    ''' <summary>
    ''' Works only when a record is loaded. The Yes/No prompt defaults to No. Users without
    ''' permission 581 must pass the PIN dialog; a P of 0 there cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then

            Dim Response As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Response = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Using FORM1 As New FrmConfimPasswordPIN
                        FORM1.ShowDialog()
                        If FORM1.P = 0 Then Exit Sub
                    End Using

                End If

                DeleteRecord()
            Else
                Exit Sub
            End If


        Else

            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))

            Exit Sub
        End If

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' Deletes the quotation whose InvoiceCode is in TxtID. A non-numeric TxtID makes CInt throw,
    ''' and the Catch reports it.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim CnDelete As New SqlConnection
        CnDelete.ConnectionString = SqlConstring
        ' The connection is opened inside the Try, so a failure to open is reported below.
        Dim CmDelete As New SqlCommand
        CmDelete.Connection = CnDelete
        CmDelete.CommandType = CommandType.StoredProcedure

        Try
            CnDelete.Open()
            CmDelete.Parameters.Clear()
            CmDelete.CommandText = "Delete_AllInvioces"


            CmDelete.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CmDelete.Parameters(0).Value = CInt(TxtID.Text)


            CmDelete.ExecuteNonQuery()
            ' The log entry and the list refresh come before BTNLASTRECORD, so they still read the
            ' deleted record's number, net, row count and date. If the stored procedure fails,
            ' both steps are skipped.
            Clsmain.SaveAllTransferDoc("حذف عرض سعر", 40, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "8", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Reached even after an error, so the command and connection are released either
        ' way.
        CmDelete.Dispose()
        CnDelete.Close()
    End Sub

#End Region

End Class
