' Compares a physical stock count with system stock for one warehouse, and loads, locks and totals
' stock-count invoices on this form. ReadFileSql reads a delimited count file line by line and
' resolves each code as an item, a unit barcode or a batch barcode. Each line then either appends
' a row to Tb, which DGVINVOICE is bound to, or is added into an existing row through EditInvoice.
' LoadDispayInvoices reads a saved invoice header, refills Tb from its detail rows through
' FillGridAdju, and ends with PostDone, which locks editing and deleting and labels the result.
' GetSum builds correlated SQL fragments that total stock movements up to the invoice's date and
' time.
Imports System.Data.SqlClient
Imports System
Imports System.IO
Imports System.Data
Imports CrystalDecisions.Shared
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each file line is "code&lt;delimiter&gt;counted quantity", and only the first character of
    ''' PathPoint is used as the delimiter. System quantity, name, unit and price for the code come
    ''' from aggregates over TbD, which FillGridStock fills for WareID before reading starts. A line
    ''' whose code matches no item, unit barcode or batch barcode is skipped without notice.
    ''' </summary>
    Public Function ReadFileSql(ByVal PathDoc As String, ByVal WareID As String, ByVal PathPoint As String)
        Dim PleaseWait As New Classes.FrmPleaseWait
        PleaseWait.Show()
        ' Pumps the message queue so the wait form can paint before the blocking file read starts.
        System.Windows.Forms.Application.DoEvents()
        Dim reader As System.IO.StreamReader = Nothing
        Try
            Call FillGridStock(WareID)
            ' Starts from an empty grid, so rows from an earlier invoice or import never mix with
            ' this count.
            Tb.Clear()
            reader = System.IO.File.OpenText(PathDoc)
            Dim TextLine As String
            Dim Splti() As String
            Dim DR As DataRow
            Dim Loop1 As Integer = 1
            Do
                ' ReadLine returns Nothing at end of file, which both skips the body and ends the
                ' loop.
                TextLine = reader.ReadLine()
                If Not IsNothing(TextLine) Then
                    Splti = TextLine.Split(CChar("" & PathPoint & ""))
                    ' First case: the code is a plain item number for this warehouse, so the
                    ' counted quantity is used as written.
                    If ChechItemNo(Splti(0), WareID) = True Then
                        Try
                            DR = Tb.NewRow
                            ' IsValis returns an empty string when the item is not in Tb yet;
                            ' otherwise its result is passed to EditInvoice as the row index, so a
                            ' repeated code adds to one row instead of creating a duplicate.
                            If IsValis(Splti(0), WareID, "") = "" Then
                                DR("ItemID") = Splti(0)
                                DR("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & DR("ItemID") & "'").ToString
                                DR("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & DR("ItemID") & "'").ToString
                                DR("WarehouseID") = WareID
                                ' Quantity holds the system stock: the sum of QtyC over all TbD
                                ' rows for this item, rounded to 2 places.
                                DR("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & DR("ItemID") & "'").ToString), 2)
                                DR("QuantityBouns") = Splti(1)
                                ' Counted minus system. Example: file line "1001,5" with a QtyC
                                ' sum of 3 gives Difference 2; with a Price sum of 2.5,
                                ' TotalDetails becomes 5.
                                DR("Difference") = Val(DR("QuantityBouns")) - Val(DR("Quantity"))
                                DR("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & DR("ItemID") & "'").ToString), 3)
                                DR("TotalDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                DR("DiscountDetails") = 0
                                ' No discount is applied, so NetDetails always equals
                                ' TotalDetails.
                                DR("NetDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                DR("QuantityFull") = 1
                                DR("CostPrice") = 0
                                DR("BatchNo") = ""
                                Tb.Rows.Add(DR)
                                DGVINVOICE.DataSource = Tb
                            Else
                                ' Errors in this branch, such as a line without a quantity part,
                                ' are caught just above and discarded, so only that line is lost.
                                Call EditInvoice(IsValis(Splti(0), WareID, ""), Splti(1))
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        ' Second case: the code is a unit barcode. "I" returns the item it belongs
                        ' to, and "U" returns how many base units the barcode stands for.
                        Dim ItemN As String = Clsmain.GetUnitBarcode(Splti(0), "I")
                        If ItemN <> "" Then
                            Dim QTy As String = Clsmain.GetUnitBarcode(Splti(0), "U")
                            DR = Tb.NewRow
                            ' The barcode is replaced by its item number so the lookups and the
                            ' duplicate check below work on the item.
                            Splti(0) = ItemN
                            If IsValis(Splti(0), WareID, "") = "" Then
                                DR("ItemID") = Splti(0)
                                DR("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & DR("ItemID") & "'").ToString
                                DR("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & DR("ItemID") & "'").ToString
                                DR("WarehouseID") = WareID
                                DR("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & DR("ItemID") & "'").ToString), 2)
                                ' The counted quantity is converted to base units. Example: a
                                ' count of 2 on a barcode whose unit factor is 12 is stored as 24.
                                DR("QuantityBouns") = Splti(1) * Val(QTy)
                                DR("Difference") = Val(DR("QuantityBouns")) - Val(DR("Quantity"))
                                DR("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & DR("ItemID") & "'").ToString), 3)
                                DR("TotalDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                DR("DiscountDetails") = 0
                                DR("NetDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                DR("QuantityFull") = 1
                                DR("CostPrice") = 0
                                DR("BatchNo") = ""
                                Tb.Rows.Add(DR)
                                DGVINVOICE.DataSource = Tb
                            Else
                                ' This branch and the batch branch have no inner Try, so a failing
                                ' line goes to the outer Catch and stops reading the rest of the
                                ' file.
                                Call EditInvoice(IsValis(Splti(0), WareID, ""), Splti(1) * Val(QTy))
                            End If
                        Else
                            ' Third case: the code is a batch barcode. GetBatchBarcode returns the
                            ' item, and the scanned code itself is kept as the batch number.
                            Dim BchN As String = Clsmain.GetBatchBarcode(Splti(0))
                            If BchN <> "" Then
                                DR = Tb.NewRow
                                ' Passing the batch code makes the duplicate check per item and
                                ' batch, not per item only.
                                If IsValis(BchN, WareID, Splti(0)) = "" Then
                                    DR("ItemID") = BchN
                                    ' The " # batch" suffix matches the name format that
                                    ' FillGridAdju builds in SQL for rows with a batch.
                                    DR("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & DR("ItemID") & "'").ToString & " # " & Splti(0)
                                    DR("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & DR("ItemID") & "'").ToString
                                    DR("WarehouseID") = WareID
                                    ' Only the system quantity is narrowed to this batch; the
                                    ' price below is still summed over every TbD row of the item.
                                    DR("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & DR("ItemID") & "' and BatchNo='" & Splti(0) & "'").ToString), 2)
                                    DR("QuantityBouns") = Splti(1)
                                    DR("Difference") = Val(DR("QuantityBouns")) - Val(DR("Quantity"))
                                    DR("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & DR("ItemID") & "'").ToString), 3)
                                    DR("TotalDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                    DR("DiscountDetails") = 0
                                    DR("NetDetails") = Math.Round(Val(DR("Difference")) * Val(DR("Price")), 3)
                                    DR("QuantityFull") = 1
                                    DR("CostPrice") = 0
                                    DR("BatchNo") = Splti(0)
                                    Tb.Rows.Add(DR)
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    Call EditInvoice(IsValis(BchN, WareID, Splti(0)), Splti(1))
                                End If
                            End If
                        End If
                    End If
                End If
            Loop Until TextLine Is Nothing
            ' The reader must be closed on both the normal and the error path, or the count file
            ' stays locked.
            reader.Close()
            FileClose(1)
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            MsgBox(ex.Message)
        End Try
        ' These run after the Try, so the wait form is closed even when the read failed and a
        ' message was shown.
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Function
    ''' <summary>
    ''' ROW is an index into DGVINVOICE.Rows, and Qty is added to that row's counted quantity. The
    ''' dependent cells are then recalculated in order: Difference, then TotalDetails, then
    ''' NetDetails. Example: counted 5, system 3 and price 2, plus Qty 4, gives counted 9,
    ''' difference 6 and total 12. Errors, including an index out of range, are discarded.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer, ByVal Qty As String)
        Try
            DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(Qty)
            DGVINVOICE.Rows(ROW).Cells("Difference").Value = Val(DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value) - Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value)
            DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Difference").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
            DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value), 3)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Fills the header controls from AllInvoices for the code in TxtID, then reloads the detail
    ''' grid and totals. PostDone runs after SetThisFormPermissions and only ever disables buttons,
    ''' so its label reflects the final button state. Any exception stops the remaining steps
    ''' without a message.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim sqlconection As New System.Data.SqlClient.SqlConnection
            sqlconection.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = sqlconection
            sqlconection.Open()
            CMD.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode"
            CMD.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim SdrInput As SqlDataReader
            SdrInput = CMD.ExecuteReader()
            If SdrInput.Read = True Then
                LblID.Text = SdrInput("InvoiceCode").ToString
                TxtInvoiceNo.Text = SdrInput("InvoiceID").ToString
                DTInvoice.Text = SdrInput("DateGr").ToString
                TxtNote.Text = SdrInput("Note").ToString
                ' The stored net total is rounded to 2 places before GetDis formats it.
                TxtTotalDiff.Text = Clsmain.GetDis(Math.Round(Val(SdrInput("NetInv").ToString), 2))
                TxtTime.Text = SdrInput("TimeIN").ToString
                ' The stored PriceID string is converted implicitly to the combo box index.
                CmbPrice.SelectedIndex = SdrInput("PriceID").ToString
                LblCopyNo.Text = Val(SdrInput("CopyNo").ToString)
                UserOldNo = SdrInput("UserID").ToString
                Call PostGaid(SdrInput("UserID").ToString)
            Else
                ' An unknown invoice code clears the form, but the grid and total steps below
                ' still run for the empty code.
                CLEARDATA()
            End If
            ' The reader and connection are closed before FillGridAdju, which opens its own
            ' connection through the adapter.
            SdrInput.Close()
            sqlconection.Close()
            Call FillGridAdju()
            Call FillData()
            Call SUMTotal()
            Call SetThisFormPermissions()
            Call PostDone()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Three checks run in order. Edit and delete are disabled once today is past the invoice date
    ''' plus PostDayNo days. Without permission 342, they are also disabled when DocmentPost reports
    ''' a non-zero result for this invoice with code 7. The label then shows one of three levels
    ''' depending on which buttons remain enabled.
    ''' </summary>
    Sub PostDone()
        Dim fff, nnn As String
        nnn = Format(Now, "yyyy/MM/dd")
        fff = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        ' The dates are compared as zero-padded year/month/day strings, so string order matches
        ' date order. With PostDayNo 3, the buttons stay enabled up to the third day after the
        ' invoice and are disabled from the fourth.
        If nnn > fff Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        '##########################################################################
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 7) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        '########################
        If BtnDelete.Enabled Then
            ' Delete still enabled means the lowest lock level; edit only is the middle level;
            ' neither enabled is the highest.
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
        '#########################
    End Sub
    ''' <summary>
    ''' Loads the saved detail rows of the current invoice into Tb, ordered by ID. The item name
    ''' comes from the column matching the UI language, with " # batch" appended when BatchNo is not
    ''' empty. Difference is recomputed in SQL as counted minus system, rounded to 2 places.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim colName As String = ""
        If currentLanguage = "ar-Sa" Then
            colName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            colName = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select [ID],[InvoiceCode],[ItemID],Case When  BatchNo ='' then (Select " & colName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & colName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,[UnitID],[WarehouseID],[BatchNo],[Quantity],[QuantityBouns],Round(([QuantityBouns]- [Quantity]),2) as Difference  ,[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice] from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' SqlCommandBuilder generates insert, update and delete commands for Ad from the select,
        ' so changes made in Tb can later be saved through Ad.Update; this relies on ID being
        ' selected.
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        LblCountNo.Text = DGVINVOICE.Rows.Count
    End Sub

    ''' <summary>
    ''' Returns an SQL subquery text for embedding in an outer query, not a number. With T "P" it
    ''' correlates to View_PageNo, and otherwise to the Quantity table. NoR "I" totals incoming
    ''' movements, "O" outgoing ones, and "S" (with "P" only) the QuantityIn column. Any other
    ''' combination returns Nothing.
    ''' </summary>
    Function GetSum(ByVal NoR As String, ByVal T As String)
        Dim Fda As String = DTInvoice.Text + " " + TxtTime.Text
        ' Single quotes are doubled because Fda is placed inside a quoted SQL literal below.
        Fda = Fda.Replace("'", "''")
        If T = "P" Then
            If NoR = "I" Then
                ' This returns a SQL fragment correlated to View_PageNo, meant to be embedded in
                ' an outer query. FrmValue 7 rows contribute only their non-negative
                ' QuantityBouns-Quantity, matched on item, warehouse and batch.
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=View_PageNo.ItemID and  AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=View_PageNo.ItemID and  AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue =7))"
            End If
            If NoR = "O" Then
                ' Outgoing mirror of the incoming fragment. Type 25 rows count as outgoing only
                ' with ProductItem set, while types 26 and 28 count only with it unset, the
                ' opposite of the incoming split. Types 31 and 23 count only with OfferItem or
                ' ProductItem set. Type 7 rows add the shortfall Quantity minus QuantityBouns when
                ' it is negative, so both fragments together cover every type 7 difference exactly
                ' once.
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=View_PageNo.ItemID and  AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue in (2,4,5,9,13,23,25,26,28,31)  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=View_PageNo.ItemID and  AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue =7))"
            End If
            If NoR = "S" Then
                ' Reads stored opening stock from the Quantity table for the same item, warehouse
                ' and batch, filtered by branch only, with no date cutoff.
                GetSum = "(Select isnull(SUM(QuantityIn),0) from  Quantity  where Quantity.ItemID=View_PageNo.ItemID and  Quantity.WarehouseID=View_PageNo.WarehouseID and Quantity.BatchNo=View_PageNo.BatchNo and Quantity.BranchID=" & BranchID & ")"
            End If
        Else
            If NoR = "I" Then
                ' Same incoming fragment as the "P" case, but correlated to the Quantity table's
                ' item, warehouse and batch so it can be embedded in a query over that table.
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue =7))"
            End If
            If NoR = "O" Then
                ' Same outgoing fragment as the "P" case, correlated to the Quantity table instead
                ' of View_PageNo.
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue in (2,4,5,9,13,23,25,26,28,31)  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Fda & "' and  FrmValue =7))"
            End If
        End If
    End Function

End Class
