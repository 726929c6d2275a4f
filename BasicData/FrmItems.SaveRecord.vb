' Saves a new item from the form's controls through the Insert_Items stored procedure and, when
' the procedure reports affected rows, runs the follow-up steps in a fixed order: unit rows per
' branch, the other insert routines, a stock-balance recalculation, a list refresh and a move to
' the last record. EditQtyStock builds one balance per warehouse and batch row of the item, using
' SQL subqueries that GetSum returns as text, and passes each balance to Clsmain.UpdateBalanceQty.
' InsertUnitInBracnhes picks the branches from X and a system setting, then for each branch
' deletes the item's unit rows and writes them again from DataGridViewU, plus one default unit
' row. TxtItemNo.Text is the item key in every query, and OpenFileDialog1.FileName decides both
' the image bytes and the @NotIm flag until it is cleared after a save.
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

#Region "Saved Update"

    ''' <summary>
    ''' Opens its own connection and command. A failure while opening the connection ends the method
    ''' with no message. A failure after that shows a message box, and the command and connection
    ''' are still disposed and closed.
    ''' </summary>
    Private Sub SAVERECORD()
        Try
            Dim Cono As New SqlClient.SqlConnection
            Cono.ConnectionString = SqlConstring
            Cono.Open()
            Dim command As New SqlClient.SqlCommand
            command.Connection = Cono
            command.CommandType = CommandType.StoredProcedure
            Try
                command.Parameters.Clear()
                command.CommandText = "Insert_Items"
                ' The values below are set by position (0 to 29), so the Add calls must keep this
                ' order. Adding a parameter in the middle moves every later index and sends values
                ' to the wrong parameters.
                command.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input 'i      
                command.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input 'i      
                command.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input 'i      
                command.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input 'i       
                command.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input 'i       
                command.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input 'i  
                command.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input 'i
                command.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input 'i  
                command.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters(0).Value = TxtItemNo.Text
                command.Parameters(1).Value = CmbGruopName.SelectedValue
                command.Parameters(2).Value = CmbUnitName.SelectedValue
                command.Parameters(3).Value = TxtItemNameArb.Text
                command.Parameters(4).Value = TxtManufactureNo.Text
                command.Parameters(5).Value = TxtExtraDate.Text
                command.Parameters(6).Value = txtEncoded.Text
                ' Image bytes are read only when a file name is set and is not "-1". An empty name
                ' or "-1" both send DBNull.
                If OpenFileDialog1.FileName <> "" Then
                    If OpenFileDialog1.FileName <> "-1" Then
                        Dim AlbumPath As String = OpenFileDialog1.FileName
                        Dim InputImage As New IO.FileStream(AlbumPath, IO.FileMode.Open, IO.FileAccess.Read)
                        Dim Imagereader As New IO.BinaryReader(InputImage)
                        ' The upper bound is Length - 1, so the array holds exactly Length bytes.
                        ' For example, a 2048-byte file gives Imagedata(2047), which has 2048
                        ' elements.
                        Dim Imagedata(InputImage.Length - 1) As Byte
                        Imagereader.Read(Imagedata, 0, InputImage.Length)
                        Imagereader.Close()
                        InputImage.Close()
                        command.Parameters(7).Value = Imagedata
                    Else
                        command.Parameters(7).Value = DBNull.Value
                    End If
                Else
                    command.Parameters(7).Value = DBNull.Value
                End If
                ' A fixed value, not taken from any control.
                command.Parameters(8).Value = 19
                command.Parameters(9).Value = TxtLocation.Text
                command.Parameters(10).Value = 0
                command.Parameters(11).Value = 0
                command.Parameters(12).Value = Val(TxtProfit.Text)
                command.Parameters(13).Value = True
                command.Parameters(14).Value = True
                ' @NotIm is 0 whenever a file name is set, including "-1", which sends no image.
                ' It is 1 only when the name is empty.
                If OpenFileDialog1.FileName <> "" Then
                    command.Parameters(15).Value = 0
                Else
                    command.Parameters(15).Value = 1
                End If
                command.Parameters(16).Value = CmbCompany.SelectedValue
                command.Parameters(17).Value = CmbGruopNameS.SelectedValue
                command.Parameters(18).Value = 0 ''''system
                command.Parameters(19).Value = 0 ''''system
                ' SelectedIndex stores the position in the combo list, not a value. Reordering the
                ' list items changes the numbers that are saved, and an empty selection sends -1.
                command.Parameters(20).Value = CmbType.SelectedIndex
                command.Parameters(21).Value = CmbStats.SelectedIndex
                command.Parameters(22).Value = Val(TxtTaxAmount.Text)
                command.Parameters(23).Value = CmbTax.SelectedIndex
                command.Parameters(24).Value = TxtItemNameEng.Text
                command.Parameters(25).Value = CmbModeName.SelectedValue
                command.Parameters(26).Value = TxtWeight.Text
                command.Parameters(27).Value = 0 '''system
                ' @StatusSerialNo is True only for the first entry of CmbNotes. An empty selection
                ' (-1) gives False.
                If CmbNotes.SelectedIndex = 0 Then
                    command.Parameters(28).Value = True
                Else
                    command.Parameters(28).Value = False
                End If

                command.Parameters(29).Value = ChFav.Checked
                Dim Result As Integer
                Result = command.ExecuteNonQuery
                ' The transfer log call runs before the result check, so it happens even when no
                ' rows were reported.
                Clsmain.SaveAllTransfer("إضافة صنف", 5, Nothing, TxtItemNo.Text, 0)
                ' The follow-up steps run only when the affected-row count is above zero.
                If Result > 0 Then
                    BtnNew.Focus()
                    TxtItemNo.ReadOnly = True
                    InsertUnitInBracnhes()
                    InsertItemWareQuantity()
                    InsertItemWareQuantityBranches()
                    BTNENABLEDTRUE()
                    ' Clearing the file name means a later save on this form without a new file
                    ' choice sends DBNull for the image and 1 for @NotIm.
                    OpenFileDialog1.FileName = ""
                    EditQtyStock()
                    Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, Me.TxtItemNo.Text, PermissionString)
                    BTNLASTRECORD()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            command.Dispose()
            Cono.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For the current item in BranchID, each Quantity row (warehouse, batch) gets Diff =
    ''' QuantityIn + GetSum("I") - GetSum("O"), with each part rounded to 3 decimals and nulls taken
    ''' as 0. For example, QuantityIn 10 with 5 in and 3 out gives 12, which goes to
    ''' UpdateBalanceQty with the warehouse, item, batch and branch. Items whose TypeItems is 1 give
    ''' no rows, so nothing is updated. Errors are ignored.
    ''' </summary>
    Function EditQtyStock()
        Try
            Dim DatAdap1 As SqlClient.SqlDataAdapter
            Dim DatComm1 As SqlClient.SqlCommandBuilder
            Dim DS As New DataSet
            DS.Clear()
            DatAdap1 = New SqlClient.SqlDataAdapter("Select WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems<>1)  and BranchID=" & BranchID & " and ItemID=@ItemID ", SqlConstring)
            ' Only the item key is passed as a parameter. BranchID and FinancialID are written
            ' into the SQL text.
            DatAdap1.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            DatComm1 = New SqlClient.SqlCommandBuilder(DatAdap1)
            DS.Clear()
            DatAdap1.Fill(DS, "OP")
            For i As Integer = 0 To DS.Tables("OP").Rows.Count - 1
                ' Val reads the text of Diff, so an empty or non-numeric value becomes 0.
                Clsmain.UpdateBalanceQty(Val(DS.Tables("OP").Rows(i)("Diff").ToString), DS.Tables("OP").Rows(i)("WareHouseID").ToString, DS.Tables("OP").Rows(i)("ItemID").ToString, DS.Tables("OP").Rows(i)("BatchNo").ToString, BranchID)
                ' Runs once for each balance row, after that row's update.
                FillGridWaBranch()
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns SQL text, not a number. The subquery is tied to the outer Quantity row by ItemID,
    ''' WarehouseID, BatchNo and BranchID, and is limited to FinancialID. "I" and "O" select
    ''' different invoice types. Any other code reaches no Return, so the function gives Nothing.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        ' Inbound total is (Quantity + QuantityBouns) * QuantityFull over the listed types. Types
        ' 25, 26 and 28 are in both lists and are split by ProductItem: 25 counts here when
        ' ProductItem is 0, and 26 and 28 count here when it is not 0. Type 30 counts only with a
        ' non-zero OfferItem. For type 7, a line with Quantity 4 and QuantityBouns 6 adds 2 here.
        If NoR = "I" Then
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If
        ' Outbound mirrors the inbound split: 25 and 23 count only with a non-zero ProductItem, 26
        ' and 28 only with ProductItem 0, and 31 only with a non-zero OfferItem. For type 7, a
        ' line with Quantity 6 and QuantityBouns 4 adds 2 here, because its difference is below 0.
        ' Each type-7 line therefore counts on one side only.
        If NoR = "O" Then
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If

    End Function

    Function InsertUnitInBracnhes()
        ' X chooses which setting is read: AddWarehouseAuto when X is False, UpdateWarehouseAuto
        ' when X is True. If that setting is True, every row with BWType 0 is used; otherwise only
        ' the row whose BWCode equals BranchID.
        If X = False Then
            If Clsmain.GetEnter2("SettingSystem", "AddWarehouseAuto") = True Then
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", ModBaiscData.SqlConstring)
            Else
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", ModBaiscData.SqlConstring)
            End If
        Else
            If Clsmain.GetEnter2("SettingSystem", "UpdateWarehouseAuto") = True Then
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", ModBaiscData.SqlConstring)
            Else
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", ModBaiscData.SqlConstring)
            End If
        End If

        cmdBR = New SqlClient.SqlCommandBuilder(AdBR)
        ' TbBR is a shared field, so it is cleared before filling. Otherwise branches from an
        ' earlier call would be processed again.
        TbBR.Clear()
        AdBR.Fill(TbBR)
        ' The adapter fill and the connection open are outside the Try, so their errors go back to
        ' the caller. In SAVERECORD this shows a message and skips the remaining follow-up steps.
        Dim Cono As New SqlClient.SqlConnection
        Cono.ConnectionString = SqlConstring
        Cono.Open()
        Dim comm As New SqlClient.SqlCommand
        comm.Connection = Cono
        comm.CommandType = CommandType.Text
        Dim CoNo1 As Integer
        Try
            For co As Integer = 0 To TbBR.Rows.Count - 1
                comm.Parameters.Clear()
                ' The item's unit rows for this branch are deleted first. The inserts that follow
                ' replace them, so repeated saves do not add duplicates.
                comm.CommandText = "DELETE FROM [UnitsItems]   WHERE [ItemID]=@ItemID and BranchID=" & TbBR.Rows(co)("BWCode").ToString & " "
                comm.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)

                CoNo1 = comm.ExecuteNonQuery
                For Each row As DataGridViewRow In Me.DataGridViewU.Rows
                    ' The grid's new-row placeholder has no values and is skipped.
                    If Not row.IsNewRow Then
                        ' Each grid row has its own Try. A row with an empty cell fails on
                        ' ToString and is skipped, while the other rows are still inserted.
                        Try

                            comm.Parameters.Clear()
                            ' The numeric columns go through Val, which keeps only the leading
                            ' number. For example, "12.5x" becomes 12.5 and an empty text becomes
                            ' 0.
                            comm.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID," & Val(row.Cells("Qty").Value.ToString) & "," & Val(row.Cells("UnitSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitMinSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitWholePrice").Value.ToString) & ",@UnitBarcode," & Val(row.Cells("UnitPriceCost").Value.ToString) & "," & Val(row.Cells("UnitPriceAverage").Value.ToString) & "," & Val(row.Cells("UnitPriceCostOpen").Value.ToString) & "," & TbBR.Rows(co)("BWCode").ToString & ",@UnitDefaut) "
                            comm.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                            comm.Parameters.AddWithValue("@UnitID", row.Cells("UnitID").Value.ToString)
                            comm.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                            comm.Parameters.AddWithValue("@UnitDefaut", row.Cells("UnitDefaut").Value.ToString)

                            CoNo1 = comm.ExecuteNonQuery


                        Catch ex As Exception
                        End Try
                    End If
                Next

                'insert unit default 
                Try
                    comm.Parameters.Clear()
                    ' After the grid rows, each branch also gets a row for the unit chosen in
                    ' CmbUnitName, with Qty 1, zero prices, an empty barcode and UnitDefaut
                    ' 'True'. A failure here is ignored.
                    comm.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID," & CmbUnitName.SelectedValue & ",1,0,0,0,'',0,0,0," & TbBR.Rows(co)("BWCode").ToString & ",'True') "
                    comm.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    CoNo1 = comm.ExecuteNonQuery
                Catch ex As Exception
                End Try

            Next
        Catch ex As Exception
        End Try
        ' Reached after all branches, including when the loop stopped on an error.
        comm.Dispose()
        Cono.Close()
    End Function

#End Region
End Class
