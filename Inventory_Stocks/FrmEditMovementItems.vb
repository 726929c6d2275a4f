' Recalculates the available quantity of each warehouse, item and batch row for the current branch
' and financial period, and writes back any value that differs. On load the user confirms, and a
' background worker then runs FillGridSearch and UPDATARECORDBALANCECARDACCOUNT in that order.
' FillGridSearch loads the opening, inbound and outbound sums into the shared Tb dataset, and
' SumQty derives the computed balance there. UPDATARECORDBALANCECARDACCOUNT compares it with the
' stored value and calls UpdateBalance for each mismatch. A timer polls the worker and closes the
' form once it is idle.
Imports Classes

Public Class FrmEditMovementItems
   Private Clsmain As New ClsClasses
   ''' <summary>
   ''' Shared by the fill, sum and update steps through its table "EViewMovementItems".
   ''' </summary>
   Dim Tb As New DataSet
   Dim Ad As System.Data.SqlClient.SqlDataAdapter
   Dim cmd As System.Data.SqlClient.SqlCommandBuilder


   Private Sub FillGridSearch()
      Try
         ' GetSum inserts correlated subqueries that refer to the outer Quantity row. @FinancialID
         ' appears only inside those subqueries, and QtyC starts as 0.00 for SumQty to fill.
         Ad = New System.Data.SqlClient.SqlDataAdapter("Select WareHouseID,ItemID ,BatchNo," & _
                                                       "isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0) as OtyO," & _
                                                       "isnull(Round( " & GetSum("I") & ",3),0)  as QtyIn," & _
                                                       "isnull(Round( " & GetSum("O") & ",3),0)  as QtyOut,0.00 as QtyC from Quantity " & _
                                                       "Where ItemID in (Select ItemID from Items where TypeItems<>1)  and BranchID=@BranchID" & _
                                                       " ORDER BY ItemID", SqlConstring)
         Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
         Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
         cmd = New System.Data.SqlClient.SqlCommandBuilder(Ad)
         Tb.Clear()
         Ad.Fill(Tb, "EViewMovementItems")
         SumQty()

      Catch ex As Exception
         MessageBox.Show(ex.Message)
         ' Rethrowing ends DoWork, so the balance update does not run on stale or empty data.
         Throw
      End Try
   End Sub
   Public Sub SumQty()
      Dim I As Integer
      For I = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
         ' Computed balance = opening + in − out, rounded to 3 places; e.g. 10 + 5.5 − 3.25 gives
         ' 12.25.
         Tb.Tables("EViewMovementItems").Rows(I)("QtyC") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(I)("OtyO")) + Val(Tb.Tables("EViewMovementItems").Rows(I)("QtyIn")) - Val(Tb.Tables("EViewMovementItems").Rows(I)("QtyOut")), 3)
      Next
   End Sub
   Public Function GetSum(ByVal NoR As String)
      If NoR = "I" Then
         ' Inbound sums (Quantity+QuantityBouns)*QuantityFull over matching invoice lines of the
         ' listed FrmValue codes. Lines for codes 26 and 28 count only with a non-zero
         ' ProductItem, lines for 25 only with a zero one, and lines for 30 only with a non-zero
         ' OfferItem. For FrmValue 7 it adds QuantityBouns−Quantity when that difference is not
         ' negative, e.g. 5 and 8 add 3.
         GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and " & _
                  " AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and " & _
                  " AllInvoicesDetails.BatchNo=Quantity.BatchNo and " & _
                  " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and " & _
                  " FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " & _
                  " and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')" & _
                  " and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+" & _
         "(Select isnull(SUM(QuantityBouns-Quantity),0) from " & _
                  " AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and " & _
                  " AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and " & _
                  " AllInvoicesDetails.BatchNo=Quantity.BatchNo and " & _
                  " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and " & _
                  " FrmValue =7))"
      End If
      ' Mirrors the inbound rules: codes 26 and 28 take lines whose ProductItem is zero, while 25
      ' and 23 take the non-zero ones. A FrmValue 7 line adds Quantity−QuantityBouns only when
      ' Quantity is larger, e.g. 8 and 5 add 3. Any other NoR leaves the result unset.
      If NoR = "O" Then
         GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and " & _
                  " AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and " & _
                  " AllInvoicesDetails.BatchNo=Quantity.BatchNo and " & _
                  " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and " & _
                  " FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & _
                  " and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " & _
                  " and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " & _
                  " and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+" & _
         "(Select isnull(SUM(Quantity-QuantityBouns),0) from " & _
                  " AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and " & _
                  " AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and " & _
                  " AllInvoicesDetails.BatchNo=Quantity.BatchNo and " & _
                  " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=@BranchID  and FinancialID=@FinancialID and " & _
                  " FrmValue =7))"
      End If
   End Function
   Public Sub UPDATARECORDBALANCECARDACCOUNT()
      Dim i As Long = 0
      For i = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
         ' Only rows whose stored and computed values differ are written, so unchanged stock
         ' causes no updates.
         If Val(Tb.Tables("EViewMovementItems").Rows(i)("QtyAv").ToString) <> Val(Tb.Tables("EViewMovementItems").Rows(i)("QtyC").ToString) Then
            UpdateBalance(Val(Tb.Tables("EViewMovementItems").Rows(i)("QtyC").ToString), Tb.Tables("EViewMovementItems").Rows(i)("WareHouseID").ToString, Tb.Tables("EViewMovementItems").Rows(i)("ItemID").ToString, Tb.Tables("EViewMovementItems").Rows(i)("BatchNo").ToString)
         End If
      Next i
   End Sub
   Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
      FillGridSearch()
      UPDATARECORDBALANCECARDACCOUNT()
   End Sub
   ''' <summary>
   ''' Opens its own connection for each row. An update failure shows the item number and lets the
   ''' loop continue with the next rows.
   ''' </summary>
   Function UpdateBalance(ByVal CurrQty As String, ByVal WareID As String, ByVal ItemsNo As String, ByVal BatchNo As String)
      Dim Localcon As New SqlClient.SqlConnection
      Dim Localcmd As SqlClient.SqlCommand
      Dim noAfr As Integer
      Localcon.ConnectionString = SqlConstring
      If Localcon.State = ConnectionState.Closed Then Localcon.Open()
      Localcmd = New SqlClient.SqlCommand
      Localcmd.Connection = Localcon
      Localcmd.CommandType = CommandType.Text

      Try
         Localcmd.Parameters.Clear()
         Localcmd.CommandText = "Update  Quantity " & _
                                " Set " & _
                                "[QuantityAv]=@QuantityAv" & _
                                "   where ItemID= @ItemID and WareHouseID=@WareHouseID" & _
                                "  and BranchID=@BranchID and BatchNo=@BatchNo"
         ' The balance arrives as text and is converted back to a number for the column.
         Localcmd.Parameters.AddWithValue("@QuantityAv", Val(CurrQty))
         Localcmd.Parameters.AddWithValue("@ItemID", ItemsNo)
         Localcmd.Parameters.AddWithValue("@WareHouseID", WareID)
         ' Restricts the update to the current branch, matching the filter used when the rows were
         ' read.
         Localcmd.Parameters.AddWithValue("@BranchID", BranchID)
         Localcmd.Parameters.AddWithValue("@BatchNo", BatchNo)
         noAfr = Localcmd.ExecuteNonQuery
      Catch ex As Exception
         MessageBox.Show(ItemsNo & " - " & ex.Message)
      End Try

      Localcmd.Dispose()
      Localcon.Close()


   End Function

   Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
      ' The form stays open while the worker runs and closes on the first tick after it finishes.
      If BackgroundWorker1.IsBusy Then Exit Sub
      Timer1.Stop()
      Me.Close()
   End Sub

   Private Sub FrmEditMovementItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim ReturnValue As String
      ReturnValue = MessageBox.Show(Clsmain.GetMsg("EditQtyN") & vbNewLine & Clsmain.GetMsg("MantAccBalancePeriod") & vbNewLine & Clsmain.GetMsg("MantAccBalanceWait"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      ' Only a Yes answer starts the recalculation; any other answer closes the form without
      ' changes.
      If ReturnValue = vbYes Then
         Timer1.Start()
         BackgroundWorker1.RunWorkerAsync()
      Else
         Me.Close()
      End If
   End Sub
End Class
