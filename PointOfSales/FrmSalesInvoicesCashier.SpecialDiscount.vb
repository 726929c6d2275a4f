' Applies a bundle price to invoice grid lines that share the given SNo and are still unpriced (St
' = 0). It walks DGVINVOICE from top to bottom, adding up quantity, line totals and row indices
' until the running quantity reaches the row's QuantityS and the running total covers the pre-tax
' bundle price. Each collected row then gets its discount, tax and net rewritten, is marked St = 1
' so later calls skip it, and is given a shared group code. The running totals then reset, so
' several bundles for one SNo can form in a single pass.
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

#Region "Discount Special "
    Public Function IsValisIndexPriceStand(ByVal SNo As String) As String
        Try

            Dim PriceReturnStand, ItemIDDisStand, quantityTotalStand, PriceNew, Pricestand As String
            Dim ArrayindexStand As Array
            Dim ListIndexStand As String
            ' These string variables are converted with Val at each use. They hold the running
            ' quantity, the running line total and the "&"-joined row indices of the bundle being
            ' built.
            quantityTotalStand = "0"
            ItemIDDisStand = ""
            PriceReturnStand = "0"
            Pricestand = "0"
            PriceNew = "0"
            For Each rowQIndexStand As DataGridViewRow In DGVINVOICE.Rows

                If rowQIndexStand.Cells("St").Value = 0 Then
                    If Val(rowQIndexStand.Cells("SNo").Value) = SNo Then
                        quantityTotalStand = Val(rowQIndexStand.Cells("Quantity").Value) + Val(quantityTotalStand)
                        PriceReturnStand = Val(rowQIndexStand.Cells("TotalDetails").Value) + Val(PriceReturnStand)
                        If ItemIDDisStand = "" Then
                            ' Row positions are stored instead of item IDs, so the rows can be
                            ' found again with DGVINVOICE.Rows(index).
                            ItemIDDisStand = rowQIndexStand.Cells("ItemID").RowIndex.ToString
                        Else
                            ItemIDDisStand = ItemIDDisStand & "&" & rowQIndexStand.Cells("ItemID").RowIndex.ToString
                        End If
                        If Val(quantityTotalStand) >= Val(rowQIndexStand.Cells("QuantityS").Value) Then
                            ' This is the bundle price without tax: PriceS 115 with TaxPerItem 15
                            ' gives 115 / 1.15 = 100.
                            PriceNew = Math.Round(Val(rowQIndexStand.Cells("PriceS").Value) / (Val(rowQIndexStand.Cells("TaxPerItem").Value) * 0.01 + 1), 3)
                            ' The bundle is applied only when the collected lines together are
                            ' worth at least the pre-tax bundle price.
                            If Val(PriceReturnStand) >= Val(PriceNew) Then
                                Dim disstand, Tax, Net As String
                                ListIndexStand = "0"
                                ArrayindexStand = ItemIDDisStand.Split("&")
                                For i = 0 To ArrayindexStand.Length - 1

                                    Pricestand = ArrayindexStand(i)
                                    If Pricestand <> "" Then
                                        ' Each line's share is the bundle price divided by the
                                        ' bundle quantity, times the line's quantity. For
                                        ' example, 115 / 2 = 57.5 per unit.
                                        disstand = (Math.Round(Val(DGVINVOICE.Rows(Pricestand).Cells("PriceS").Value) / Val(DGVINVOICE.Rows(Pricestand).Cells("QuantityS").Value) * Val(DGVINVOICE.Rows(Pricestand).Cells("Quantity").Value), 3))

                                        ' Tax is the tax part of the line's share: 57.5 - 57.5 /
                                        ' 1.15 = 7.5.
                                        Tax = Math.Round(Val(disstand) - Val(disstand) / (Val(DGVINVOICE.Rows(Pricestand).Cells("TaxPerItem").Value) * 0.01 + 1), 3)
                                        ' Net holds this line's discount, which is the line total
                                        ' minus its share plus tax. A 60 line gives 60 - 57.5 +
                                        ' 7.5 = 10, and NetDetails then becomes 60 - 10 + 7.5 =
                                        ' 57.5.
                                        Net = Val(DGVINVOICE.Rows(Pricestand).Cells("TotalDetails").Value) - Val(disstand) + Val(Tax)

                                        ' A negative discount is not written to the line. It is
                                        ' carried in ListIndexStand and taken off the following
                                        ' lines' discounts, and the current line gets zero.
                                        If Val(Net) + Val(ListIndexStand) < 0 Then
                                            ListIndexStand = Val(Net) + Val(ListIndexStand)
                                            Net = 0
                                        Else
                                            Net = Val(Net) + Val(ListIndexStand)
                                            ListIndexStand = "0"
                                        End If



                                        DGVINVOICE.Rows(Pricestand).Cells("DiscountDetails").Value = Math.Round(Val(Net), 3)
                                        DGVINVOICE.Rows(Pricestand).Cells("TaxDetails").Value = Math.Round(Val(Tax), 3)
                                        DGVINVOICE.Rows(Pricestand).Cells("NetDetails").Value = (Math.Round(Val(DGVINVOICE.Rows(Pricestand).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Pricestand).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(Pricestand).Cells("TaxDetails").Value), 3))

                                        ' St = 1 keeps the row out of every later scan. SGroNo
                                        ' links the bundle's rows through the first collected row
                                        ' index.
                                        DGVINVOICE.Rows(Pricestand).Cells("St").Value = 1
                                        DGVINVOICE.Rows(Pricestand).Cells("SGroNo").Value = "PS" & ArrayindexStand(0)

                                    End If

                                Next
                                ' The totals are cleared so the next matching rows start a new
                                ' bundle.
                                quantityTotalStand = 0
                                PriceReturnStand = 0
                                Pricestand = 0
                                ItemIDDisStand = ""


                            Else

                                ' Only the current row's index digits are removed, which leaves a
                                ' trailing "&". Split then yields an empty entry that the <> ""
                                ' check skips. The row's quantity and total are also taken back
                                ' out, and this scan does not come back to it.
                                ItemIDDisStand = ItemIDDisStand.Substring(0, Val(Len(ItemIDDisStand)) - Val(Len(rowQIndexStand.Cells("ItemID").RowIndex.ToString)))
                                quantityTotalStand = Val(quantityTotalStand) - Val(rowQIndexStand.Cells("Quantity").Value)
                                PriceReturnStand = Val(PriceReturnStand) - Val(rowQIndexStand.Cells("TotalDetails").Value)
                            End If

                        End If

                    End If
                End If


            Next

        Catch ex As Exception

        End Try

    End Function
#End Region


End Class
