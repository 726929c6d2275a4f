' Edits the expense lines attached to one sales invoice in a grid. The grid has one row per
' expense account in MainAccPurExp, and each row carries a counter account, date, amount, tax
' rate, tax, tax number, notes and cost center. Load turns the invoice number passed in InExp into
' its InvoiceCode in txtID, binds the grid by that code and records the starting total and row
' count. Shown then applies the save and delete permissions, the posted-invoice lock and the combo
' values. Cell edits keep the ids, the tax and the running total in step through CellValueChanged
' and SUMTotal. Saving validates, replaces the invoice's lines in one transaction, posts document
' type 19 and writes an audit record before closing; deleting removes the lines and their journal
' entry.
Imports System.Data.SqlClient
Public Class FrmExpeesSales
    ''' <summary>
    ''' Helper used here for lookups, messages, combo filling, date conversion, posting and audit
    ''' records.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Used by the delete path to check permission 581 before asking for a PIN.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Default tax rate held as text; it stays "0" if GetSetting cannot read the settings. It is
    ''' copied into PerTaxExp of a row whenever an account is picked through F2 or the account
    ''' button.
    ''' </summary>
    Dim PerAm As String = "0"
    ''' <summary>
    ''' Invoice number that the opener sets before the form loads; Load copies it into TxtInvoiceNo,
    ''' and every lookup starts from it.
    ''' </summary>
    Public InExp As String = ""

    ''' <summary>
    ''' Nothing is returned, so every path yields False and the key still reaches the focused
    ''' control after the shortcut has run.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F6 acts like the Undo button and only closes while that button is enabled.
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
        ' F5 takes the same path as the Save button, so the permission checks and the
        ' posted-invoice lock that disable the button also block the shortcut.
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        ' Same account pick as the BtnAddAcc button in CellClick, but with one Tab instead of two.
        ' It writes into CurrentRow, so a row must be current.
        If keyData = Keys.F2 Then
            Dim Frm As New BasicData.FrmSearchData
            Frm.Frm = "2"
            Frm.ShowDialog()
            ' The picked id goes into both the id cell and the combo cell. The combo's change
            ' event then runs and resolves AccTo again.
            DGVINVOICE.CurrentRow.Cells("AccTo").Value = Frm.NOR
            DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = Frm.NOR
            DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
            DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
            ' CostCenterPosID "0" means no fixed cost center; any other value overrides the row's
            ' cost center.
            If CostCenterPosID <> "0" Then
                DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
            End If
            SendKeys.Send("{Tab}")

        End If
    End Function
    ''' <summary>
    ''' The order matters: the lists must be filled before binding, txtID must be resolved before
    ''' the grid loads, and the snapshot must be taken after the load.
    ''' </summary>
    Private Sub FrmExpeesSales_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            ' The account list holds only accounts with MainOrSub = 1. The display column follows
            ' the language, and any other language leaves the list unfilled.
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccName", "AccID", "MainOrSub", "1", AccNameTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccNameEng", "AccID", "MainOrSub", "1", AccNameTo)
        End If
        Clsmain.FillCostCenter(CmbCostCenter, BranchID)
        GetSetting()
        TxtInvoiceNo.Text = InExp
        ' txtID holds the InvoiceCode, which keys the loading, saving and deleting of lines;
        ' TxtInvoiceNo is used for the journal lookups and the audit records.
        txtID.Text = Clsmain.GetEnter10("AllInvoices", "InvoiceCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "9", "InvoiceID", TxtInvoiceNo.Text)
        LoadDisplayMainAccountExpress()
        PostGaid(UserLoginID)
        ' These are the before-values for SaveRecord's audit record, which picks the first-add or
        ' the change form depending on AmountBefer.
        AmountBefer = TxtTotals.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Reads the calendar type into CalnderID and the sales tax rate into PerAm.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cn.Open()
            Cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim rider As SqlDataReader = Cmd.ExecuteReader()
            ' Only the first settings row is read. Any error is swallowed and leaves both values
            ' as they were.
            If rider.Read() Then
                CalnderID = Val(rider("TypeCalendarNo"))
                PerAm = Val(rider("PerSalesTax"))
            End If
            Cmd.Dispose()
            rider.Close()
            Cn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Puts the posting state and user name in the title. A posted invoice locks Save and Delete
    ''' unless the user has permission 342.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            Dim ClsPer As New Classes.ClsPermissions
            If TxtInvoiceNo.Text <> "" Then
                Dim StateSaved As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 19)
                ' StateSaved is text compared with 0 as a number; any non-zero value counts as
                ' posted.
                If StateSaved <> 0 Then
                    Me.Text = Clsmain.GetMsg("ExpSalesInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & StateSaved & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    ' With permission 342 the buttons keep whatever state they already had, so
                    ' this can only disable them, never enable them.
                    If Not ClsPer.HasPermission(PermissionString, 342) Then
                        BtnSave.Enabled = False
                        BtnDelete.Enabled = False
                    End If
                Else
                    Me.Text = Clsmain.GetMsg("ExpSalesInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to every expense account, each with this invoice's saved line for that
    ''' account, or empty values where none exists.
    ''' </summary>
    Private Sub LoadDisplayMainAccountExpress()
        Try
            Dim NameFildAr As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The leading space keeps the column name apart from the Select keyword when the
                ' name is spliced into the query.
                NameFildAr = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                NameFildAr = " AccNameEng"
            End If
            Dim Ds As New DataSet
            Dim CN As New SqlConnection
            CN.ConnectionString = SqlConstring
            ' CInt throws on an empty or non-numeric txtID; the catch then leaves the grid
            ' unbound.
            Dim InvoiceCode As Integer = CInt(txtID.Text)
            If CN.State = ConnectionState.Closed Then CN.Open()
            ' Each subquery must return at most one row per account for this invoice, or the query
            ' fails and the grid is not refreshed. Amount, PerTaxExp and TaxAmountExp fall back to
            ' 0 through isnull, while the text columns stay null for accounts without a saved
            ' line.
            Dim ST As String = "SELECT AccPurchasesID as AccID,(Select " & NameFildAr & " from TreeAccount where  TreeAccount.AccID=MainAccPurExp.AccPurchasesID) as AccName,(Select AccID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as AccTo,(Select DateGr from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as DateGr,isnull((Select Amount from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as Amount,isnull((Select PerTaxExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as PerTaxExp,isnull((Select TaxAmountExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as TaxAmountExp,(Select Notes from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as Notes,(Select TaxNo from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as TaxNo,(Select CostCenterID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as CostCenterID  FROM MainAccPurExp"
            Dim DA As New SqlDataAdapter(ST, CN)
            DA.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            DA.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            DA.SelectCommand.Parameters.Add("@InvoiceID", SqlDbType.Int).Value = InvoiceCode
            Ds.Clear()
            DA.Fill(Ds, "MainAccPurExp")
            ' Binding adds the rows, and that raises RowsAdded, which rebuilds the S numbering.
            DGVINVOICE.DataSource = (Ds.Tables("MainAccPurExp"))
            DA.Dispose()
            CN.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The combo columns are not bound, so this copies the stored account and cost-center ids into
    ''' them after the bind. An error stops the copy silently.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each Rs As DataGridViewRow In DGVINVOICE.Rows
                Rs.Cells("AccNameTo").Value = Rs.Cells("AccTo").Value
                Rs.Cells("CmbCostCenter").Value = Rs.Cells("CostCenterID").Value
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shared entry for the Save button and F5; nothing is written unless every check passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            SaveRecord()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Stops at the first failing rule after showing its message; Exit Function then returns the
    ''' default False.
    ''' </summary>
    Function Validations() As Boolean
        Dim FlG As Boolean = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            FlG = False
            Exit Function
        End If
        For Each Rs As DataGridViewRow In DGVINVOICE.Rows
            If Not Rs.IsNewRow Then
                ' Only rows with a positive amount are checked, and these are the same rows
                ' SaveRecord considers.
                If Val(Rs.Cells("Amount").Value.ToString) > 0 Then
                    If Rs.Cells("AccNameTo").Value.ToString = "" Then
                        MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                        FlG = False
                        Exit Function
                    End If
                    ' Dates are compared as text, which orders correctly only because DateGr is
                    ' written as zero-padded year/month/day; month 03 sorts before 11 because both
                    ' have two digits. The year bounds are read twice for each row.
                    If Rs.Cells("DateGr").Value.ToString > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or Rs.Cells("DateGr").Value.ToString < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                        MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                        FlG = False
                        Exit Function
                    End If
                End If
            End If
        Next
        Return FlG
    End Function

    Private Sub BtnUndo_Click(sender As System.Object, e As System.EventArgs) Handles BtnUndo.Click
        Me.Close()
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try

            ' The index is compared with a string, and VB converts it back to a number for the
            ' test.
            If e.ColumnIndex = DGVINVOICE.Columns("BtnAddAcc").Index.ToString Then
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "2"
                Frm.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("AccTo").Value = Frm.NOR
                DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = Frm.NOR
                DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
                DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
                If CostCenterPosID <> "0" Then
                    DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                    DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                End If
                ' The two Tabs move focus two cells forward, past the filled cells.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")

            ElseIf e.ColumnIndex = DGVINVOICE.Columns("BtnAddCoC").Index.ToString Then
                Dim FrmS As New BasicData.FrmSearchData
                ' Search mode "1" returns a cost center id, which is written to CostCenterID and
                ' mirrored into the combo.
                FrmS.Frm = "1"
                FrmS.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = FrmS.NOR
                DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                SendKeys.Send("{Tab}")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting cells inside this handler raises it again for those cells, never for the list that
    ''' changed, and the first two branches walk every row, not only the changed one.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        ' Every branch ends in SUMTotal after the Try, so the total is recomputed for every
        ' change, including the nested ones.
        Try
            If e.ColumnIndex = DGVINVOICE.Columns("AccNameTo").Index.ToString Then
                For Each Rs As DataGridViewRow In DGVINVOICE.Rows
                    If Not Rs.IsNewRow Then
                        If IsDBNull(Rs.Cells("AccNameTo").Value) Then
                            Continue For
                        End If
                        If Rs.Cells("AccNameTo").Value.ToString <> "" Then
                            ' A pick in the list can leave the name it shows in the cell; AccTo takes the account
                            ' number that name stands for.
                            Rs.Cells("AccTo").Value = Clsmain.ValueOfName(AccNameTo, Rs.Cells("AccNameTo").Value)
                            If CostCenterPosID <> "0" Then
                                Rs.Cells("CostCenterID").Value = CostCenterPosID
                                Rs.Cells("CmbCostCenter").Value = Rs.Cells("CostCenterID").Value
                            End If
                            ' A DBNull date gives "" through ToString, so a row loaded without a
                            ' saved line gets today's date once an account is chosen.
                            If Rs.Cells("DateGr").Value.ToString = "" Then
                                Rs.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
                            End If
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = DGVINVOICE.Columns("CmbCostCenter").Index.ToString Then
                For Each Rs As DataGridViewRow In DGVINVOICE.Rows
                    If Not Rs.IsNewRow Then
                        If IsDBNull(Rs.Cells("CmbCostCenter").Value) Then
                            Continue For
                        End If
                        If Rs.Cells("CmbCostCenter").Value.ToString <> "" Then
                            ' A pick in the list can leave the cost center's name in the cell; CostCenterID takes its number.
                            Rs.Cells("CostCenterID").Value = Clsmain.ValueOfName(CmbCostCenter, Rs.Cells("CmbCostCenter").Value)
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = DGVINVOICE.Columns("Amount").Index.ToString Or e.ColumnIndex = DGVINVOICE.Columns("PerTaxExp").Index.ToString Then
                ' A negative rate is forced to 0. That assignment re-enters this handler, which
                ' recomputes the tax with rate 0.
                If Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value) < 0 Then
                    DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = 0
                End If
                ' The tax is rounded to two places, for example an amount of 200 at rate 15 gives
                ' 200 × 15 × 0.01 = 30.
                DGVINVOICE.CurrentRow.Cells("TaxAmountExp").Value = Math.Round((Val(DGVINVOICE.CurrentRow.Cells("Amount").Value) * Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value) * 0.01), 2)
                If Val(DGVINVOICE.CurrentRow.Cells("Amount").Value) > 0 Then
                    ' TaxNo is reloaded from the expense account on every amount or rate edit of a
                    ' row with an amount, so any value typed in earlier is replaced.
                    DGVINVOICE.CurrentRow.Cells("TaxNo").Value = Clsmain.GetEnter4("TreeAccount", "TaxNo", "AccID", DGVINVOICE.CurrentRow.Cells("AccID").Value)
                End If
            End If
        Catch ex As Exception

        End Try
        SUMTotal()
    End Sub

    ''' <summary>
    ''' Numbers S from 1 upward over all real rows, skipping the new-row placeholder, so 5 bound
    ''' rows get 1 to 5.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each Rs As DataGridViewRow In DGVINVOICE.Rows
                If Not Rs.IsNewRow Then
                    Rs.Cells("S").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces all of the invoice's lines in one transaction, then posts and audits, and closes
    ''' the form on success.
    ''' </summary>
    Sub SaveRecord()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Dim Trans As SqlTransaction
        Trans = Cn.BeginTransaction
        Cmd.Transaction = Trans
        Cmd.CommandType = CommandType.Text
        Try
            ' Deleting first lets edits and removed lines (amount set to 0) both take effect; this
            ' delete filters only by InvoiceID and TypeFrm 9.
            Cmd.CommandText = "Delete From ExpensesPurchase_Sales where TypeFrm=9 and InvoiceID=@InvoiceID"
            Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Value = CInt(txtID.Text)
            Dim AffectedRows As Integer = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert Into ExpensesPurchase_Sales ([AccIDExp],[Amount],[InvoiceID],[BranchID],[UserID],[TypeExp],[TypeFrm],[AccID],[Notes],[FinancialID],[DateGr],[DateHi],[PerTaxExp],[TaxAmountExp],[TaxNo],[CostCenterID]) Values (@AccIDExp,@Amount,@InvoiceID,@BranchID,@UserID,@TypeExp,@TypeFrm,@AccID,@Notes,@FinancialID,@DateGr,@DateHi,@PerTaxExp,@TaxAmountExp,@TaxNo,@CostCenterID)"
            ' The parameters are addressed by index in the loop below, so this order must match
            ' the indexes 0 to 15.
            Cmd.Parameters.Add("@AccIDExp", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Amount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TypeExp", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TypeFrm", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@FinancialID", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each Rs As DataGridViewRow In DGVINVOICE.Rows
                If Not Rs.IsNewRow Then
                    ' A row is written only with a positive amount and a non-empty AccTo;
                    ' Validations checks AccNameTo, not AccTo.
                    If Val(Rs.Cells("Amount").Value.ToString) > 0 Then
                        If Rs.Cells("AccTo").Value.ToString = "" Then
                            Continue For
                        End If
                        ' AccIDExp stores the expense account from AccID, and the AccID column
                        ' stores the counter account from AccTo.
                        Cmd.Parameters(0).Value = Rs.Cells("AccID").Value.ToString
                        Cmd.Parameters(1).Value = Val(Rs.Cells("Amount").Value.ToString)
                        Cmd.Parameters(2).Value = txtID.Text
                        Cmd.Parameters(3).Value = BranchID
                        Cmd.Parameters(4).Value = UserLoginID
                        Cmd.Parameters(5).Value = 0
                        Cmd.Parameters(6).Value = 9
                        Cmd.Parameters(7).Value = Rs.Cells("AccTo").Value.ToString
                        Cmd.Parameters(8).Value = Rs.Cells("Notes").Value.ToString
                        Cmd.Parameters(9).Value = FinancialID
                        Cmd.Parameters(10).Value = Rs.Cells("DateGr").Value.ToString
                        ' DateHi comes from parsing the DateGr text with CDate:
                        ' ConvertDateCalendarH is used when CalnderID is 0, otherwise
                        ' ConvertDateCalendarG.
                        If CalnderID = 0 Then
                            Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(Cmd.Parameters(10).Value))
                        Else
                            Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(Cmd.Parameters(10).Value))
                        End If
                        Cmd.Parameters(12).Value = Val(Rs.Cells("PerTaxExp").Value.ToString)
                        Cmd.Parameters(13).Value = Val(Rs.Cells("TaxAmountExp").Value.ToString)
                        Cmd.Parameters(14).Value = Rs.Cells("TaxNo").Value.ToString
                        Cmd.Parameters(15).Value = Val(Rs.Cells("CostCenterID").Value.ToString)
                        AffectedRows = Cmd.ExecuteNonQuery()
                    End If
                End If
            Next

            Trans.Commit()
            ' AffectedRows holds the last statement's count, which is the delete's count when
            ' nothing was inserted. When nothing was deleted or inserted, the form stays open with
            ' no posting or audit.
            If AffectedRows > 0 Then
                ' Posts when automatic posting is set for type 19, or when an entry for this
                ' document already exists, so the existing entry follows the new total.
                If Clsmain.GetPostDoc("19") Then
                    Clsmain.ValdationPostDoc(19, txtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                ElseIf Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 19).ToString <> "" Then
                    Clsmain.ValdationPostDoc(19, txtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                End If
                ' A zero starting total writes an add record; otherwise a change record is written
                ' with the totals and row counts before and after.
                If Val(Clsmain.GetDisNo(AmountBefer)) = 0 Then
                    Clsmain.SaveAllTransfer("إضافة مصروفات المبيعات", 51, 0, TxtInvoiceNo.Text, BranchID)
                Else
                    Clsmain.SaveAllTransferDoc("إضافة مصروفات المبيعات", 51, 0, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotals.Text), RecordBefer, DGVINVOICE.Rows.Count, "", "")
                End If
                Beep()
                Me.Close()
            End If
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so a failure while posting or
            ' auditing is shown but the inserted lines stay.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Cmd.Dispose()
        Cn.Close()
    End Sub
    ''' <summary>
    ''' Sums Amount plus TaxAmountExp over every row, and the new row adds 0 because Val of an empty
    ''' value is 0. Rows of 100 + 15 and 50 + 0 give 165, rounded to two places and formatted by
    ''' GetDis.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        For Each Rs As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(Rs.Cells("Amount").Value) + Val(Rs.Cells("TaxAmountExp").Value) + Val(TxtTotals.Text))
        Next
        TxtTotals.Text = Clsmain.GetDis(Math.Round((Val(TxtTotals.Text)), 2))
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog, so bad cell input is dropped
    ''' silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub DELETERECORDmESSGE()
        If Not TxtID.Text = "" Then
            ' No is the default button. The result converted to text is compared with vbYes as a
            ' number.
            Dim msg As String = CType(MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign), String)
            If msg = vbYes Then
                ' A user without permission 581 must pass the PIN form, and a P of 0 cancels the
                ' delete.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim Fr As New Classes.FrmConfimPasswordPIN
                    Fr.ShowDialog()
                    If Fr.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Deletes the invoice's lines and its journal share in one transaction, then audits and
    ''' reloads the grid while the form stays open.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Cn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Dim Trans As SqlTransaction
        Trans = Cn.BeginTransaction
        Cmd.Transaction = Trans
        Try
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Clear()
            ' This delete filters by branch, financial year, invoice code and form type 9.
            Cmd.CommandText = "Delete from ExpensesPurchase_Sales where BranchID=@BranchID  and FinancialID= @FinancialID and InvoiceID=@InvoiceCode  and TypeFrm=9"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = CInt(TxtID.Text)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim VarAffectedRows As Integer = Cmd.ExecuteNonQuery()

            ' Looks up the journal entry for this document number with type 19; an empty result
            ' means only the lines are deleted.
            Dim numGaid As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 19).ToString
            If numGaid <> "" Then
                ' When GetCountGaid returns "0", the whole entry is removed with Delete_MoveGaid.
                ' Otherwise Delete_MoveGaidDetail gets the entry, this document number and type
                ' 19.
                If Clsmain.GetCountGaid(numGaid, BranchID, FinancialID, TxtInvoiceNo.Text, 19) = "0" Then
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "Delete_MoveGaid"
                    Cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters(0).Value = CInt(numGaid)
                    VarAffectedRows = Cmd.ExecuteNonQuery()
                Else
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "Delete_MoveGaidDetail"
                    Cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters(0).Value = CInt(numGaid)
                    Cmd.Parameters(1).Value = TxtInvoiceNo.Text
                    Cmd.Parameters(2).Value = 19
                    VarAffectedRows = Cmd.ExecuteNonQuery()
                End If
            End If
            Trans.Commit()
            ' Runs after the commit, even when no entry was found and numGaid is empty.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(numGaid)

            ' The audit records the current total as the before amount and 0 as the after amount.
            Clsmain.SaveAllTransferDoc("حذف مصروفات المبيعات", 51, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotals.Text), 0, DGVINVOICE.Rows.Count, 0, "", "")

            Beep()
            ' Reloading shows every expense account again, now with no saved lines.
            LoadDisplayMainAccountExpress()
        Catch ex As Exception
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Cmd.Dispose()
        Cn.Close()
    End Sub

    Private Sub FrmExpeesSales_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' PermissionString is read here, after Load has run PostGaid. PostGaid runs again after
        ' SetThisFormPermissions so the posted-invoice lock uses these permissions.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        PostGaid(UserLoginID)
        TxtInvoiceNo.Focus()
        ' Runs after binding, so the combo columns show the stored ids.
        FillData()
        ' A fixed cost center makes its column read-only and hides the picker button, leaving F2,
        ' the account button and account changes to fill it.
        If CostCenterPosID <> "0" Then
            DGVINVOICE.Columns("CmbCostCenter").ReadOnly = True
            DGVINVOICE.Columns("BtnAddCoC").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Save follows permission 304 and Delete follows 305. Shown calls PostGaid after this, so the
    ''' posted-invoice lock can still disable both.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim objPer As New Classes.ClsPermissions

        Me.BtnSave.Enabled = objPer.HasPermission(PermissionString, 304)
        Me.BtnDelete.Enabled = objPer.HasPermission(PermissionString, 305)
    End Sub
End Class
