' Looks up offers for an item, expands the component items linked to a parent item, and applies
' grouped cheapest-item discounts on the cashier invoice grid. GetOffer reads one matching offer
' row into the shared ObOffer array. loadDispalyItemJoin either appends component rows to the TbD
' table bound to DGVINVOICE or updates the component rows already there. GetOfferPrice walks
' DGVINVOICE and hands each ungrouped row with a nonzero SNo to IsValisIndexPriceZero or
' IsValisIndexPriceStand, which track grouping in the St and SGroNo cells. Tax on every touched
' row is (total minus discount) times a percentage taken from TaxPerItem or AmountVan.
Imports Accounting.ClsClosingEntries
Imports Classes.ClsTextControl
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Accounting.ClsMainAccount
Imports System.Globalization

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the shared ObOffer array as InvoiceID, Quantity, Price from the first matching row, or
    ''' three zeros when nothing matches, and returns it. The same array is reused, so each call
    ''' overwrites the result of the previous one. If anything throws, the exception is swallowed
    ''' and the function returns Nothing.
    ''' </summary>
    Public Function GetOffer(ByVal ItemsID As String, ByVal UnitsID As String)
        Try
            Using sqlConnection1 As New SqlConnection()
            sqlConnection1.ConnectionString = SqlConstring
            If sqlConnection1.State = ConnectionState.Closed Then
                sqlConnection1.Open()
            End If

            Dim cmd As New SqlCommand()
            Dim reader As SqlDataReader

            cmd.Connection = sqlConnection1

            ' BranchID and FinancialID are concatenated into the SQL, while item, unit and date
            ' are parameters. The DateGr to DateEnd span must contain the invoice date.
            cmd.CommandText = "Select Quantity,Price,InvoiceID,UpdatePrice from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and " & _
                                "FrmValue=21 and ItemID=@ItemsID and " & _
                                "UnitID=@UnitsID and DateEnd>=@DateInvoice and DateGr<=@DateInvoice and PayType=2"
            cmd.Parameters.AddWithValue("@ItemsID", If(ItemsID, ""))
            cmd.Parameters.AddWithValue("@UnitsID", If(UnitsID, ""))
            cmd.Parameters.AddWithValue("@DateInvoice", DTInvoice.Text)
            reader = cmd.ExecuteReader()

            If reader.Read Then
                ObOffer(0) = reader("InvoiceID").ToString        'جدول العروض في الفاتورة
                ObOffer(1) = Math.Round(Val(reader("Quantity").ToString), 3)
                ' Only offers with UpdatePrice 0 report a price. For example, Price 12.3456 with
                ' UpdatePrice 0 gives 12.346, and any nonzero UpdatePrice gives 0.
                If Val(reader("UpdatePrice").ToString) = 0 Then
                    ObOffer(2) = Math.Round(Val(reader("Price").ToString), 3)
                Else
                    ObOffer(2) = 0
                End If

            Else
                ObOffer(0) = 0    'جدول العروض في الفاتورة
                ObOffer(1) = 0
                ObOffer(2) = 0
            End If

            cmd.Dispose()
            sqlConnection1.Close()
            reader.Close()
            Return ObOffer
            End Using


        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Adds or refreshes one invoice row for each component linked to ItemID in View_ItemsJoin,
    ''' scaling each component's quantity by Qty. NewR "0" appends new rows to TbD. Any other value
    ''' finds the existing row for each component through IsValisJoin and rewrites its quantity and
    ''' totals. BatchNo is stored in ItemSpID on new rows and passed to IsValisJoin when matching.
    ''' </summary>
    Public Sub loadDispalyItemJoin(ByVal ItemID As String, ByVal Qty As String, ByVal WarID As String, ByVal NewR As String, ByVal BatchNo As String)
        Try
            ' Only the exact text "0" becomes "1", and the component quantities below are
            ' multiplied by this value.
            If Qty = "0" Then
                Qty = "1"
            End If
            Dim ItemName As String = ""
            ' The chosen name column is spliced directly into the SELECT text rather than passed
            ' as a parameter.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
            End If
            ' CMBP is also a column name, placed into the SELECT and read back as PriceJ.
            Dim CMBP As String = Clsmain.GetPrice(CmbPrice.SelectedIndex) 'هل هو بيع بالجملة او التجزئة
            ' The invariant culture keeps a dot as the decimal separator inside the SQL text, so
            ' Qty "2.5" is written as 2.5 whatever the current culture.
            Dim QtySql As String = Val(Qty).ToString(CultureInfo.InvariantCulture)
            Using sqlConnection1 As New SqlConnection()
            sqlConnection1.ConnectionString = SqlConstring
            If sqlConnection1.State = ConnectionState.Closed Then
                sqlConnection1.Open()
            End If

            Dim cmd As New SqlCommand()
            Dim reader As SqlDataReader

            cmd.Connection = sqlConnection1

            ' QuantityJ is the component's per-parent Quantity times Qty, so Quantity 3 and Qty 2
            ' give 6. Parents whose TypeItems is 5 are excluded by the subquery.
            cmd.CommandText = "SELECT ItemID  As ItemIDJ,UnitID as UnitIDJ," & ItemName & " as ItemName,@WarID as WareHouseIDJ,(Quantity*" & QtySql & ") as QuantityJ,Quantity, Qty as QuantityFullJ,JoinItem ," & CMBP & " as PriceJ,UnitPriceAverage as CostPriceJ,HidePriceJoin,HidePriceMain,AmountVan,BatchNo,StatsTax " & _
                            " FROM View_ItemsJoin " & _
                            " where BranchID= " & BranchID & " And JoinItem=@ItemID and JoinItem in (Select ItemID from items where TypeItems<>5) "
            cmd.Parameters.AddWithValue("@WarID", If(WarID, ""))
            cmd.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            reader = cmd.ExecuteReader()

            While reader.Read
                If NewR = "0" Then
                    Dim rs1 As DataRow = TbD.NewRow()
                    rs1("ItemID") = reader("ItemIDJ").ToString
                    ' Batch components show the batch after the name, for example "Name # B12".
                    If reader("BatchNo").ToString = "" Then
                        rs1("CmbItemNameD") = reader("ItemName").ToString
                    Else
                        rs1("CmbItemNameD") = reader("ItemName").ToString & " # " & reader("BatchNo").ToString
                    End If

                    rs1("UnitID") = reader("UnitIDJ").ToString
                    rs1("WarehouseID") = reader("WareHouseIDJ").ToString
                    rs1("Quantity") = reader("QuantityJ").ToString
                    rs1("QuantityBouns") = 0
                    ' HidePriceJoin must convert with CBool, and a true value adds the component
                    ' at price zero.
                    If Not CBool(reader("HidePriceJoin").ToString) Then
                        rs1("Price") = Math.Round(Val(reader("PriceJ").ToString), 3)
                    Else
                        rs1("Price") = 0
                    End If
                    ' Worked example: QuantityJ 6 and PriceJ 1.5 give TotalDetails 9. AmountVan 15
                    ' then gives TaxDetails 1.35 and NetDetails 10.35. Because the discount starts
                    ' at 0, tax is based on the full total.
                    rs1("TotalDetails") = Math.Round(Val(rs1("Quantity")) * Val(rs1("Price")), 3)
                    rs1("DiscountDetails") = 0
                    rs1("TaxDetails") = Math.Round(Val(rs1("TotalDetails") * Val(reader("AmountVan").ToString) * 0.01), 3)
                    rs1("TaxPerItem") = Math.Round(Val(reader("AmountVan").ToString), 3)
                    rs1("NetDetails") = Math.Round(Val(rs1("TotalDetails")) + Val(rs1("TaxDetails")), 3)
                    rs1("QuantityFull") = Val((reader("QuantityFullJ").ToString))
                    rs1("CostPrice") = Math.Round(Val((reader("CostPriceJ").ToString)), 3)
                    ' OtherPrice is a second lookup through Clsmain.PricsItems using
                    ' PriceSalesman, separate from the PriceJ column chosen by CmbPrice.
                    rs1("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(rs1("ItemID"), rs1("UnitID"), BranchID, PriceSalesman)), 3)
                    rs1("OfferItem") = 0
                    ' ProductItem records the parent item this component was expanded from.
                    rs1("ProductItem") = reader("JoinItem").ToString
                    rs1("SerialNo") = ""
                    rs1("NotesItem") = ""
                    rs1("EmployeeID") = EmpID
                    rs1("BatchNo") = reader("BatchNo").ToString
                    rs1("ItemSpID") = BatchNo
                    ' SNo 0 keeps this row out of GetOfferPrice, which only groups rows with a
                    ' nonzero SNo.
                    rs1("SNo") = 0
                    ' QuantityS holds the unmultiplied per-parent quantity.
                    rs1("QuantityS") = Val((reader("Quantity").ToString))
                    rs1("PriceS") = 0
                    rs1("St") = "0"
                    rs1("StatsTax") = Val((reader("StatsTax").ToString))
                    TbD.Rows.Add(rs1)
                    ' Rebinding after each added row refreshes the grid to show it.
                    DGVINVOICE.DataSource = TbD
                Else
                    ' The existing row is matched on component, unit, warehouse and batch, plus
                    ' BatchNo and the parent ItemID. Its price is kept, and tax is recomputed on
                    ' total minus any discount already applied.
                    Dim i As Integer = IsValisJoin(reader("ItemIDJ").ToString, reader("UnitIDJ").ToString, reader("WareHouseIDJ").ToString, reader("BatchNo").ToString, BatchNo, ItemID)
                    DGVINVOICE.Rows.Item(i).Cells("Quantity").Value = Val(reader("QuantityJ").ToString)
                    DGVINVOICE.Rows.Item(i).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(i).Cells("Quantity").Value) * Val(DGVINVOICE.Rows.Item(i).Cells("Price").Value), 3)
                    DGVINVOICE.Rows.Item(i).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows.Item(i).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows.Item(i).Cells("DiscountDetails").Value)) * Val(reader("AmountVan").ToString) * 0.01, 3)
                    DGVINVOICE.Rows.Item(i).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(i).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows.Item(i).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows.Item(i).Cells("TaxDetails").Value), 3)
                End If
            End While

            cmd.Dispose()
            reader.Close()
            sqlConnection1.Close()
            End Using

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' With T "D", first ungroups every row whose St is not "2": SGroNo is cleared and, for rows
    ''' with a nonzero SNo, the discount is removed and tax and net are recomputed. It then regroups
    ''' each row that has a nonzero SNo and St 0. PriceS 0 selects the zero-price grouping, and any
    ''' other PriceS selects the standard one.
    ''' </summary>
    Public Sub GetOfferPrice(ByVal T As String)
        If T = "D" Then
            For Each RowH As DataGridViewRow In Me.DGVINVOICE.Rows
                ' Rows with St "2" keep their grouping and discount through the reset.
                If RowH.Cells("St").Value <> "2" Then
                    RowH.Cells("St").Value = 0
                    RowH.Cells("SGroNo").Value = ""
                    If Val(RowH.Cells("SNo").Value) <> 0 Then
                        RowH.Cells("DiscountDetails").Value = 0
                        RowH.Cells("TaxDetails").Value = Math.Round((Val(RowH.Cells("TotalDetails").Value) - Val(RowH.Cells("DiscountDetails").Value)) * Val(RowH.Cells("TaxPerItem").Value) * 0.01, 3)
                        RowH.Cells("NetDetails").Value = Math.Round(Val(RowH.Cells("TotalDetails").Value) - Val(RowH.Cells("DiscountDetails").Value) + Val(RowH.Cells("TaxDetails").Value), 3)
                    End If
                End If
            Next
        End If

        ' Rows grouped by an earlier call in this loop already have St 1 and are skipped, while a
        ' row still at St 0 triggers another scan of its SNo.
        For Each Row2 As DataGridViewRow In Me.DGVINVOICE.Rows
            If Val(Row2.Cells("SNo").Value) <> 0 Then
                If Val(Row2.Cells("St").Value) = 0 Then
                    If Val(Row2.Cells("PriceS").Value) = 0 Then
                        Call IsValisIndexPriceZero(Row2.Cells("SNo").Value)
                    Else
                        Call IsValisIndexPriceStand(Row2.Cells("SNo").Value)
                    End If

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Groups rows sharing SNo in grid order, adding up Quantity until the sum reaches the
    ''' QuantityS of the row that completes the set. The cheapest row in that set then gets a
    ''' discount equal to its unit Price. For example, QuantityS 3 and three rows of quantity 1
    ''' priced 5, 4 and 6 close after the third row, and the row priced 4 gets DiscountDetails 4.
    ''' Rows that never reach QuantityS stay at St 0.
    ''' </summary>
    Public Function IsValisIndexPriceZero(ByVal SNo As String) As String
        Try
            Dim Res As String = "0"
            Dim TpE As String = ""
            Dim ResP As String = "0"
            Dim ResI As String = "0"
            For Each Row3 As DataGridViewRow In Me.DGVINVOICE.Rows
                ' Rows already set to St 1 by a closed set are not counted again.
                If Row3.Cells("St").Value = 0 Then
                    If Val(Row3.Cells("SNo").Value) = SNo Then
                        Res = Val(Row3.Cells("Quantity").Value) + Val(Res)
                        If TpE = "" Then
                            ' TpE collects row indexes joined by "&", such as "2&5&7", which are
                            ' split again when the set closes.
                            TpE = Row3.Cells("ItemID").RowIndex.ToString
                        Else
                            TpE = TpE & "&" & Row3.Cells("ItemID").RowIndex.ToString
                        End If


                        ' The threshold comes from the row that closes the set, so rows of one SNo
                        ' are expected to share QuantityS.
                        If Val(Res) >= Val(Row3.Cells("QuantityS").Value) Then
                            Dim A As Array
                            Dim Ai As Integer
                            A = TpE.Split("&")
                            For Ai = 0 To A.Length - 1 Step 1
                                If Ai = 0 Then
                                    ResP = Val(Me.DGVINVOICE.Rows(A(0)).Cells("Price").Value)
                                End If
                                ' Because the test is >=, the later row in the set gets the
                                ' discount when prices are equal.
                                If Val(ResP) >= Val(Me.DGVINVOICE.Rows(A(Ai)).Cells("Price").Value) Then
                                    ResP = Val(Me.DGVINVOICE.Rows(A(Ai)).Cells("Price").Value)
                                    ResI = A(Ai)
                                End If
                                Me.DGVINVOICE.Rows(A(Ai)).Cells("St").Value = 1
                                ' Every row of the set is tagged with "PZ" plus the first row's
                                ' index, for example "PZ2".
                                Me.DGVINVOICE.Rows(A(Ai)).Cells("SGroNo").Value = "PZ" & A(0)
                            Next

                            ' The discount is the unit Price, not Price times Quantity, so one
                            ' unit of the cheapest item is discounted, and tax and net follow the
                            ' reduced total.
                            Me.DGVINVOICE.Rows(ResI).Cells("DiscountDetails").Value = ResP
                            Me.DGVINVOICE.Rows(ResI).Cells("TaxDetails").Value = Math.Round((Val(Me.DGVINVOICE.Rows(ResI).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(ResI).Cells("DiscountDetails").Value)) * Val(Me.DGVINVOICE.Rows(ResI).Cells("TaxPerItem").Value) * 0.01, 3)
                            Me.DGVINVOICE.Rows(ResI).Cells("NetDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(ResI).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(ResI).Cells("DiscountDetails").Value) + Val(Me.DGVINVOICE.Rows(ResI).Cells("TaxDetails").Value), 3)

                            ' Clearing the accumulators starts a new set, so one SNo can produce
                            ' several discounted sets.
                            Res = 0
                            ResP = 0
                            ResI = 0
                            TpE = ""
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

End Class
