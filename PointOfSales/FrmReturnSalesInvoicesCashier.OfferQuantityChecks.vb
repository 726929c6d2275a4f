' Validates and totals quantities in the return-invoice grid DGVINVOICE, where rows are grouped by
' the St cell and offer rows have an OfferItem other than "0". CheckOfferQtyFree uses
' CheckOfferQtySumFree to compare each ordinary row's expected multiple with its QuantityS. The
' lookup and sum helpers match rows on item, unit, warehouse and batch cells. SumQty and
' SumQtyOffer read the form-level DeleteROW, so their results change with whatever row index it
' currently holds.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only rows with a nonzero SNo count, so rows with SNo 0 are left out. Quantities are parsed
    ''' with Val, so a blank or non-numeric cell adds 0; rows with quantities 2 and 3 in group Ty
    ''' give 5.
    ''' </summary>
    Public Function CheckOfferQtySum(ByVal Ty As String)
        Dim X As String = "0"
        For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
            If Val(Row.Cells("SNo").Value) <> 0 Then
                If Row.Cells("St").Value = Ty Then
                    X = Val(X) + Val(Row.Cells("Quantity").Value)
                End If
            End If
        Next
        Return Val(X)
    End Function
    ''' <summary>
    ''' Returns True as soon as any SNo-0, non-offer row with a nonempty St disagrees with its
    ''' computed multiple, but the loop still visits every row.
    ''' </summary>
    Public Function CheckOfferQtyFree() As Boolean
        Dim X As Boolean = False
        For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
            If Val(Row.Cells("SNo").Value) = 0 Then
                If Row.Cells("St").Value <> "" And Row.Cells("OfferItem").Value = "0" Then
                    Dim DD As String = Val(CheckOfferQtySumFree(Row.Cells("St").Value, Row.Cells("Quantity").Value, Row.Cells("ItemID").Value))
                    If Val(DD) <> Val(Row.Cells("QuantityS").Value) Then
                        X = True
                    End If
                End If
            End If
        Next
        Return X
    End Function
    ''' <summary>
    ''' Only the first offer row (OfferItem not "0") with SNo 0 in group Ty is used. With no such
    ''' row, "0" is returned.
    ''' </summary>
    Public Function CheckOfferQtySumFree(ByVal Ty As String, ByVal QtyR As String, ByVal ItemNo As String)
        Dim X As String = "0"
        For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
            If Val(Row.Cells("SNo").Value) = 0 Then
                If Row.Cells("St").Value = Ty And Row.Cells("OfferItem").Value <> "0" Then
                    If Row.Cells("ItemID").Value <> ItemNo Then
                        ' With QtyR 10 and an offer-row quantity of 2, a different item gives 10 /
                        ' 2 = 5.
                        X = Val(QtyR) / Val(Row.Cells("Quantity").Value)
                        Exit For
                    Else
                        ' When the offer row is the same item, its own quantity is added before
                        ' dividing, so the same inputs give (10 + 2) / 2 = 6.
                        X = (Val(QtyR) + Val(Row.Cells("Quantity").Value)) / Val(Row.Cells("Quantity").Value)
                        Exit For
                    End If
                End If
            End If
        Next
        Return X
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Besides the entry boxes, this clears the per-line form fields SerialNoR, NotesItemR and
    ''' EmpID.
    ''' </summary>
    Public Sub ClearText()
        TxtQty.Text = ""
        TxtPrice.Text = "0"
        TxtDiscountItems.Text = "0"
        TxtNetItems.Text = "0"
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        EmpID = 0
    End Sub
    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the combo columns so the grid shows them, then
    ''' colours each row. Offer rows are light green and get the first ImageList1 image in Delete,
    ''' product rows are pink, and all others are white.
    ''' </summary>
    Private Sub FillData()
        For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
            If Row.IsNewRow = False Then
                Row.Cells("CmbUnitD").Value = Row.Cells("UnitID").Value
                Row.Cells("CmbWare").Value = Row.Cells("WarehouseID").Value
                If Row.Cells("OfferItem").Value <> "0" Then
                    Row.Cells("Delete").Value = ImageList1.Images(0)
                    Row.DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    If Row.Cells("ProductItem").Value <> "0" Then
                        Row.DefaultCellStyle.BackColor = Color.Pink
                    Else
                        Row.DefaultCellStyle.BackColor = Color.White
                    End If

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as a string, of the first row matching all six keys, or "" when none
    ''' match. Any exception is swallowed and leaves whatever X held.
    ''' </summary>
    Public Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal Pr As String)
        Dim X As String
        Try
            X = ""
            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = It And Row.Cells("UnitID").Value = Un And Row.Cells("WareHouseID").Value = Wa And Row.Cells("BatchNo").Value = Ba And Row.Cells("OfferItem").Value = Off And Row.Cells("ProductItem").Value = Pr Then
                    X = Row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Adds Quantity times QuantityFull, so 2 and 12 add 24, and skips the row whose index text
    ''' equals DeleteROW. Offer rows are not excluded here.
    ''' </summary>
    Public Function SumQty(ByVal It As String, ByVal Wa As String, ByVal Un As String, ByVal Ba As String, ByVal Pr As String)
        Dim X
        Try
            X = 0
            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If DeleteROW = Row.Cells("ItemID").RowIndex.ToString Then
                Else
                    If Row.Cells("ItemID").Value = It And Row.Cells("WareHouseID").Value = Wa And Row.Cells("UnitID").Value = Un And Row.Cells("BatchNo").Value = Ba And Row.Cells("ProductItem").Value = Pr Then
                        X = (Val(Row.Cells("Quantity").Value) * Val(Row.Cells("QuantityFull").Value)) + Val(X)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return X
    End Function
    ''' <summary>
    ''' Unlike SumQty this returns "" rather than 0 when nothing matches, and it adds plain Quantity
    ''' only.
    ''' </summary>
    Public Function SumQtyOffer(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Dim X As String
        Try
            X = ""
            ' With no pending deletion, offer and ordinary rows are both summed. Otherwise only
            ' rows with OfferItem "0" are counted.
            If DeleteROW = ("") Then
                For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                    If Row.Cells("ItemID").Value = It And Row.Cells("UnitID").Value = Un And Row.Cells("WareHouseID").Value = Wr And Row.Cells("BatchNo").Value = Ba Then
                        X = Val(Row.Cells("Quantity").Value) + Val(X)
                    End If
                Next
            Else
                For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                    If Row.Cells("OfferItem").Value = "0" Then
                        If Row.Cells("ItemID").Value = It And Row.Cells("UnitID").Value = Un And Row.Cells("WareHouseID").Value = Wr And Row.Cells("BatchNo").Value = Ba Then
                            X = Val(Row.Cells("Quantity").Value) + Val(X)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Return X
    End Function

    ''' <summary>
    ''' Searches only offer rows and also requires a match on ItemSpID. It returns the first match's
    ''' row index as a string, or "".
    ''' </summary>
    Public Function IsValisOffer(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal ItSp As String) As String
        Dim X As String
        Try
            X = ""
            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Row.Cells("OfferItem").Value <> "0" Then
                    If Row.Cells("ItemID").Value = It And Row.Cells("UnitID").Value = Un And Row.Cells("WareHouseID").Value = Wa And Row.Cells("BatchNo").Value = Ba And Row.Cells("OfferItem").Value = Off And Row.Cells("ItemSpID").Value = ItSp Then
                        X = Row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    End If
                End If

            Next
        Catch ex As Exception
        End Try
        Return X
    End Function
End Class
