' Shows the lines of one invoice in a grid, lets the user tick some of them, and hands the ticked
' line IDs back to the caller. The caller sets InvNo before showing the form and reads SerilRetNo
' after it closes. On load, the unit combo column is filled, the invoice lines are queried for
' InvNo and BranchID, and each row's unit and background colour are set. Ticking a row can also
' tick related rows: rows that share its special state, or rows linked to it through ProductItem.
' Escape and Exit leave SerilRetNo empty, while F7 and Add return the IDs as a comma-separated
' string.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmShowOragnalInvoice
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Must be set before Load. If it is Nothing, it is sent as an empty string, which matches no
    ''' invoice, so the grid stays empty.
    ''' </summary>
    Public InvNo As String
    ''' <summary>
    ''' Result for the caller: comma-separated ID values of the ticked rows, or empty when the form
    ''' is cancelled.
    ''' </summary>
    Public SerilRetNo As String = ""
    ''' <summary>
    ''' Grid data source; FillGridAdju clears and refills this same table.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmShowOragnalInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If currentLanguage is neither value, the unit combo column is left unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
        End If
        ' FillData must run after the grid has rows, because it copies each row's UnitID into the
        ' combo column.
        FillGridAdju()
        FillData()
    End Sub
    Private Sub FillGridAdju()
        Dim ItemName As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If
        ' The display name gets " # " and the batch number appended when BatchNo is not empty; for
        ' example, an item with batch B12 shows as "name # B12". Sorting by SpeciaState (aliased
        ' St) keeps rows with the same state next to each other.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & ItemName & "  else  " & ItemName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,SpeciaState as St,DateGr,TimeIN,OfferItem,ProductItem from ViewAllInvoice_InvoiceDetails where InvoiceID =@InvNo and BranchID=@BranchID and FrmValue=9 Order By SpeciaState", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvNo", If(InvNo, ""))
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first stops a repeated fill from appending duplicate rows.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        ' The title takes its date and time from the first row; with no rows, the title is left
        ' unchanged.
        If DGVINVOICE.Rows.Count > 0 Then
            If currentLanguage = "ar-Sa" Then
                Me.Text = "فاتورة مبيعات رقم : " & InvNo & " تاريخ الفاتورة : " & DGVINVOICE.Rows(0).Cells("DateGr").Value & " : " & DGVINVOICE.Rows(0).Cells("TimeIN").Value
            ElseIf currentLanguage = "en-Us" Then
                Me.Text = "Sales Invoice No : " & InvNo & " Date Invoice : " & DGVINVOICE.Rows(0).Cells("DateGr").Value & " : " & DGVINVOICE.Rows(0).Cells("TimeIN").Value
            End If
        End If
    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' Paints the S and St cells of every formatted row. Errors, such as a header row index,
        ' are swallowed.
        Try
            DGVINVOICE.Item(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
            DGVINVOICE.Item(DGVINVOICE.Columns("St").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not (row.IsNewRow) Then
                ' Shows the unit name by giving the combo cell the row's UnitID.
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                ' A non-"0" ProductItem links the row to another line's ItemID (see the click
                ' handler), and such rows are shown pink.
                If row.Cells("ProductItem").Value <> "0" Then
                    row.DefaultCellStyle.BackColor = Color.Pink
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape clears the result and closes. F7 also closes after BtnAddItems, even when nothing
        ' was ticked and the message was shown.
        If keyData = Keys.Escape Then
            SerilRetNo = ""
            Me.Close()
        End If
        If keyData = Keys.F7 Then
            BtnAddItems()
            Me.Close()
        End If
    End Function
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
        Try
            ' Clicking ChR on a row with a non-empty St flips the tick on every row with that same
            ' St, including the clicked one. Clicking a row whose ProductItem is "0" instead flips
            ' rows whose ProductItem equals its ItemID; for example, item 15 flips rows with
            ' ProductItem 15, but not itself. Each row is inverted on its own, not set to a common
            ' value.
            If e.ColumnIndex = Me.DGVINVOICE.Columns("ChR").Index Then
                Dim checkCell As DataGridViewCheckBoxCell = Me.DGVINVOICE.Rows(e.RowIndex).Cells("ChR")
                If Me.DGVINVOICE.Rows(e.RowIndex).Cells("St").Value <> "" Then
                    For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                        If row.Cells("St").Value = Me.DGVINVOICE.Rows(e.RowIndex).Cells("St").Value Then
                            Dim checkChR As DataGridViewCheckBoxCell = row.Cells("ChR")
                            If checkChR.Value = False Then
                                checkChR.Value = True
                            Else
                                checkChR.Value = False
                            End If
                        End If
                    Next
                ElseIf Me.DGVINVOICE.Rows(e.RowIndex).Cells("ProductItem").Value = "0" Then
                    For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                        If row.Cells("ProductItem").Value <> "0" And row.Cells("ProductItem").Value = Me.DGVINVOICE.Rows(e.RowIndex).Cells("ItemID").Value Then
                            Dim checkChR As DataGridViewCheckBoxCell = row.Cells("ChR")
                            If checkChR.Value = False Then
                                checkChR.Value = True
                            Else
                                checkChR.Value = False
                            End If
                        End If
                    Next

                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers the S column 1, 2, 3… over all real rows whenever rows are added, so
            ' numbering follows grid order.
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not (row.IsNewRow) Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Joins the ID of each ticked row with commas; for example, ticked IDs 4 and 9 give "4,9".
    ''' With nothing ticked, the result stays "".
    ''' </summary>
    Function CHECKANYCOULMES()
        Dim Res_id As Object = ""
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("ChR").Value = True Then
                If Res_id = "" Then
                    Res_id = row.Cells("ID").Value.ToString
                Else
                    Res_id = Res_id & "," & (row.Cells("ID").Value.ToString)
                End If
            End If
        Next
        Return Res_id
    End Function
    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub
    Private Sub BtnUnselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub
    Private Sub SelectALLTrue()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("ChR").Value = True
        Next
    End Sub

    Private Sub SelectALLFalse()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("ChR").Value = False
        Next
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        SerilRetNo = ""
        Me.Close()
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        BtnAddItems()
    End Sub
    ''' <summary>
    ''' Closes with a result only when at least one row is ticked; otherwise it shows a message and
    ''' the form stays open.
    ''' </summary>
    Sub BtnAddItems()
        Dim Res_id As String = CHECKANYCOULMES()
        If Res_id <> "" Then
            SerilRetNo = Res_id
            Me.Close()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub
End Class
