Imports System.Data.SqlClient
''' <summary>
''' Customer search of the selling screens. GETTypeNO gives the invoice type: 0 lists the cash
''' customers named on earlier sales invoices, 1 the credit customers of ProviderCustomers. A pick
''' (double click or Enter) fills CustSearchNo, CustSearchName and TaxNoCu; closing without one
''' leaves CustSearchNo empty.
''' </summary>
Public Class FrmSearchCustomerAll
    Public CustSearchName As String = ""
    Public CustSearchNo As String = ""
    ''' <summary>
    ''' Set by GETTypeNO before the form is shown and read by FillGridSearch. Any value other than 1
    ''' selects the cash-customer query, so 2 or empty text lists cash customers.
    ''' </summary>
    Dim TypeCus As Integer = 0

    Function GETTypeNO(ByVal TypeR As String)
        ' Val reads the leading number of the text, so "1" and "1abc" both give 1, and empty text
        ' gives 0.
        TypeCus = Val(TypeR)
        Return TypeCus
    End Function

    Private Sub FillGridSearch()
        Try
            Dim Sql As String
            If TypeCus = 1 Then
                ' Both queries alias their columns to the same names, so GetDataSelected reads
                ' ProviderCustomerID, PCName and TaxNo whichever list is shown.
                Dim NameColumn As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
                Sql = "SELECT ProviderCustomerID," & NameColumn & " as PCName,Mobile,PCAddress,TaxNo FROM ProviderCustomers where BranchID=@BranchID and FrmValueCust=0" &
                      " and (PCName LIKE N'%' + @Search + N'%' Or PCNameEng LIKE N'%' + @Search + N'%' Or Mobile LIKE N'%' + @Search + N'%') order by ProviderCustomerCode"
            Else
                ' Cash customers have no ID, so each row carries 0 and a pick sets CustSearchNo to
                ' "0". Distinct merges repeated invoices with the same name, mobile, address and
                ' tax number.
                Sql = "SELECT Distinct 0 as ProviderCustomerID,CustomerName as PCName,MobileCustomer as Mobile,AddressCustomer as PCAddress,PCTaxNo as TaxNo FROM ViewAllInvoice where BranchID=@BranchID and FrmValue=9 and CustomerName<>''" &
                      " and (CustomerName LIKE N'%' + @Search + N'%' Or MobileCustomer LIKE N'%' + @Search + N'%')"
            End If
            Dim Ad As New SqlDataAdapter(Sql, SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' Empty search text makes each pattern '%%', so every row of the branch is listed.
            Ad.SelectCommand.Parameters.AddWithValue("@Search", TxtSearch.Text)
            Dim Tb As New DataTable
            Ad.Fill(Tb)
            ' A failed query is swallowed, and the previous rows stay in the grid.
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetDataSelected()
        If DGVINVOICE.CurrentRow IsNot Nothing Then
            CustSearchNo = DGVINVOICE.CurrentRow.Cells("ProviderCustomerID").Value.ToString
            CustSearchName = DGVINVOICE.CurrentRow.Cells("PCName").Value.ToString
            ' TaxNoCu is written only on a pick, so closing without one leaves its earlier value.
            TaxNoCu = DGVINVOICE.CurrentRow.Cells("TaxNo").Value.ToString
        End If
    End Sub

    Private Sub FrmSearchCustomerAll_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        FillGridSearch()
        TxtSearch.Focus()
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        ' The list is queried again on every keystroke.
        FillGridSearch()
    End Sub

    Private Sub TxtSearch_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSearch.KeyUp
        ' Enter only moves focus to the grid. A second Enter there makes the pick through
        ' DGVINVOICE_KeyDown.
        If e.KeyCode = Keys.Enter Then DGVINVOICE.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        GetDataSelected()
        Me.Close()
    End Sub

    Private Sub DGVINVOICE_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the grid from moving to the next row before CurrentRow is
            ' read.
            e.SuppressKeyPress = True
            GetDataSelected()
            Me.Close()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
