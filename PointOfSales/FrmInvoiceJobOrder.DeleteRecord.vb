' Backs a job-order invoice form. Labels open linked documents (journal entry, user activity
' report, return invoice), each behind a permission code. GetReturnNo and PostDone decide which
' action buttons stay usable. DeleteRecord removes the invoice and its journal lines in one
' transaction. GetReturnNo and PostDone can disable Delete, Edit and Transfer but never enable
' them, and PostDone's security label reads the button states those checks leave behind.
Imports BasicData
Imports Classes
Imports Accounting
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the label holds a journal number other than "0" and permission 44 is granted;
    ''' the label text is passed to GetTypeAddj so the new form loads that entry.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FrmMovementsEntry As New FrmMovementsEntry()
                FrmMovementsEntry.GetTypeAddj(0, LblGaidNo.Text)
                FrmMovementsEntry.MdiParent = Me.MdiParent
                FrmMovementsEntry.Show()
            End If
        End If
    End Sub
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim FrmReportOfAllTransUser As New FrmReportOfAllTransUser()
                ' 204 is the same document type that DeleteRecord passes to SaveAllTransferDoc
                ' when logging a deletion.
                FrmReportOfAllTransUser.FrmTypeID = 204
                FrmReportOfAllTransUser.FrmInINo = TxtInvoiceNo.Text
                FrmReportOfAllTransUser.MdiParent = Me.MdiParent
                FrmReportOfAllTransUser.Show()
            End If
        End If
    End Sub
    Private Sub LblReturnInNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblReturnInNo.Click
        ' Refreshes LblReturnInNo before it is tested, so a return added since the record was
        ' loaded is found; "0" means no return invoice exists.
        GetReturnNo()
        If LblReturnInNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 600) = True Then
                Dim FrmReturnInvoiceJobOrder As FrmReturnInvoiceJobOrder
                FrmReturnInvoiceJobOrder = New FrmReturnInvoiceJobOrder()
                ' The width is applied only when GetSizeWForm has a non-"0" value for "Book";
                ' otherwise the form's own width is kept.
                If Clsmain.GetSizeWForm("Book") <> "0" Then FrmReturnInvoiceJobOrder.Width = Clsmain.GetSizeWForm("Book")
                FrmReturnInvoiceJobOrder.GetTypeAddj(0, LblReturnInNo.Text)
                FrmReturnInvoiceJobOrder.MdiParent = Me.MdiParent
                FrmReturnInvoiceJobOrder.Show()
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Declared without a return type, so it returns Object, and the result is always "". Callers
    ''' rely only on its side effects on LblReturnInNo and the buttons.
    ''' </summary>
    Function GetReturnNo()
        Try
            Dim daT12 As SqlClient.SqlDataAdapter
            Dim comT12 As SqlClient.SqlCommandBuilder
            Dim ReturnedQtySql As String
            Dim InvoicedQtySql As String
            Dim ds12 As DataSet
            GetReturnNo = ""
            ' Finds a FrmValue 31 invoice whose ReturnInvoiceID is this invoice number, doubling
            ' single quotes in the number.
            LblReturnInNo.Text = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=31 and ReturnInvoiceID='" & TxtInvoiceNo.Text.Replace("'", "''") & "'")
            If LblReturnInNo.Text = "0" Then
                ' Only SendSMS is re-enabled here. Delete and Edit keep whatever state they
                ' already had.
                BtnSendSMS.Enabled = True
            Else
                BtnDelete.Enabled = False
                BtnEdit.Enabled = False
                BtnSendSMS.Enabled = False
            End If
            ds12 = New DataSet
            InvoicedQtySql = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsR where ViewAllInvoice_InvoiceDetailsR.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsR.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsR.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsR.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsR.ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and ViewAllInvoice_InvoiceDetailsR.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsR.BookingID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsR.FrmValue=9)"
            ' Sums Quantity plus bonus over FrmValue 31 rows whose ReturnInvoiceID points at this
            ' invoice. Rows must match on the same keys as InvoicedQtySql.
            ReturnedQtySql = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsD where ViewAllInvoice_InvoiceDetailsD.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsD.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsD.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsD.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsD.ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and ViewAllInvoice_InvoiceDetailsD.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsD.ReturnInvoiceID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsD.FrmValue=31)"
            ' NetQuantity is the sum of (Quantity - OtherPrice), minus the returned quantity
            ' (ReturnedQtySql), minus the FrmValue 9 quantity (InvoicedQtySql). For example, 10 - 3 - 7 = 0,
            ' which locks the invoice. FrmValue, BranchID and ProductItem are in GROUP BY only so
            ' that HAVING can filter on them.
            daT12 = New SqlClient.SqlDataAdapter("Select InvoiceCode,InvoiceID,DateGr, ItemID,Round(Sum(Quantity-OtherPrice)-" & ReturnedQtySql & ",2) as QuantityT,Round(" & InvoicedQtySql & ",2) as QuantityR,Round(sum(Quantity-OtherPrice)-" & ReturnedQtySql & "-" & InvoicedQtySql & ",2) as NetQuantity from ViewAllInvoice_InvoiceDetails  GROUP BY InvoiceCode, InvoiceID, DateGr, ItemID,PayType,BranchID,FinancialID,WarehouseID,UnitID,FrmValue,EmployeeID,SalesManCode,CostCenterID,PrCuID,MDCodeGroup1,ProductItem HAVING  FrmValue =30 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And InvoiceID= @InvoiceID and ProductItem='0'  Order By InvoiceID ", SqlConstring)
            ' InvoiceID is bound as a parameter, while BranchID and FinancialID are concatenated
            ' into the SQL text.
            daT12.SelectCommand.Parameters.AddWithValue("@InvoiceID", TxtInvoiceNo.Text)
            comT12 = New SqlClient.SqlCommandBuilder(daT12)
            ds12.Clear()
            daT12.Fill(ds12, "T")
            ' Sums NetQuantity over all item rows. An empty result makes Compute return DBNull,
            ' whose text Val reads as 0, so an invoice with no matching rows locks all four
            ' buttons. A remaining 0.0004 rounds to 0 and locks them too.
            If Math.Round(Val(ds12.Tables("T").Compute("Sum(NetQuantity)", String.Empty).ToString), 3) <= 0 Then
                BtnTransfer.Enabled = False
                BtnDelete.Enabled = False
                BtnEdit.Enabled = False
                BtnSendSMS.Enabled = False
            ElseIf Math.Round(Val(ds12.Tables("T").Compute("Sum(QuantityR)", String.Empty).ToString), 3) > 0 Then
                BtnDelete.Enabled = False
            End If
        Catch ex As Exception
            ' Any error, such as a failed query, locks the same four buttons as a fully consumed
            ' invoice.
            BtnTransfer.Enabled = False
            BtnDelete.Enabled = False
            BtnEdit.Enabled = False
            BtnSendSMS.Enabled = False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the invoice and its journal entry, or just this invoice's journal lines, in one
    ''' transaction. The follow-up updates run after commit.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Connl As New SqlClient.SqlConnection
        Dim Con1 As SqlClient.SqlCommand
        Dim Inst As Integer
        Dim vCommitted As Boolean = False
        Connl.ConnectionString = SqlConstring
        Connl.Open()
        Con1 = New SqlClient.SqlCommand
        Con1.Connection = Connl
        Dim Tr As SqlClient.SqlTransaction
        Tr = Connl.BeginTransaction
        Con1.Transaction = Tr
        Con1.CommandType = CommandType.StoredProcedure
        Try
            Con1.Parameters.Clear()
            Con1.CommandText = "Delete_AllInvioces"
            Con1.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A non-numeric TxtID makes CInt throw inside the Try, so the transaction is rolled
            ' back before anything is committed.
            Con1.Parameters(0).Value = CInt(TxtID.Text)
            Inst = Con1.ExecuteNonQuery
            ' Finds the journal entry for this document number, branch, financial year and
            ' GaneralType 30. An empty result skips all journal deletion.
            Dim vMoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 30).ToString
            If vMoveID <> "" Then
                ' When GetCountGaid returns "0", the whole entry is deleted with Delete_MoveGaid.
                ' Otherwise Delete_MoveGaidDetail removes only the lines for this document number
                ' and type 30, leaving the rest of the entry.
                If Clsmain.GetCountGaid(vMoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 30) = "0" Then
                    Con1.Parameters.Clear()
                    Con1.CommandText = "Delete_MoveGaid"
                    Con1.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Con1.Parameters(0).Value = CInt(vMoveID)
                    Inst = Con1.ExecuteNonQuery
                Else
                    Con1.Parameters.Clear()
                    Con1.CommandText = "Delete_MoveGaidDetail"
                    Con1.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Con1.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Con1.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Con1.Parameters(0).Value = CInt(vMoveID)
                    Con1.Parameters(1).Value = TxtInvoiceNo.Text
                    Con1.Parameters(2).Value = 30
                    Inst = Con1.ExecuteNonQuery
                End If
            End If
            Tr.Commit()
            ' Set right after commit, so a later failure (balance update, logging, list refresh)
            ' shows its message without calling Rollback on a transaction that is already
            ' committed.
            vCommitted = True
            ' Runs even when vMoveID is empty, meaning no journal entry was found.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(vMoveID)

            ' Logs the deletion under type 204. The amount is totals plus tax plus loan after
            ' GetDisNo, for example 100 + 15 + 0 = 115, together with the grid's row count.
            Clsmain.SaveAllTransferDoc("حذف أمر عمل", 204, 2, TxtInvoiceNo.Text, BranchID, Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)) + Val(Clsmain.GetDisNo(TxtLoan.Text)), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "30", LisNo, "", PermissionString)
            ' The invoice list is refilled first, so the form moves to the last record that still
            ' exists.
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            If Not vCommitted Then Tr.Rollback()
            MsgBox(ex.Message)
        Finally
            ' Runs whether the delete committed or failed, so the connection is always closed.
            Con1.Dispose()
            Connl.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Locks Edit and Delete for invoices past their posting window or already posted, then shows a
    ''' security level based on the buttons still enabled.
    ''' </summary>
    Sub PostDone()
        Dim vPostDateT, vPostDateS As String
        vPostDateS = Format(Now, "yyyy/MM/dd")
        ' Both dates become strings and are compared as text. With an invoice on day 10 and
        ' PostDayNo 5, the limit is day 15: on day 16 the buttons lock, while on day 15 they do
        ' not, since equal is not greater.
        vPostDateT = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If vPostDateS > vPostDateT Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Permission 342 skips the posted-document check. Without it, any nonzero DocmentPost
        ' result locks Edit and Delete.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 30) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' Delete enabled gives the low level (pink). Only Edit enabled gives the middle level
        ' (khaki). Neither gives the high level (green-yellow).
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
End Class
