' Loads a cash-count sheet for one branch, day, user and salesman from the InventoryOfCash stored
' procedure into a grid, lets the operator enter note counts, and keeps computed totals in fixed
' rows. LoadDisplayReportSales fills the shared TbIC dataset and then calls EnableSave. EnableSave
' either unlocks the grid for entry or locks it and appends two summary rows built from invoice
' totals. SAVERECORD writes the grid to ChecksInventory and clears BookMark on matching
' AllInvoices rows in one transaction, then reloads and emails the sheet. Printing, deleting and
' the F2/F4/F7 keys all act on the same TbIC table and the same filter controls.
Imports System.Data.SqlClient
Imports System.Net.Mail

Public Class FrmReportOfInventoryCash
    ''' <summary>
    ''' Shared helper for lookups, messages, logging and combo filling; every database helper call
    ''' in the form goes through it.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the single table "InventoryOfCash1" that the grid binds to, that ADDLine appends to
    ''' and that the report prints; it is cleared and refilled on every load.
    ''' </summary>
    Dim TbIC As New DataSet
    ''' <summary>
    ''' Replaced by a new client on every SendEmails call, so any handler attached to it only sees
    ''' the most recent send.
    ''' </summary>
    Private WithEvents SmtpServer As New SmtpClient()


    Private Sub FrmReportOfInventoryCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be set before FillComboBoxes, because that method checks it to
        ' decide whether the user combo stays unlocked.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
        ' Runs after the combos are filled, because the stored procedure takes their selected
        ' values as filters.
        LoadDisplayReportSales()
    End Sub

    ''' <summary>
    ''' Fills both combos for the current branch, selecting value 0 first. It then narrows the
    ''' choice: a user without the view-all permission is pinned to their own ID, and a nonzero
    ''' SalesmanPosID pins the salesman combo.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim SqlSearch As String

        SqlSearch = "SELECT UserID,UserName,UserName FROM ViewUsersBranch where BranchID= " & BranchID & ""
        Clsmain.filldataset(CmbUserName, ds, SqlSearch, "1")
        ' Value 0 stands for no filter throughout the form; every query builder below adds a user
        ' or salesman condition only when the selection is nonzero.
        CmbUserName.SelectedValue = 0

        SqlSearch = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SqlSearch, "1")
        CmbNameSalesman.SelectedValue = 0
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub



    Private Sub SetThisFormPermissions()
        ' Called from the Shown handler, so it runs after Load has set PermissionString.
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 75)
    End Sub

    ''' <summary>
    ''' Rows 10 and 13 hold totals that ReconBalance computes, and column 3 is locked on rows 9 to
    ''' 13. Cancelling the edit here keeps typed values from being overwritten or mixed with
    ''' computed ones.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If (e.RowIndex = 10 And e.ColumnIndex = 1) Or (e.RowIndex = 13 And e.ColumnIndex = 1) Then
            e.Cancel = True
        End If
        If (e.RowIndex >= 9 And e.ColumnIndex = 3) And (e.RowIndex <= 13 And e.ColumnIndex = 3) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes one line and the balance rows when a count changes. Example: Number 3 on a line
    ''' whose GroupAmount is 50 sets AmountCa to 150, and then rows 10 and 13 are recalculated.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            If e.ColumnIndex = DataGridView1.Columns("Number").Index Then

                If e.RowIndex <> 10 And e.RowIndex <> 13 Then
                    ' Reads from CurrentRow, not e.RowIndex, so the value written depends on where
                    ' the grid cursor is when the event fires.
                    DataGridView1.CurrentRow.Cells("AmountCa").Value = Val(DataGridView1.CurrentRow.Cells("Number").Value) * Val(DataGridView1.CurrentRow.Cells("GroupAmount").Value)
                End If
                ' ReconBalance writes to AmountCa, which raises this event again, but the
                ' Number-column check above stops it there, so no loop forms.
                ReconBalance()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog when a typed value
    ''' does not fit the bound column; the error is simply dropped.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' F7 reloads, F2 saves and F4 prints, each only while its button is enabled, and Escape closes
    ''' the form. The function never sets a return value, so it returns False and the key still goes
    ''' on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Windows.Forms.Keys.F7 Then
            If BtnDetails.Enabled Then

                LoadDisplayReportSales()
            Else
                Exit Function
            End If
        End If
        If keyData = Windows.Forms.Keys.F2 Then
            If BtnSave.Enabled Then
                SAVERECORD()

            Else
                Exit Function
            End If
        End If
        If keyData = Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
                Exit Function
            End If

        End If
        If keyData = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Function

  
    ''' <summary>
    ''' Refuses to save when a ChecksInventory entry already exists for this day, branch, year,
    ''' salesman and user. Otherwise it replaces the rows and clears BookMark on matching invoices
    ''' as one unit, then saves the time fields, logs the action, reloads, emails and confirms.
    ''' </summary>
    Private Sub SAVERECORD()

        ' MaxAccount's result is compared with the text "0", so any stored row for the same key
        ' blocks a second save and shows the existing data again instead.
        If Clsmain.MaxAccount("Select count(*) from ChecksInventory where DateDayin='" & DTFrom.Text & "' and BranchID=" & BranchID & " and FileYearID=" & FinancialID & " and SalesManCode =" & CmbNameSalesman.SelectedValue & " and UserID=" & CmbUserName.SelectedValue & "") > "0" Then
            MessageBox.Show(Clsmain.GetMsg("CloseCashier"), Clsmain.GetMsg("HeaderRepN"))
            LoadDisplayReportSales()
            Exit Sub
        End If

        Dim F As String = ""
        Dim DateD1 As String = ""
        Dim DateD2 As String = ""
        Dim MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection()
        MyConnection.ConnectionString = SqlConstring
        If MyConnection.State = ConnectionState.Closed Then
            MyConnection.Open()
        End If
        Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        MyCommand.Connection = MyConnection
        ' The delete, the inserts and the BookMark update commit together; an exception before the
        ' commit rolls them all back, and any exception shows its message.
        Dim MyTransaction As SqlClient.SqlTransaction = MyConnection.BeginTransaction()
        MyCommand.Transaction = MyTransaction
        MyCommand.CommandType = CommandType.Text
        Try
            Dim I As Integer
            MyCommand.Parameters.Clear()
            ' This delete runs inside the transaction, so the old rows for the same key disappear
            ' only if the inserts and the update that follow also succeed.
            MyCommand.CommandText = "Delete from ChecksInventory where DateDayin=@DateDayin and BranchID=@BranchID and FileYearID=@FileYearID and SalesManCode =@SalesManCode and UserID=@UserID"
            MyCommand.Parameters.AddWithValue("@DateDayin", DTFrom.Text)
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            MyCommand.Parameters.AddWithValue("@FileYearID", FinancialID)
            MyCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            MyCommand.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            I = MyCommand.ExecuteNonQuery()
            MyCommand.Parameters.Clear()

            MyCommand.CommandText = "INSERT INTO [dbo].[ChecksInventory]   ([Amount],[Details] ,[BranchID],[FileYearID],[DateDayin],[Number],[GroupName],[UserID],[SalesManCode],[CashierID])   VALUES(@Amount,@Details,@BranchID,@FileYearID,@DateDayin,@Number,@GroupName,@UserID,@SalesManCode,@CashierID)"
            ' The parameters are created once and reused for every row. Their order fixes the
            ' indexes 0 to 9 used in the loop, so adding or moving one here means renumbering the
            ' assignments below.
            MyCommand.Parameters.Add("@Amount", SqlDbType.Money).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Details", SqlDbType.NText).Direction = ParameterDirection.Input

            MyCommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@FileYearID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@DateDayin", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Number", SqlDbType.Float).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@GroupName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each row As DataGridViewRow In DataGridView1.Rows

                If Not row.IsNewRow Then
                    ' Each non-new row that passes this index check becomes one ChecksInventory
                    ' row; the two summary rows that ADDLine appends are only present when the
                    ' grid is read-only and Save is disabled.
                    If Val(row.Index <= 13) <> 0 Then
                        MyCommand.Parameters(0).Value = Val(row.Cells("AmountCa").Value.ToString())
                        MyCommand.Parameters(1).Value = row.Cells("DetailsC").Value.ToString()
                        MyCommand.Parameters(2).Value = BranchID
                        MyCommand.Parameters(3).Value = FinancialID
                        MyCommand.Parameters(4).Value = DTFrom.Text
                        MyCommand.Parameters(5).Value = Val(row.Cells("Number").Value.ToString())
                        ' The GroupName column receives the numeric GroupAmount of the line,
                        ' converted with Val.
                        MyCommand.Parameters(6).Value = Val(row.Cells("GroupAmount").Value.ToString())
                        MyCommand.Parameters(7).Value = CmbUserName.SelectedValue
                        MyCommand.Parameters(8).Value = CmbNameSalesman.SelectedValue
                        ' CashierID is always written as 0 from this form.
                        MyCommand.Parameters(9).Value = 0
                        I = MyCommand.ExecuteNonQuery()
                    End If
                End If
            Next
            ' Both bounds are formatted as text because the filter below compares them with DateGr
            ' and TimeIN joined by a space, which is a text comparison and not a date comparison.
            DateD1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            DateD2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' The clauses added to F must match the parameters added below under the same
            ' conditions, or the command fails with an undeclared or missing variable.
            If CmbUserName.SelectedValue <> 0 Then F &= " and UserID=@UserID"
            If CmbNameSalesman.SelectedValue <> 0 Then F &= "  and SalesManCode =@SalesManCode"

            F = F & " And DateGr +' '+ TimeIN  BETWEEN @DateD1 AND @DateD2"


            MyCommand.Parameters.Clear()
            ' The BookMark update covers the AllInvoices rows with FrmValue 9 that fall in the
            ' date-time window, filtered by the same user and salesman choice as the summary
            ' queries in ADDLine.
            MyCommand.CommandText = "Update  AllInvoices set BookMark='" & False & "' where  BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=" & 9 & " " & F & ""
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            MyCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            If CmbUserName.SelectedValue <> 0 Then MyCommand.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            If CmbNameSalesman.SelectedValue <> 0 Then MyCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            MyCommand.Parameters.AddWithValue("@DateD1", DateD1)
            MyCommand.Parameters.AddWithValue("@DateD2", DateD2)
            I = MyCommand.ExecuteNonQuery()
            MyTransaction.Commit()
            Clsmain.GetTimeSave("F", FromTime.Text)
            Clsmain.GetTimeSave("T", ToTime.Text)
            Clsmain.SaveAllTransfer("إضافة جرد صندوق", 26, 0, DTFrom.Text, BranchID)
            LoadDisplayReportSales()
            SendEmails()
            MessageBox.Show(Clsmain.GetMsg("FinishSave"), Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so an exception raised by the
            ' later steps (reload, email, logging) shows its message but does not try to roll back
            ' work that is already committed.
            If MyTransaction.Connection IsNot Nothing Then MyTransaction.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
        MyCommand.Dispose()
        MyConnection.Close()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub

    ''' <summary>
    ''' Prints whatever TbIC holds now, including the summary rows if they were added. A date bound
    ''' that does not parse is left blank in the header rather than stopping the print.
    ''' </summary>
    Private Sub BTNPRINTED()
        Try
            Dim DateD1 As String = ""
            Dim DateD2 As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateD1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DateD2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim strSelectionFormula As String = ""
            Dim dsRpt As New Reports.DSReport
            Dim rptDocument As String = ""
            Dim ReportN As String = ""
            ' Only "ar-Sa" and "en-Us" pick a report file; any other language leaves rptDocument
            ' empty.
            If currentLanguage = "ar-Sa" Then
                rptDocument = Application.StartupPath & "\RptOfSalesInvoiceInventoryArb.rpt"
                ReportN = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                rptDocument = Application.StartupPath & "\RptOfSalesInvoiceInventoryEng.rpt"
                ReportN = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)
            End If

            Dim RepC As New Reports.ClsReport
            RepC.SetvaluesForReport(strSelectionFormula, TbIC, rptDocument, "InventoryOfCash1")
            Dim FrmRe As New Reports.FrmMainReport
            Dim DateStr As String = Clsmain.GetMsg("InventoryStockCash") & vbCrLf & DateD1 & " - " & DateD2
            ' The header gets a user line and a salesman line only when those filters are set,
            ' matching how the data was loaded.
            If CmbUserName.SelectedValue <> 0 Then
                DateStr = DateStr & vbCrLf & Clsmain.GetMsg("User") & " / " & CmbUserName.Text
            End If
            If CmbNameSalesman.SelectedValue <> 0 Then
                DateStr = DateStr & vbCrLf & Clsmain.GetMsg("Salesman") & " / " & CmbNameSalesman.Text
            End If

            FrmRe.GetValue3(11, ReportN, DateStr)

            FrmRe.Show()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A nonzero "N" total means the loaded sheet already has amounts. In that case the grid is
    ''' locked, saving is turned off, and the expected-versus-counted rows are added; a zero total
    ''' leaves the sheet open for entry.
    ''' </summary>
    Public Sub EnableSave()

        If SUMTotalCash("N") = 0 Then
            BtnSave.Enabled = True
            DataGridView1.ReadOnly = False
        Else
            BtnSave.Enabled = False
            DataGridView1.ReadOnly = True
            ADDLine()
        End If


    End Sub


    ''' <summary>
    ''' Adds AmountCa for rows 0 to 8 and subtracts row 9. Mode "N" also adds rows 11 and 12.
    ''' Example: rows 0 to 8 total 1000, row 9 is 200, rows 11 and 12 are 50 and 30, giving T = 800
    ''' and N = 880.
    ''' </summary>
    Public Function SUMTotalCash(ByVal T As String)
        ' The function has no declared type and returns Object; an exception partway through is
        ' swallowed and the sum built so far is returned.
        Try
            SUMTotalCash = 0
            For Each row As DataGridViewRow In DataGridView1.Rows
                If T = "T" Then
                    If Val(row.Index) >= 0 And Val(row.Index) <= 8 Then
                        SUMTotalCash = Val(row.Cells("AmountCa").Value) + Val(SUMTotalCash)
                    ElseIf Val(row.Index = 9) <> 0 Then
                        SUMTotalCash = Val(SUMTotalCash) - Val(row.Cells("AmountCa").Value)
                    End If
                ElseIf T = "N" Then
                    If Val(row.Index) >= 0 And Val(row.Index) <= 8 Then
                        SUMTotalCash = Val(row.Cells("AmountCa").Value) + Val(SUMTotalCash)
                    ElseIf Val(row.Index = 9) <> 0 Then
                        SUMTotalCash = Val(SUMTotalCash) - Val(row.Cells("AmountCa").Value)
                    ElseIf Val(row.Index) >= 11 And Val(row.Index) <= 12 Then
                        SUMTotalCash = Val(row.Cells("AmountCa").Value) + Val(SUMTotalCash)
                    End If
                End If

            Next
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Writes the "T" subtotal into row 10 and the "N" total into row 13, the two rows that
    ''' CellBeginEdit blocks from editing.
    ''' </summary>
    Public Function ReconBalance()
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim I As Integer = row.Index
            ' Under loose typing, the index text is compared with the number, so this matches row
            ' index 10.
            If I.ToString = 10 Then
                row.Cells("AmountCa").Value = SUMTotalCash("T")
            ElseIf I.ToString = 13 Then
                row.Cells("AmountCa").Value = SUMTotalCash("N")

            End If
        Next
    End Function

    Private Sub LoadDisplayReportSales()
        ' DoEvents lets the wait form paint before the blocking database call starts.
        Dim FrmP As New Classes.FrmPleaseWait
        FrmP.Show()
        Application.DoEvents()
        Dim ConnClie As New SqlClient.SqlConnection
        Try

            Dim Adapter As SqlClient.SqlDataAdapter
            Dim SQLCmd As New SqlClient.SqlCommand
            ConnClie.ConnectionString = SqlConstring
            ConnClie.Open()
            SQLCmd = ConnClie.CreateCommand
            SQLCmd.CommandType = CommandType.StoredProcedure
            SQLCmd.CommandText = "InventoryOfCash"

            SQLCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
            SQLCmd.Parameters.AddWithValue("@FileYearID", FinancialID)
            SQLCmd.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            SQLCmd.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)

            ' When the language is neither value, @Ln is not sent, and the procedure then runs
            ' without it.
            If currentLanguage = "ar-Sa" Then
                SQLCmd.Parameters.AddWithValue("@Ln", 0)
            ElseIf currentLanguage = "en-Us" Then
                SQLCmd.Parameters.AddWithValue("@Ln", 1)
            End If

            Adapter = New SqlClient.SqlDataAdapter(SQLCmd.CommandText, ConnClie)
            Adapter.SelectCommand = SQLCmd

            ' Clearing before Fill stops rows from piling up across reloads; the DataSet, the
            ' table and the grid binding are reused.
            TbIC.Clear()
            Adapter.Fill(TbIC, "InventoryOfCash1")

            DataGridView1.DataSource = TbIC
            DataGridView1.DataMember = "InventoryOfCash1"

            ConnClie.Close()
            ' EnableSave runs only after a successful fill; if the load throws, the grid keeps its
            ' old state and the wait form still closes below.
            EnableSave()

        Catch ex As Exception

        End Try
        ConnClie.Close()
        Clsmain.DBOperation()
        FrmP.Close()

    End Sub


    ''' <summary>
    ''' Appends two rows to the bound table. The first row's system total is the first query's sum,
    ''' minus the second, plus the third. The second row is that total minus the counted "N" total,
    ''' labelled by its sign. Example: system 1000 and counted 880 give 120 labelled BalMin; counted
    ''' 1050 gives -50, labelled BalMax and shown as 50.
    ''' </summary>
    Private Sub ADDLine()
        Dim DateD1 As String = ""
        Dim DateD2 As String = ""
        Dim DT As DataRow
        Dim F As String = ""
        DateD1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
        DateD2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
        ' Same window and optional user and salesman clauses as the BookMark update in SAVERECORD;
        ' InventoryCashSum adds the matching parameters.
        F = F & " And DateGr +' '+ TimeIN  BETWEEN @DateD1 AND @DateD2"

        If CmbUserName.SelectedValue <> 0 Then F = F & " and UserID=@UserID"
        If CmbNameSalesman.SelectedValue <> 0 Then F = F & " and SalesManCode=@SalesManCode"

        DT = TbIC.Tables("InventoryOfCash1").NewRow
        DT("AmountCa") = Val(InventoryCashSum("select sum(NetInv+RoundAmount-PointAmount)  from ViewAllInvoice  where  BranchID=@BranchID AND FinancialID =@FinancialID and PayType=0 and FrmValue=9 " & F & "", DateD1, DateD2)) - Val(InventoryCashSum("select sum(NetInv)  from AllInvoices  where BranchID=@BranchID AND FinancialID =@FinancialID and PayType=0 and TypeReturn=0 and FrmValue=10 " & F & "", DateD1, DateD2)) + Val(InventoryCashSum("select sum(AmountCash+AmountVBank)  from ViewAllInvoice  where BranchID=@BranchID AND FinancialID =@FinancialID  and FrmValue=30 And PayType=0" & F & "", DateD1, DateD2))

        DT("Number") = 0
        DT("GroupAmount") = 0
        DT("Detailsc") = Clsmain.GetMsg("TotalSalesSy")

        TbIC.Tables("InventoryOfCash1").Rows.Add(DT)

        DT = TbIC.Tables("InventoryOfCash1").NewRow
        ' Runs the same three queries again instead of reusing the first row's value. The new rows
        ' fall outside the index ranges that SUMTotalCash reads, so adding the first row does not
        ' change the counted total.
        DT("AmountCa") = (Val(InventoryCashSum("select sum(NetInv+RoundAmount-PointAmount)  from ViewAllInvoice  where  BranchID=@BranchID AND FinancialID =@FinancialID and PayType=0 and FrmValue=9 " & F & "", DateD1, DateD2)) - Val(InventoryCashSum("select sum(NetInv)  from AllInvoices  where BranchID=@BranchID AND FinancialID =@FinancialID and PayType=0 and TypeReturn=0 and FrmValue=10 " & F & "", DateD1, DateD2)) + Val(InventoryCashSum("select sum(AmountCash+AmountVBank)  from ViewAllInvoice  where BranchID=@BranchID AND FinancialID =@FinancialID  and FrmValue=30 And PayType=0" & F & "", DateD1, DateD2))) - SUMTotalCash("N")

        DT("Number") = 0
        DT("GroupAmount") = 0

        If Val(DT("AmountCa")) = 0 Then
            DT("Detailsc") = Clsmain.GetMsg("BalOk")
        ElseIf Val(DT("AmountCa")) > 0 Then
            DT("Detailsc") = Clsmain.GetMsg("BalMin")
        ElseIf Val(DT("AmountCa")) < 0 Then
            DT("Detailsc") = Clsmain.GetMsg("BalMax")
            ' Only the label carries the direction of a surplus, and the stored amount is made
            ' positive.
            DT("AmountCa") = DT("AmountCa") * -1
        End If
        TbIC.Tables("InventoryOfCash1").Rows.Add(DT)

    End Sub

    ''' <summary>
    ''' Runs one scalar query on its own connection and returns its result as text. It returns "0"
    ''' when there are no rows, when SUM gives NULL, or on any error, so callers can pass the result
    ''' straight to Val.
    ''' </summary>
    Private Function InventoryCashSum(ByVal SqlText As String, ByVal DateD1 As String, ByVal DateD2 As String) As String
        Try
            Using Conn As New SqlConnection(SqlConstring)
                Using Cmd As New SqlCommand(SqlText, Conn)
                    Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                    Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                    Cmd.Parameters.AddWithValue("@DateD1", DateD1)
                    Cmd.Parameters.AddWithValue("@DateD2", DateD2)
                    ' These parameters are added under the same nonzero checks that put their
                    ' clauses into the SQL text, so the two stay in step.
                    If CmbUserName.SelectedValue <> 0 Then Cmd.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
                    If CmbNameSalesman.SelectedValue <> 0 Then Cmd.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
                    Conn.Open()
                    Dim Result As Object = Cmd.ExecuteScalar()
                    If Result Is Nothing OrElse IsDBNull(Result) Then Return "0"
                    Return Result.ToString()
                End Using
            End Using
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Private Sub FrmReportOfInventoryCash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SetThisFormPermissions()

    End Sub

    Private Sub BtnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetails.Click
        LoadDisplayReportSales()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVERECORD()
    End Sub
    Private Sub DELETERECORDmESSGE()
        ' The dialog defaults to No (Button2), so pressing Enter does not delete.
        Dim Result As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Result = DialogResult.Yes Then
            DeleteRecord()
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SendEmails()
        Try
            ' GetEmailData's result replaces this array; slots 0, 1 and 2 are read as sender name,
            ' address and password.
            Dim ArrayEmailData() As Object = New Object(2) {}
            ArrayEmailData = Clsmain.GetEmailData()
            Dim SenderName As String = ArrayEmailData(0)
            Dim EmailFrom As String = ArrayEmailData(1)
            Dim PassWord As String = ArrayEmailData(2)
            ' With no sender address configured, no mail is attempted.
            If EmailFrom = "" Then Exit Sub
            Dim mail As New MailMessage()
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(EmailFrom, PassWord)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(EmailFrom)
            SmtpServer.EnableSsl = True
            mail.From = New MailAddress(EmailFrom, SenderName, System.Text.Encoding.UTF8)
            ' The summary is mailed to the sending address itself.
            mail.To.Add(EmailFrom)
            Dim textbod As String = ""
            mail.Subject = ("إجمالي حركة الصندوق")

            textbod = "<body> أسم الفرع/ " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) : textbod = textbod & "<body>_______________________"
            textbod = textbod & "<body> من تاريخ  " & DTFrom.Text & " - " & FromTime.Text & " إلى تاريخ " & DTTo.Text & " - " & ToTime.Text
            textbod = textbod & "<body>_______________________</body>"
            textbod = textbod & "<table border=1 bgcolor=oldlace   ><tr><th align=Center> ......  فئة العملة   ...... </th> <th align=Center>  ......  العدد  ...... </th><th align=Center > ......  الاجمالي  ...... </th><th align=Center > ..........  التفاصيل .......... </th></tr>"

            ' Every grid row becomes a table row, including the summary rows when ADDLine has
            ' added them; a Nothing cell value here throws and ends the send quietly.
            For Each row As DataGridViewRow In DataGridView1.Rows
                textbod = textbod & "<tr><td align=Center>" & Math.Round(Val(row.Cells("GroupAmount").Value.ToString()), 2) & " SAR </td><td align=Center>" & row.Cells("Number").Value.ToString() & "</td><td align=Center>" & Math.Round(Val(row.Cells("AmountCa").Value.ToString()), 2) & "</td><td align=Center>" & row.Cells("DetailsC").Value.ToString() & "</td>"
            Next

            textbod = textbod & "</table>"
            mail.Body = textbod
            mail.BodyEncoding = System.Text.Encoding.UTF8
            mail.IsBodyHtml = True
            mail.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' SendAsync returns at once; a failure after this point does not reach the Catch block
            ' and is not reported.
            SmtpServer.SendAsync(mail, Nothing)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' Removes the ChecksInventory rows for the current key without a transaction. The change is
    ''' logged and the view reloaded only when at least one row was deleted, and any exception is
    ''' silently ignored.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection()
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        Try
            Dim I As Integer
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "Delete from ChecksInventory where DateDayin=@DateDayin and BranchID=@BranchID and FileYearID=@FileYearID and SalesManCode =@SalesManCode  and UserID=@UserID"
            MyCommand.Parameters.AddWithValue("@DateDayin", DTFrom.Text)
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            MyCommand.Parameters.AddWithValue("@FileYearID", FinancialID)
            MyCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            MyCommand.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            I = MyCommand.ExecuteNonQuery()
            ' With zero rows deleted, no log entry is written and the grid is not refreshed.
            If I > 0 Then
                Clsmain.SaveAllTransfer("حذف جرد صندوق", 26, 2, DTFrom.Text, BranchID)
                LoadDisplayReportSales()
            End If
            Beep()
        Catch ex As Exception
        End Try
        MyCommand.Dispose()
        MyConnection.Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Releasing Ctrl in the salesman combo opens the search dialog; a returned NOR other than "0"
    ''' becomes the selection. On Error Resume Next hides a value the combo cannot select.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim FrmSer As New BasicData.FrmSearchData
                FrmSer.Frm = "26"
                FrmSer.ShowDialog()
                If FrmSer.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmSer.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Same search shortcut as the salesman combo, opening the search dialog with form code "24"
    ''' for users.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim FrmSer As New BasicData.FrmSearchData
                FrmSer.Frm = "24"
                FrmSer.ShowDialog()
                If FrmSer.NOR <> "0" Then
                    CmbUserName.SelectedValue = FrmSer.NOR
                End If

        End Select
    End Sub

    Private Sub CmbUserName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUserName.SelectedIndexChanged

    End Sub
   
End Class
