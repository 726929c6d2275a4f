Imports System.Data.SqlClient
''' <summary>
''' Pick list that the other forms open with Ctrl: the caller sets Frm to the list wanted, shows
''' the dialog and reads NOR (the chosen code, "0" when nothing was chosen) and NAMER (its name).
''' NOR keeps the code's own type, the one the callers' lists hold as their values.
''' </summary>
Public Class FrmSearchData
    ''' <summary>
    ''' Numeric text that picks the query in GetSql; a code with no case leaves the list empty.
    ''' </summary>
    Public Frm As String = ""
    Public NOR As Object = "0"
    Public NAMER As String = ""
    ''' <summary>
    ''' The customer whose branches list 7 shows.
    ''' </summary>
    Public CutID As String = ""
    ''' <summary>
    ''' Filled once on load, with Code and Name as text and Value as the raw key; the search box
    ''' filters its DefaultView.
    ''' </summary>
    Dim Tb As New DataTable

    ''' <summary>
    ''' Each case appends the MFrmValue number and any extra conditions, so case 10 reads "... where
    ''' MFrmValue=2".
    ''' </summary>
    Const MD As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue="
    ''' <summary>
    ''' Every query must return the key, the non-English name and the English name in that column
    ''' order, because the load reads them by position. Lists without an English name repeat a
    ''' column, as in cases 7, 8 and 24.
    ''' </summary>
    Private Function GetSql() As String
        Select Case Val(Frm)
            Case 1 : Return MD & "5 and MBranchID=@BranchID"
            Case 2 : Return "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID in (Select AccPurchasesID from MainAccPurExp) and AccID<>'0'"
            Case 3 : Return "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0'"
            Case 4, 6 : Return "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            Case 7 : Return "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=@BranchID and CustomerID=@CutID"
            Case 8 : Return "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
            Case 9 : Return "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus"
            Case 10 : Return MD & "2"
            Case 11 : Return MD & "17"
            Case 12 : Return MD & "15"
            Case 13 : Return MD & "6"
            Case 15 : Return MD & "1"
            Case 19 : Return MD & "7"
            Case 27 : Return MD & "20"
            Case 14 : Return "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=@BranchID"
            Case 16 : Return "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
            Case 20 : Return "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=@BranchID and FrmValueCust=0"
            Case 21 : Return "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=@BranchID and FrmValueCust=1"
            Case 24 : Return "SELECT UserID,UserName,UserName FROM UsersData"
            Case 25 : Return "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
            Case 26 : Return "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=@BranchID"
            Case 29 : Return "SELECT ItemID,ItemName,ItemNameEng FROM Items where ItemID In (Select JoinItem from ItemsJoin)"
            ' Lists only group 6 entries whose code is not used as PerNo by any group 6 entry;
            ' case 31 does the same for group 2.
            Case 30 : Return MD & "6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
            Case 31 : Return MD & "2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        End Select
        Return ""
    End Function

    Private Sub FrmSearchData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The item lists hand their code to a text box, so nothing chosen leaves it empty.
        If Val(Frm) = 4 Or Val(Frm) = 6 Or Val(Frm) = 29 Then NOR = ""
        If currentLanguage = "en-Us" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.No
            ColName.HeaderText = "Name" : ColCode.HeaderText = "No" : Me.Text = "Search"
        End If
        Try
            Dim Sql As String = GetSql()
            If Sql = "" Then Exit Sub
            Dim Ad As New SqlDataAdapter(Sql, SqlConstring)
            ' Parameters are added only when the query text names them, so each placeholder must
            ' be spelled exactly @BranchID or @CutID. CutID goes through Val and must be numeric.
            If Sql.Contains("@BranchID") Then Ad.SelectCommand.Parameters.AddWithValue("@BranchID", Val(BranchID))
            If Sql.Contains("@CutID") Then Ad.SelectCommand.Parameters.AddWithValue("@CutID", Val(CutID))
            Dim T As New DataTable
            Ad.Fill(T)
            Tb.Columns.Add("Code", GetType(String))
            Tb.Columns.Add("Name", GetType(String))
            ' Code holds the key as text so the LIKE filter can search it, while Value keeps the
            ' original object for NOR.
            Tb.Columns.Add("Value", GetType(Object))
            For Each R As DataRow In T.Rows
                ' Column 2 supplies the English name and column 1 the other name; a null name
                ' becomes empty text.
                Tb.Rows.Add(R(0).ToString, If(currentLanguage = "en-Us", R(2), R(1)).ToString, R(0))
            Next
            DGV.DataSource = Tb.DefaultView
        Catch ex As Exception
        End Try
        TxtSearch.Focus()
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' Doubles single quotes for the filter literal and wraps [, % and * in brackets so LIKE
        ' takes them literally. "[" must be replaced first, or the brackets added for % and *
        ' would be escaped again. For example, "5%" becomes "5[%]".
        Dim S As String = TxtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        ' Matches the text anywhere in the name or the code; empty text removes the filter.
        Tb.DefaultView.RowFilter = If(S = "", "", "Name like '%" & S & "%' or Code like '%" & S & "%'")
    End Sub

    ''' <summary>
    ''' Hands the current row back to the caller and closes.
    ''' </summary>
    Private Sub ChooseRow()
        If DGV.CurrentRow Is Nothing Then Exit Sub
        ' Reads Value from the bound row rather than from a cell, so NOR keeps the key's type.
        NOR = CType(DGV.CurrentRow.DataBoundItem, DataRowView)("Value")
        NAMER = DGV.CurrentRow.Cells("ColName").Value.ToString
        ' Setting DialogResult makes ShowDialog return OK; closing by Escape or Exit instead
        ' yields Cancel and leaves NOR at its default.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' A header double-click has RowIndex -1 and chooses nothing.
        If e.RowIndex >= 0 Then ChooseRow()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ChooseRow()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' ProcessCmdKey runs before the focused control sees the key, so Escape and Enter act even
        ' while the user is typing in the search box.
        If keyData = Keys.Escape Then Me.Close() : Return True
        If keyData = Keys.Enter Then ChooseRow() : Return True
        ' Up or Down in the search box moves focus to the grid when it has rows, and the key is
        ' then passed on to the base handling.
        If (keyData = Keys.Down Or keyData = Keys.Up) And TxtSearch.Focused And DGV.Rows.Count > 0 Then DGV.Focus()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
