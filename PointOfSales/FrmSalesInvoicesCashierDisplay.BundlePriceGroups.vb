' Groups invoice grid rows that share a bundle number into price-stand bundles, then rewrites
' their discount, tax and net cells so each bundle sells at its set price. Rows are scanned in
' grid order, and unbundled rows (St = 0) with the given SNo accumulate until their quantity
' reaches the bundle size. Each row of a finished bundle is then stamped St = 1 and given a group
' tag.
Imports BasicData.CurrencyConvertor
Imports BasicData.PrintSlipMangment
Imports System.Math
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    Public Function IsValisIndexPriceStand(ByVal SNo As String) As String
        Try
            ' PS holds the running quantity, Qty the running line total, and Arr the "&"-joined
            ' row indexes of the pending group.
            Dim PS As String = "0"
            Dim Arr As String = ""
            Dim Qty As String = "0"
            Dim RowNo As String = "0"
            Dim PriceSB As String = "0"
            For Each Rw As DataGridViewRow In DGVINVOICE.Rows
                If Rw.Cells("St").Value = 0 Then
                    If Val(Rw.Cells("SNo").Value) = SNo Then
                        PS = Val(Rw.Cells("Quantity").Value) + Val(PS)
                        Qty = Val(Rw.Cells("TotalDetails").Value) + Val(Qty)
                        If Arr = "" Then
                            Arr = Rw.Cells("ItemID").RowIndex.ToString
                        Else
                            Arr = Arr & "&" & Rw.Cells("ItemID").RowIndex.ToString
                        End If
                        ' The bundle closes once the accumulated quantity reaches this row's
                        ' QuantityS. PriceSB is the bundle price without tax, e.g. PriceS 115 at
                        ' 15% tax gives 100.
                        If Val(PS) >= Val(Rw.Cells("QuantityS").Value) Then
                            PriceSB = Round(Val(Rw.Cells("PriceS").Value) / (Val(Rw.Cells("TaxPerItem").Value) * 0.01 + 1), 3)
                            ' If the accumulated totals are below the pre-tax bundle price, the
                            ' current row is taken back out of the group instead.
                            If Val(Qty) >= Val(PriceSB) Then
                                Dim newDis As String = "0"
                                Dim D As Array = Arr.Split("&")
                                For Itm As Integer = 0 To D.Length - 1
                                    RowNo = D(Itm)
                                    ' Skips the empty piece that a removed trailing index leaves
                                    ' after the last "&".
                                    If Not RowNo = "" Then
                                        ' Each row's share is the bundle price per unit times its
                                        ' quantity, e.g. 115 / 3 * 1 = 38.333.
                                        Dim TotalCD As String = Round(Val(DGVINVOICE.Rows(RowNo).Cells("PriceS").Value) / Val(DGVINVOICE.Rows(RowNo).Cells("QuantityS").Value) * Val(DGVINVOICE.Rows(RowNo).Cells("Quantity").Value), 3) ' 3 per one
                                        Dim TaxCD As String = Round(Val(TotalCD) - Val(TotalCD) / (Val(DGVINVOICE.Rows(RowNo).Cells("TaxPerItem").Value) * 0.01 + 1), 3)
                                        ' The discount brings the row to its share: with
                                        ' TotalDetails 40 and TaxCD 5, a discount of 6.667 gives
                                        ' net 40 - 6.667 + 5 = 38.333.
                                        Dim DiscountCD As String = Val(DGVINVOICE.Rows(RowNo).Cells("TotalDetails").Value) - Val(TotalCD) + Val(TaxCD)
                                        ' A negative discount is not written; it is carried in
                                        ' newDis and added to the next row's discount.
                                        If Val(DiscountCD) + Val(newDis) < 0 Then
                                            newDis = Val(DiscountCD) + Val(newDis)
                                            DiscountCD = 0
                                        Else
                                            DiscountCD = Val(DiscountCD) + Val(newDis)
                                            newDis = 0
                                        End If
                                        DGVINVOICE.Rows(RowNo).Cells("DiscountDetails").Value = Round(Val(DiscountCD), 3)
                                        DGVINVOICE.Rows(RowNo).Cells("TaxDetails").Value = Round(Val(TaxCD), 3)
                                        DGVINVOICE.Rows(RowNo).Cells("NetDetails").Value = Round(Val(DGVINVOICE.Rows(RowNo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(RowNo).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(RowNo).Cells("TaxDetails").Value), 3)

                                        ' St = 1 keeps the row out of later scans, and every row
                                        ' of a group gets "PS" plus its first row index.
                                        DGVINVOICE.Rows(RowNo).Cells("St").Value = 1
                                        DGVINVOICE.Rows(RowNo).Cells("SGroNo").Value = "PS" & D(0)
                                    End If
                                Next
                                ' The accumulators restart so later matching rows can form another
                                ' bundle.
                                PS = 0
                                Qty = 0
                                RowNo = 0
                                Arr = ""
                            Else

                                ' Removing only the index text leaves a trailing "&".
                                Arr = Arr.Substring(0, Val(Len(Arr)) - Val(Len(Rw.Cells("ItemID").RowIndex.ToString)))
                                PS = Val(PS) - Val(Rw.Cells("Quantity").Value)
                                Qty = Val(Qty) - Val(Rw.Cells("TotalDetails").Value)
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

End Class
