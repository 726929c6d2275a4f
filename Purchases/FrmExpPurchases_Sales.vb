' Edits the expense lines that belong to one purchase invoice, stored as TypeFrm 12 rows in
' ExpensesPurchase_Sales. On load, the form reads the system settings, gets the internal invoice
' ID from the invoice number the caller put in InExp, and binds a grid that has one row per
' account in MainAccPurExp, each filled with any expense already saved for that invoice. Editing a
' row's amount or percent recalculates its tax and the form total. Saving validates the grid, then
' replaces all of the invoice's expense rows in one transaction before posting the journal entry
' (document type 18) and writing the change log. Deleting removes those rows and either the linked
' entry or only this document's lines in it.
Imports Classes
Imports BasicData
Public Class FrmExpPurchases_Sales
    Dim Clsmain As New ClsClasses            'عربى
    Private Tb As New DataTable
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Default tax percent copied into a row when an account is picked; it stays "0" unless
    ''' GetSetting finds a SettingSystem row.
    ''' </summary>
    Dim PerAm As String = "0"
    ''' <summary>
    ''' Invoice number the caller must set before the form loads, because Load copies it into
    ''' TxtInvoiceNo and resolves TxtID from it.
    ''' </summary>
    Public InExp As String = ""
    ''' <summary>
    ''' Keyboard shortcuts. F5 and F6 honour the Enabled state of the Save and Undo buttons, so
    ''' permissions set on those buttons also gate the keys. The function never assigns a result, so
    ''' it returns False and each key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        ' F6 closes the form only while BtnUndo is enabled.
        If keyData = (Keys.F6) Then
            If BtnUndo.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
        ' F5 runs the same validate-then-save path as BtnSave, but only while Save is enabled.
        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If
        ' F2 repeats the BtnAddAcc cell action on the current row, with one Tab instead of two
        ' afterwards.
        If keyData = Keys.F2 Then
            Dim ADDDATA As New FrmSearchData
            ADDDATA.Frm = "2"
            ADDDATA.ShowDialog()
            ' The picked value goes into both AccTo and the AccNameTo combo, whose list holds
            ' account IDs as values, so the combo shows the matching name.
            Me.DGVINVOICE.CurrentRow.Cells("AccTo").Value = ADDDATA.NOR
            Me.DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = ADDDATA.NOR
            Me.DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now(), "yyyy/MM/dd")
            Me.DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
            'يتم تلقائيا كتابة مركز التكلفة من طريقة عرض المواقع وذلك اذا كان قد قام بتسجيل الدخول من خلال احد المواقع بواسطة مستخدم ليس له صلاحية مركز التكلفة العام
            If CostCenterPosID <> "0" Then
                Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                Me.DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
            End If
            ' Moves focus to the next cell after the row is filled.
            SendKeys.Send("{Tab}")
        End If
    End Function
    ''' <summary>
    ''' The call order matters: settings come first so PerAm and CalnderID are ready, TxtID must be
    ''' set before the grid query that filters on it, and the totals snapshot is taken only after
    ''' the grid is bound.
    ''' </summary>
    Private Sub FrmExpPurchases_Sales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The account name column follows the UI language; with any other language value the
        ' account combo is left unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccName", "AccID", "MainOrSub", "1", AccNameTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccNameEng", "AccID", "MainOrSub", "1", AccNameTo)
        End If
        Clsmain.FillCostCenter(CmbCostCenter, BranchID)
        GetSetting()
        'الفاتورة افتراضيا
        TxtInvoiceNo.Text = InExp
        ' Clsmain.GetEnter10 fills TxtID from AllInvoices, keyed on branch, financial year, form
        ' value 12 and the invoice number. Every later query uses TxtID as InvoiceID.
        TxtID.Text = Clsmain.GetEnter10("AllInvoices", "InvoiceCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "12", "InvoiceID", TxtInvoiceNo.Text)
        LoadDisplayMainAccountExpress()
        'عرض حالة الفاتورة هل مرحلة ام لا
        PostGaid(UserLoginID)
        ' Before-edit total and row count; SaveRecord uses them to choose between the add log and
        ' the edit log.
        AmountBefer = TxtTotals.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Reads only the first SettingSystem row: CalnderID decides which date conversion SaveRecord
    ''' uses, and PerSalesTax becomes PerAm. An empty table leaves both unchanged, and any error is
    ''' shown and the connection closed in Finally.
    ''' </summary>
    Public Sub GetSetting()
        Dim cn As New SqlClient.SqlConnection
        Try
            cn.ConnectionString = SqlConstring
            Dim CmdC As New SqlClient.SqlCommand
            CmdC.Connection = cn
            ' فتح الاتصال
            cn.Open()
            ' تنفيذ اسم الاجراء 
            CmdC.CommandText = "SELECT * FROM  SettingSystem"
            Dim b As SqlClient.SqlDataReader
            ' قراءة البيانات
            b = CmdC.ExecuteReader
            If b.Read Then
                CalnderID = Val(b("TypeCalendarNo"))
                PerAm = Val(b("PerSalesTax"))
            End If
            CmdC.Dispose()
            b.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the stored account and cost center IDs into the two combo columns so that bound rows
    ''' show names. Any exception is swallowed, and a value missing from a combo's list goes to the
    ''' empty DataError handler.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                Row.Cells("AccNameTo").Value = Row.Cells("AccTo").Value
                Row.Cells("CmbCostCenter").Value = Row.Cells("CostCenterID").Value
            Next
        Catch ex As Exception
        End Try
    End Sub
    'عرض حالة الفاتورة هل مرحلة ام لا
    Public Sub PostGaid(ByVal UserIDR As String)
        ' Does nothing when there is no invoice number, and swallows any error from the lookups.
        Try
            If TxtInvoiceNo.Text <> "" Then
                ' A non-zero result from Clsmain.DocmentPost for document type 18 is read as the
                ' posting number. The text-to-number comparison on the next line relies on VB's
                ' implicit conversion.
                Dim StrPost As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 18)
                ' A posted invoice locks Save and Delete unless the user holds permission 342. An
                ' unposted one only gets its title set, so the buttons keep whatever state they
                ' already had.
                If StrPost <> 0 Then
                    Me.Text = Clsmain.GetMsg("ExpPurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & StrPost & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    '============================================== Permissions ==============================================
                    If ClsPer.HasPermission(PermissionString, 342) = False Then
                        'No Permissions To Change Added Some Permissions In This Form For This User...342         
                        BtnSave.Enabled = False
                        BtnDelete.Enabled = False
                    End If
                Else
                    Me.Text = Clsmain.GetMsg("ExpPurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. For each expense account in MainAccPurExp, correlated
    ''' subqueries pull the saved beneficiary account, date, amount, tax percent, tax amount, notes,
    ''' tax number and cost center for this branch, financial year and TxtID. Amount, PerTaxExp and
    ''' TaxAmountExp fall back to 0 through isnull, and the others stay NULL. For example, an
    ''' account with nothing saved shows Amount 0 and an empty AccTo.
    ''' </summary>
    Private Sub LoadDisplayMainAccountExpress()
        Dim cn As New SqlClient.SqlConnection
        Try
            Dim CmdText As String = ""
            If currentLanguage = "ar-Sa" Then
                CmdText = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                CmdText = " AccNameEng"
            End If
            Dim Ds As New DataSet
            Dim Ad As SqlClient.SqlDataAdapter
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Only the language-chosen column name is concatenated into the SQL; branch, year and
            ' invoice ID go in as parameters. If any subquery matches more than one saved row, SQL
            ' Server raises an error, which lands in the Catch.
            Dim SqlStr As String = "SELECT AccPurchasesID as AccID,(Select " & CmdText & " from TreeAccount where  TreeAccount.AccID=MainAccPurExp.AccPurchasesID) as AccName,(Select AccID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as AccTo,(Select DateGr from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as DateGr,isnull((Select Amount from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as Amount,isnull((Select PerTaxExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as PerTaxExp,isnull((Select TaxAmountExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as TaxAmountExp,(Select Notes from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as Notes,(Select TaxNo from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as TaxNo,(Select CostCenterID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as CostCenterID  FROM MainAccPurExp"
            Ad = New SqlClient.SqlDataAdapter(SqlStr, cn)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            Ds.Clear()
            Ad.Fill(Ds, "MainAccPurExp")
            Me.DGVINVOICE.DataSource = Ds.Tables("MainAccPurExp")
            Ad.Dispose()
            cn.Close()
        Catch ex As Exception
            ' On failure the grid is unbound, which makes Validations return False, so Save does
            ' nothing.
            Me.DGVINVOICE.DataSource = Nothing
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SaveRecord()
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Returns False when the grid is unbound, when the invoice number is not numeric, or at the
    ''' first row with a positive amount that has no account name or a date outside the financial
    ''' year. Rows with a zero or negative amount are not checked, and SaveRecord skips them as
    ''' well.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Me.DGVINVOICE.DataSource Is Nothing Then
            Return False
        End If
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        For Each Row As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
            If Not Row.IsNewRow Then
                ' A DBNull cell turns into "" through ToString, so empty amounts count as 0 and
                ' empty names count as missing.
                If Val(Row.Cells("Amount").Value.ToString) > 0 Then
                    If Row.Cells("AccNameTo").Value.ToString = "" Then
                        MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                        Return False
                    ElseIf Row.Cells("DateGr").Value.ToString > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or Row.Cells("DateGr").Value.ToString < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                        MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                        Return False
                    End If
                End If
            End If
        Next
    End Function
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles the two button columns. BtnAddAcc opens the search form in mode "2" to pick the
    ''' beneficiary account and stamps today's date and the default tax percent. BtnAddCoC opens
    ''' mode "1" to pick a cost center. Errors, such as a click with no current row, are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If e.ColumnIndex = Me.DGVINVOICE.Columns("BtnAddAcc").Index.ToString Then
                Dim ADDDATA As New FrmSearchData
                ADDDATA.Frm = "2"
                ADDDATA.ShowDialog()
                Me.DGVINVOICE.CurrentRow.Cells("AccTo").Value = ADDDATA.NOR
                Me.DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = ADDDATA.NOR
                Me.DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now(), "yyyy/MM/dd")
                Me.DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
                'يتم تلقائيا كتابة مركز التكلفة من طريقة عرض المواقع وذلك اذا كان قد قام بتسجيل الدخول من خلال احد المواقع بواسطة مستخدم ليس له صلاحية مركز التكلفة العام
                If CostCenterPosID <> "0" Then
                    Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                    Me.DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                End If
                ' Two Tabs move focus past the cells just filled.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            ElseIf e.ColumnIndex = Me.DGVINVOICE.Columns("BtnAddCoC").Index.ToString Then
                Dim ADDDATA As New FrmSearchData
                ADDDATA.Frm = "1"
                ADDDATA.ShowDialog()
                Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = ADDDATA.NOR
                Me.DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = Me.DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                ' Refreshes the combo display for all rows, not only the current one.
                FillData()
                SendKeys.Send("{Tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the ID columns in step with the combo columns and recalculates tax. The combo branches
    ''' scan all rows rather than only the edited one. SUMTotal runs after every change, even when
    ''' the Try fails.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            ' Choosing an account also applies the position cost center and, if the date is empty,
            ' today's date.
            If e.ColumnIndex = Me.DGVINVOICE.Columns("AccNameTo").Index.ToString Then
                For Each Row As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                    If Not Row.IsNewRow Then
                        If Not IsDBNull(Row.Cells("AccNameTo").Value) Then
                            If Row.Cells("AccNameTo").Value.ToString <> "" Then
                                ' A pick in the list can leave the name it shows in the cell; AccTo takes the account
                                ' number that name stands for.
                                Row.Cells("AccTo").Value = Clsmain.ValueOfName(AccNameTo, Row.Cells("AccNameTo").Value)
                                'يتم تلقائيا كتابة مركز التكلفة من طريقة عرض المواقع وذلك اذا كان قد قام بتسجيل الدخول من خلال احد المواقع بواسطة مستخدم ليس له صلاحية مركز التكلفة العام
                                If CostCenterPosID <> "0" Then
                                    Row.Cells("CostCenterID").Value = CostCenterPosID
                                    Row.Cells("CmbCostCenter").Value = Row.Cells("CostCenterID").Value
                                End If
                                If Row.Cells("DateGr").Value.ToString = "" Then
                                    Row.Cells("DateGr").Value = Format(Now(), "yyyy/MM/dd")
                                End If
                            End If
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = Me.DGVINVOICE.Columns("CmbCostCenter").Index.ToString Then
                For Each Row As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                    If Not Row.IsNewRow Then
                        If Not IsDBNull(Row.Cells("CmbCostCenter").Value) Then
                            If Row.Cells("CmbCostCenter").Value.ToString <> "" Then
                                ' A pick in the list can leave the cost center's name in the cell; CostCenterID takes its number.
                                Row.Cells("CostCenterID").Value = Clsmain.ValueOfName(CmbCostCenter, Row.Cells("CmbCostCenter").Value)
                            End If
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = Me.DGVINVOICE.Columns("Amount").Index.ToString Or e.ColumnIndex = Me.DGVINVOICE.Columns("PerTaxExp").Index.ToString Then
                ' A negative percent is reset to 0, which fires this handler again for the same
                ' row.
                If Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value) < 0 Then
                    DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = 0
                End If
                ' Tax is amount times percent, divided by 100 and rounded to two places; for
                ' example, amount 250 at 15 percent gives 37.5.
                Me.DGVINVOICE.CurrentRow.Cells("TaxAmountExp").Value = Math.Round((Val(DGVINVOICE.CurrentRow.Cells("Amount").Value) * Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value)) * 0.01, 2)
                If Val(DGVINVOICE.CurrentRow.Cells("Amount").Value) > 0 Then
                    ' The tax number comes from TreeAccount for the row's expense account (AccID),
                    ' not for the beneficiary in AccTo.
                    Me.DGVINVOICE.CurrentRow.Cells("TaxNo").Value = Clsmain.GetEnter4("TreeAccount", "TaxNo", "AccID", DGVINVOICE.CurrentRow.Cells("AccID").Value)
                End If
            End If
        Catch ex As Exception
        End Try
        SUMTotal()
    End Sub
    ''' <summary>
    ''' Renumbers the S column 1, 2, 3 … across all non-new rows each time rows are added, so
    ''' numbering follows the current grid order.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim xc As Integer = 1
            For Each Row As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Row.Cells("S").Value = xc
                    xc = xc + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Replace-all save. Opening the connection and starting the transaction happen before the Try,
    ''' so a failure there is not caught here.
    ''' </summary>
    Public Sub SaveRecord()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim Tra As SqlClient.SqlTransaction
        Tra = cn.BeginTransaction()
        cmd.Transaction = Tra
        cmd.CommandType = CommandType.Text
        Try
            ' Deletes every TypeFrm 12 row for this InvoiceID, filtered by neither branch nor
            ' financial year, before re-inserting the grid's rows.
            cmd.CommandText = "Delete From ExpensesPurchase_Sales where TypeFrm=12 and InvoiceID=@InvoiceID"
            cmd.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            Dim IntRecordDetails As Integer = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            ' The parameters are added once and reused for each row; the numeric indexes below
            ' depend on the order of these Add calls.
            cmd.CommandText = "Insert Into ExpensesPurchase_Sales ([AccIDExp],[Amount],[InvoiceID],[BranchID],[UserID],[TypeExp],[TypeFrm],[AccID],[Notes],[FinancialID],[DateGr],[DateHi],[PerTaxExp],[TaxAmountExp],[TaxNo],[CostCenterID]) Values (@AccIDExp,@Amount,@InvoiceID,@BranchID,@UserID,@TypeExp,@TypeFrm,@AccID,@Notes,@FinancialID,@DateGr,@DateHi,@PerTaxExp,@TaxAmountExp,@TaxNo,@CostCenterID)"
            cmd.Parameters.Add("@AccIDExp", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Amount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeExp", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeFrm", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FinancialID", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each Row As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    ' Only rows with a positive amount and a beneficiary account are written, so
                    ' zeroed rows disappear from the table.
                    If Val(Row.Cells("Amount").Value.ToString) > 0 Then
                        If Row.Cells("AccTo").Value.ToString <> "" Then
                            ' AccIDExp is the grid's expense account and AccID is the beneficiary
                            ' from AccTo; TypeExp is fixed at 0 and TypeFrm at 12.
                            cmd.Parameters(0).Value = Row.Cells("AccID").Value.ToString
                            cmd.Parameters(1).Value = Val(Row.Cells("Amount").Value.ToString)
                            cmd.Parameters(2).Value = TxtID.Text
                            cmd.Parameters(3).Value = BranchID
                            cmd.Parameters(4).Value = UserLoginID
                            cmd.Parameters(5).Value = 0
                            cmd.Parameters(6).Value = 12
                            cmd.Parameters(7).Value = Row.Cells("AccTo").Value.ToString
                            cmd.Parameters(8).Value = Row.Cells("Notes").Value.ToString
                            cmd.Parameters(9).Value = FinancialID
                            cmd.Parameters(10).Value = Row.Cells("DateGr").Value.ToString
                            ' CalnderID 0 sends the Gregorian date through ConvertDateCalendarH;
                            ' any other value uses ConvertDateCalendarG. The result fills DateHi.
                            If CalnderID = 0 Then
                                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(cmd.Parameters(10).Value)
                            Else
                                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(cmd.Parameters(10).Value)
                            End If
                            cmd.Parameters(12).Value = Val(Row.Cells("PerTaxExp").Value.ToString)
                            cmd.Parameters(13).Value = Val(Row.Cells("TaxAmountExp").Value.ToString)
                            cmd.Parameters(14).Value = Row.Cells("TaxNo").Value.ToString
                            cmd.Parameters(15).Value = Val(Row.Cells("CostCenterID").Value.ToString)
                            ' IntRecordDetails keeps only the last count. After the delete it
                            ' holds the deleted count, and after each insert it holds 1.
                            IntRecordDetails = cmd.ExecuteNonQuery
                        End If
                    End If
                End If
            Next
            Tra.Commit()
            ' The post-save steps run whenever the last statement affected rows. If the delete
            ' removed 3 rows and nothing was inserted, the value is 3 and posting and logging
            ' still run. If nothing was deleted or inserted, the form stays open with nothing
            ' posted.
            If IntRecordDetails > 0 Then
                ' When auto-posting is on for type 18, the entry is posted with the new total.
                ' Otherwise it is re-posted only when an entry already exists in
                ' ViewMovementsEntry for this document.
                If Clsmain.GetPostDoc("18") = True Then
                    Clsmain.ValdationPostDoc(18, TxtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 18).ToString <> "" Then
                        Clsmain.ValdationPostDoc(18, TxtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                    End If
                End If
                ' A before-edit total of zero writes the add log; otherwise the edit log records
                ' the before and after totals and row counts.
                If Val(Clsmain.GetDisNo(AmountBefer)) = 0 Then
                    Call Clsmain.SaveAllTransfer("إضافة مصروفات المشتريات", 52, 0, TxtInvoiceNo.Text, BranchID)
                Else
                    Call Clsmain.SaveAllTransferDoc("تعديل مصروفات المشتريات", 52, 0, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotals.Text), RecordBefer, DGVINVOICE.Rows.Count, "", "")
                End If
                Beep()
                Me.Close()
            End If
        Catch ex As Exception
            ' After Commit the transaction has no connection, so an error from posting or logging
            ' is only shown and is not rolled back.
            If Tra.Connection IsNot Nothing Then Tra.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Adds Amount and TaxAmountExp over all rows, including the empty new row, which counts as 0,
    ''' then rounds to two places and formats with GetDis. For example, rows of 100 + 15 and 50 +
    ''' 7.5 give 172.5.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(Row.Cells("Amount").Value) + Val(Row.Cells("TaxAmountExp").Value) + Val(TxtTotals.Text)
        Next
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
    End Sub
    ''' <summary>
    ''' With a handler attached, the grid shows no default error dialog, so bad cell values, such as
    ''' an ID missing from a combo list, pass silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Deletes this invoice's expense rows and its journal link inside one transaction, then
    ''' refreshes the entry totals, logs the deletion and reloads the grid. A non-numeric TxtID
    ''' makes CInt throw inside the Try, which rolls the transaction back.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim Tra As SqlClient.SqlTransaction
        Tra = cn.BeginTransaction()
        cmd.Transaction = Tra
        Try
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            ' Unlike the delete in SaveRecord, this one is limited to the current branch and
            ' financial year.
            cmd.CommandText = "Delete from ExpensesPurchase_Sales where BranchID=@BranchID  and FinancialID= @FinancialID and InvoiceID=@InvoiceCode  and TypeFrm=12"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = CInt(Me.TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim IntDelete As Integer
            IntDelete = cmd.ExecuteNonQuery()
            ' Looks for the journal entry (MoveID) created for this document as type 18; an empty
            ' result skips both stored procedures.
            Dim GaidNo As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 18).ToString
            If GaidNo <> "" Then
                ' When GetCountGaid returns "0", the whole entry is dropped with Delete_MoveGaid;
                ' otherwise Delete_MoveGaidDetail removes only the lines for this document number
                ' and type.
                If Clsmain.GetCountGaid(GaidNo, BranchID, FinancialID, TxtInvoiceNo.Text, 18) = "0" Then
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(GaidNo)
                    IntDelete = cmd.ExecuteNonQuery()
                Else
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(GaidNo)
                    cmd.Parameters(1).Value = TxtInvoiceNo.Text
                    cmd.Parameters(2).Value = 18
                    IntDelete = cmd.ExecuteNonQuery()
                End If
            End If
            Tra.Commit()
            ' Runs after Commit, outside the transaction, and is called even when GaidNo is empty.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(GaidNo)
            ' الحذف في حركة القيود التفصيلية
            Clsmain.SaveAllTransferDoc("حذف مصروفات المشتريات", 52, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotals.Text), 0, Me.DGVINVOICE.Rows.Count, 0, "", "")
            Beep()
            LoadDisplayMainAccountExpress()
        Catch ex As Exception
            If Tra.Connection IsNot Nothing Then Tra.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Requires a resolved TxtID and a Yes answer, with No as the default button. Users without
    ''' permission 581 must also pass the PIN form, where a result of P = 0 cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If Me.TxtID.Text <> "" Then
            Dim msg As String
            msg = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
                '============================================== Permissions ==============================================
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    'No Permissions To Change Added Some Permissions In This Form For This User...581
                    Dim FrmPassword As New Classes.FrmConfimPasswordPIN
                    FrmPassword.ShowDialog()
                    If FrmPassword.P = 0 Then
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
    ''' <summary>
    ''' PermissionString is loaded here, so the permission 342 check in PostGaid during Load used
    ''' whatever value it held beforehand.
    ''' </summary>
    Private Sub FrmExpPurchases_Sales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Shown runs after Load, so these two settings replace any Enabled state that PostGaid
        ' set, and PostGaid then runs again on top of them.
        SetThisFormPermissions()
        PostGaid(UserLoginID)
        TxtInvoiceNo.Focus()
        ' Runs after binding so that saved IDs show as names in the combos.
        FillData()
        'عدم رؤية  ولاتسمح بتعديل مركز التكلفة من طريقة عرض المواقع وذلك اذا كان قد قام بتسجيل الدخول من خلال احد المواقع بواسطة مستخدم ليس له صلاحية مركز التكلفة العام
        If CostCenterPosID <> "0" Then
            ' Users logged in through a position have their cost center fixed: the combo is
            ' read-only and the picker button is hidden.
            DGVINVOICE.Columns("CmbCostCenter").ReadOnly = True
            DGVINVOICE.Columns("BtnAddCoC").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Permission 307 enables saving and 308 enables deleting; PostGaid can disable both afterwards
    ''' for posted invoices.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim ClsPermissionsfr As New Classes.ClsPermissions

        BtnSave.Enabled = ClsPermissionsfr.HasPermission(PermissionString, 307) 'حفظ القيد
        BtnDelete.Enabled = ClsPermissionsfr.HasPermission(PermissionString, 308) 'حذف القيد

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
End Class
