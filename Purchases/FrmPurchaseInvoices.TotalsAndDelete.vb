' Code in this part of the purchase invoice form does five jobs: it resets the entry controls,
' rebuilds invoice totals from the DGVINVOICE rows, checks a provider's credit limit and credit
' period before saving, deletes an invoice with its journal entry, and recalculates average unit
' prices. SUMTotal fills TxtNet, and BTNSAVEANDUPDATERECORD later compares TxtNet with the
' provider balance and limit fields, so totals must be current before saving. Deletion goes
' through DELETERECORDmESSGE, which checks expenses and permission before DeleteRecord runs. All
' database work is scoped by the shared BranchID, FinancialID and SqlConstring values.
Imports BasicData.ClsPublic
Imports Classes.ClsMessages
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Me.Controls holds only the form's direct children, so text boxes and combo boxes inside
    ''' containers are not cleared by the loop; the named controls below are reset one by one.
    ''' </summary>
    Private Sub CLEARDATA()

        For Each c As Control In Me.Controls

            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If

        Next


        ' Provider limit, period and balance go back to 0. With TsMaxCreditProvider at 0, the
        ' credit checks in BTNSAVEANDUPDATERECORD are skipped for the next invoice.
        NewCardNo = ""
        NewMobiePr = ""
        NewAddrePr = ""
        TaxNoPr = ""
        TsPeriodProvider.Text = 0
        LblProviderBalance.Text = 0
        TsMaxCreditProvider.Text = 0

        TxtPerCu.Text = 0
        LblID.Text = 0

        LblCountNo.Text = 0
        LbLItemQty.Text = 0


        LblCopyNo.Text = 0
        LblReturnInNo.Text = 0

        LblQtyUnit.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        DtProvdDate.Text = ""
        DtCheck.Text = ""

    End Sub

    ''' <summary>
    ''' The total text boxes act as running accumulators. Each loop step reads them back with Val
    ''' and adds the row's value, so they are set to "0" first and formatted with GetDis only after
    ''' the loop.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim Vat0 = "0"
        Dim Vat1 = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            ' Gross line value is Quantity × Price, before discount; for example, a row with
            ' quantity 3 at price 10 adds 30.
            TxtTotals.Text = (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) + Val(TxtTotals.Text)

            TxtDiscountAmount.Text = (Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text))
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)

            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' Bonus quantity counts toward the item quantity, so quantity 3 with bonus 1 adds 4.
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)

            ' A StatsTax of 0 puts the row in the zero-VAT bucket, and any other value puts it in
            ' the taxable bucket. The locals Vat0/Vat1 keep amounts net of discount, while
            ' TxtVat0/TxtVat1 show gross amounts.
            If Val(row.Cells("StatsTax").Value) = 0 Then
                Vat0 = Val(Vat0) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))
            Else
                Vat1 = Val(Vat1) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))

            End If
        Next
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            ' The discount percentage is taken against the gross total; a discount of 5 on a total
            ' of 200 gives 2.5.
            TxtDiscountPer.Text = Math.Round((Val(TxtDiscountAmount.Text) * 100) / Val(TxtTotals.Text), 2)
        End If


        If Val(Vat1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            ' The tax rate is the tax total over the discounted taxable base, rounded to one
            ' decimal. A taxable row of 100 with a discount of 10 gives Vat1 = 90, and a tax of
            ' 13.5 then gives 15.
            TxtTaxPer.Text = Math.Round((Val(TxtTaxTotal.Text) * 100) / Val(Vat1), 1)
        End If


        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))

        FillGridUnit()
    End Sub
    ''' <summary>
    ''' Returns the sum of Quantity over all rows, without bonus, rounded to two decimals. With no
    ''' declared type it returns Object, and if an exception occurs it returns the partial sum
    ''' reached so far.
    ''' </summary>
    Function SumQtyNet()
        Try
            SumQtyNet = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                SumQtyNet = (Val(row.Cells("Quantity").Value)) + Val(SumQtyNet)

            Next
            SumQtyNet = Math.Round(Val(SumQtyNet), 2)
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' For invoice type index 1 only, returns the earliest DateGr among this provider's open
    ''' entries (NetTotal&lt;&gt;0, FrmValue=12) in the current branch and financial year. It
    ''' returns "0" for any other type, when MIN finds no rows (its NULL reads as an empty string,
    ''' which is not a date), or on an exception.
    ''' </summary>
    Function GetMinDateProvider() As String
        Try
            GetMinDateProvider = "0"
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Using myCon As New SqlConnection
                myCon.ConnectionString = SqlConstring
                Dim cmd As New SqlCommand
                cmd.Connection = myCon

                myCon.Open()
                cmd.CommandText = "Select Min(DateGr) As Date from ViewDueDate where BranchID = @BranchID and FinancialID=@FinancialID And NetTotal<>0 and PrCuID=@PrCuID and FrmValue=12"
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                cmd.Parameters.AddWithValue("@PrCuID", Convert.ToString(CmbNameProvider.SelectedValue))

                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    GetMinDateProvider = dr("Date").ToString
                End If
                If IsDate(GetMinDateProvider) = False Then
                    GetMinDateProvider = "0"
                End If
                dr.Close()
                myCon.Close()
                End Using
            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The checks run in this order: Validations, then a non-empty grid, then for type index 1 the
    ''' credit checks, and finally SaveRecord. Any failed check stops the method before anything is
    ''' saved.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        Dim OLdDateDue As String = 0
        Dim OBLPERIOD As Double = 0
        Dim MaxCredit As String = 0

        Dim msg = ""

        If Validations() Then

            If DGVINVOICE.Rows.Count > 0 Then

                If CmbTypeInvoice.SelectedIndex = 1 Then
                    OLdDateDue = GetMinDateProvider()
                    OBLPERIOD = Val(TsPeriodProvider.Text)
                    MaxCredit = Val(Clsmain.GetDisNo(TsMaxCreditProvider.Text))
                    ' A MaxCredit of 0 means no limit. The period check sits in the Else branch of
                    ' the limit check, so it also runs only when a non-zero limit exists and is
                    ' not exceeded.
                    If Not Val(MaxCredit) = 0 Then

                        ' The amount owed is the invoice net minus the provider balance. With a
                        ' net of 1000, a balance of 200 and a limit of 500, the owed amount is
                        ' 800, so the save is refused and the excess of 300 is shown.
                        If Val(Clsmain.GetDisNo(TxtNet.Text)) - Val(Clsmain.GetDisNo(LblProviderBalance.Text)) > Val(MaxCredit) Then
                            MessageBox.Show(Clsmain.GetMsg("DebitCredit") & vbNewLine & Clsmain.GetMsg("CreditDebitAmount") & " = " & Val(Clsmain.GetDisNo(TxtNet.Text)) - Val(Clsmain.GetDisNo(LblProviderBalance.Text)) - Val(MaxCredit), Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        Else
                            If OLdDateDue = "0" Then
                            Else
                                If Not OBLPERIOD = 0 Then

                                    ' With OBLPERIOD 30, an invoice dated more than 30 days after
                                    ' the provider's oldest open due date is refused.
                                    If DTInvoice.Text > DateAdd("d", OBLPERIOD, OLdDateDue) And CmbTypeInvoice.SelectedIndex = 1 Then
                                        MessageBox.Show(Clsmain.GetMsg("DebitPeriodLimit") & vbNewLine & Clsmain.GetMsg("CreditPeriod") & "=" & DateAdd("d", OBLPERIOD, OLdDateDue), Clsmain.GetMsg("CreditPeriod"))
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))

            End If
        End If
    End Sub

    ''' <summary>
    ''' TxtID must parse as an integer. The confirmation defaults to No, and the delete goes ahead
    ''' only when Clsmain.MaxAccount returns 0 for the summed expense amounts (Amount+TaxAmountExp)
    ''' linked to this invoice. Users without permission 581 must pass the PIN dialog, and a P value
    ''' of 0 cancels.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        GetReturnNo()
        If BtnDelete.Enabled = True Then
            Dim InvoiceID As Integer
            If TxtID.Text = "" OrElse Not Integer.TryParse(TxtID.Text, InvoiceID) Then
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Else

                Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2 _
                    , MessageBoxOptions.RightAlign)

                If Msg = vbYes Then
                    If Clsmain.MaxAccount("Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where InvoiceID=" & InvoiceID.ToString() & " and BranchID=" & BranchID & " and TypeFrm=12") = 0 Then

                        If ClsPer.HasPermission(PermissionString, 581) = False Then
                            Dim p As New FrmConfimPasswordPIN
                            p.ShowDialog()
                            If p.P = 0 Then
                                Exit Sub
                            End If
                        End If
                        DeleteRecord()
                    Else
                        MessageBox.Show(Clsmain.GetMsg("SelectExpee"), Clsmain.GetMsg("HeaderRepN"))
                    End If

                Else

                    Exit Sub
                End If
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub


    ''' <summary>
    ''' The invoice and its journal entry are deleted in one transaction. Reporting, the audit
    ''' entry, the list refresh and the move to the last record run only after the commit.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim myCon As New SqlConnection
        myCon.ConnectionString = SqlConstring
        myCon.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = myCon

        Dim Myrans = myCon.BeginTransaction
        cmd.Transaction = Myrans
        Dim result As Integer
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete_AllInvioces"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = CInt(TxtID.Text)
            result = cmd.ExecuteNonQuery

            Dim MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 12).ToString

            ' If no journal entry matches the document, only the invoice is deleted. When
            ' GetCountGaid reports "0", the whole entry is removed; otherwise only the detail
            ' lines for this DocNo and type 12 are removed.
            If Not MoveID = "" Then
                If Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 12) = "0" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(MoveID)
                    result = cmd.ExecuteNonQuery
                Else
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(MoveID)
                    cmd.Parameters(1).Value = TxtInvoiceNo.Text
                    cmd.Parameters(2).Value = 12
                    result = cmd.ExecuteNonQuery
                End If
            End If

            ' After Commit, the transaction's Connection becomes Nothing. An exception in the
            ' follow-up calls therefore reaches the Catch but skips Rollback, and the committed
            ' deletion stays.
            Myrans.Commit()

            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(MoveID)

            Clsmain.SaveAllTransferDoc("حذف فاتوره مشتريات", 18, 2, TxtInvoiceNo.Text, BranchID,
                                        Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, "", PermissionString)
            BTNLASTRECORD()

            Beep()
        Catch ex As Exception
            If Myrans.Connection IsNot Nothing Then Myrans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        ' Disposal and closing sit outside the Try, so they run after both the success path and
        ' the handled-failure path.
        cmd.Dispose()
        myCon.Close()
    End Sub
    ''' <summary>
    ''' For each item row and each unit of that item (TbU is filled by FillGridUnit for the row's
    ''' ItemID), computes a weighted average price and writes it to UnitsItems. AmPrice is added as
    ''' a fraction of unit cost, so 0.1 adds 10%.
    ''' </summary>
    Sub UpdatePriceAverAge(AmPrice As Double)
        Dim F2 As Double
        Dim F3 As Double
        Dim F6 As Double
        Dim F4 As Double


        Dim F5 As Double
        Dim F7 As Double

        Dim myCon As New SqlConnection
        myCon.ConnectionString = SqlConstring
        If myCon.State = ConnectionState.Closed Then myCon.Open()
        Dim cmds As New SqlCommand
        cmds.Connection = myCon
        cmds.CommandType = CommandType.Text
        Dim result As Integer
        Try

            cmds.Parameters.Clear()
            F2 = 0
            F3 = 0
            F6 = 0
            F4 = 0
            F5 = 0
            F7 = 0

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    FillGridUnit(row.Cells("ItemID").Value.ToString)

                    For xu = 0 To TbU.Rows.Count - 1
                        ' Unit cost counts the bonus quantity in: net 110, tax 10, quantity 9 and
                        ' bonus 1 give F5 = 10. F3 and F4 then convert cost and quantity from the
                        ' purchase unit to the target unit through QuantityFull and the unit's
                        ' Qty.
                        F5 = (Val(row.Cells("NetDetails").Value.ToString) - Val(row.Cells("TaxDetails").Value.ToString)) / (Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value))
                        F3 = (F5 + (F5 * AmPrice)) / Val(row.Cells("QuantityFull").Value) * Val(TbU.Rows(xu)("Qty"))
                        F4 = (Val((Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value))) * Val(row.Cells("QuantityFull").Value) / Val(TbU.Rows(xu)("Qty")))
                        F2 = Val(Clsmain.PricsItems(row.Cells("ItemID").Value.ToString, TbU.Rows(xu)("UnitID"), BranchID, 2))
                        F6 = (Val(GetQuantity(row.Cells("ItemID").Value.ToString)) - Val(SumQtyRepet(row.Cells("ItemID").Value.ToString, row.Index.ToString))) / Val(TbU.Rows(xu)("Qty"))
                        ' When F6 does not exceed F4, the new average is just F3. Otherwise F3 is
                        ' weighted by F4 and the current price F2 by F6 − F4: with F3 10, F4 10,
                        ' F2 8 and F6 30, the result is (100 + 160) / 30 = 8.667.
                        If F6 - F4 <= 0 Then
                            F7 = ((Val(F3) * Val(F4))) / Val(F4)
                        Else

                            F7 = ((Val(F3) * Val(F4)) + (Val(F2) * Val(F6 - F4))) / Val(F6)

                        End If
                        cmds.Parameters.Clear()
                        cmds.CommandText = "Update UnitsItems Set UnitPriceAverage=@UnitPriceAverage where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        cmds.Parameters.AddWithValue("@UnitPriceAverage", Math.Round(Val(F7), 3))
                        cmds.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                        cmds.Parameters.AddWithValue("@UnitID", TbU.Rows(xu)("UnitID"))
                        cmds.Parameters.AddWithValue("@BranchID", BranchID)

                        result = cmds.ExecuteNonQuery


                    Next
                End If


            Next

            If result > 0 Then
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmds.Dispose()
        myCon.Close()
    End Sub


End Class
