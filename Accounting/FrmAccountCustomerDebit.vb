Imports System.Data.SqlClient
Public Class FrmAccountCustomerDebit
    ''' <summary>
    ''' Shared helper object that fills the combo boxes, runs the permission lookups and the balance
    ''' check, loads captions and is called after every search.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' The one DataSet behind the grid and the printed report. FillGridSearch refills its
    ''' "ViewDebitOrCredit" table, and ADDTotal and SumTotal read that same table afterwards.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every search, because the SELECT text changes with the chosen filters, sort order
    ''' and date.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' FillComboBoxes must run first so that the branch list holds BranchID before it is selected.
    ''' DUOrder index 1 sorts by CurBal descending. CmbBalance index 2, with TxtBalance at 0, drops
    ''' every account whose rounded balance is exactly 0.
    ''' </summary>
    Private Sub FrmAccountCustomerDebit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillComboBoxes()
        CmbBranchName.SelectedValue = CInt(BranchID)
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2

    End Sub

    ''' <summary>
    ''' Colours only the CurBal cell: positive balances get a pink background and negative ones a
    ''' yellow background. Any error while comparing the value, such as a DBNull left in a blanked
    ''' row, is swallowed, so the cell keeps its default colour.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp

        On Error Resume Next

        ' Keys.ControlKey is 17. The Or matches only when the released key code has no bits
        ' outside 17, so releasing Ctrl (17) or Shift (16, and 16 Or 17 = 17) opens the search
        ' dialog, while a letter key such as A (65 Or 17 = 81) does not.
        Select Case e.KeyCode Or Keys.ControlKey
            Case Keys.ControlKey
                Dim Fm2 As New BasicData.FrmSearchData
                Fm2.Frm = "26"
                Fm2.ShowDialog()
                ' A NOR of "0" means the dialog returned no choice, so the current selection stays
                ' as it was.
                If Fm2.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = CInt(Val(Fm2.NOR))
                Else
                End If
        End Select
    End Sub

    Private Sub CmbCustomerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        On Error Resume Next

        Select Case e.KeyCode Or Keys.ControlKey
            Case Keys.ControlKey
                Dim Fm2 As New BasicData.FrmSearchData
                Fm2.Frm = "19"
                Fm2.ShowDialog()
                If Fm2.NOR <> "0" Then
                    CmbCustomerGroup.SelectedValue = CInt(Val(Fm2.NOR))
                Else
                End If
                ' Focus goes back to the combo after the modal dialog closes.
                CmbCustomerGroup.Focus()
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode Or Keys.ControlKey
            Case Keys.ControlKey
                Dim Fm2 As New BasicData.FrmSearchData
                Fm2.Frm = "16"
                Fm2.ShowDialog()
                If Fm2.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(Fm2.NOR))
                Else
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, the picked value is assigned as a string. Customer account IDs are
    ''' compared as strings elsewhere, for example against "0" below.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next

        Select Case e.KeyCode Or Keys.ControlKey
            Case Keys.ControlKey
                Dim Fm2 As New BasicData.FrmSearchData
                Fm2.Frm = "21"
                Fm2.ShowDialog()
                If Fm2.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = Fm2.NOR
                Else
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Every combo gets a value of 0, which FillGridSearch reads as "no filter" for that field. All
    ''' four fills share one DataSet. Customers are limited to TreeAccount rows that appear in
    ''' ProviderCustomers with FrmValueCust=0, which is the same condition the search query uses.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim Str As String
        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, Str, "1")
        CmbBranchName.SelectedValue = 0
        Str = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Clsmain.filldataset(CmbCity, Ds, Str, "1")
        CmbCity.SelectedValue = 0
        Str = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=0)"
        Clsmain.filldataset(CmbNameCustomers, Ds, Str, "1")
        CmbNameCustomers.SelectedValue = "0"
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
        Clsmain.filldataset(CmbCustomerGroup, Ds, Str, "1")
        CmbCustomerGroup.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Each control is enabled only when PermissionString grants the matching permission number.
    ''' ProcessCmdKey checks the Enabled state of BtnShow and BtnPrint, so the F7 and F4 shortcuts
    ''' follow these same rights.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim objPer As New Classes.ClsPermissions

        CmbBranchName.Enabled = objPer.HasPermission(PermissionString, 379)
        BtnShow.Enabled = objPer.HasPermission(PermissionString, 262)
        BtnPrint.Enabled = objPer.HasPermission(PermissionString, 263)

    End Sub

    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the long query. An error inside is
    ''' shown, and DBOperation and fr.Close run either way because they are outside the Try.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim fr As New Classes.FrmPleaseWait
        fr.Show()
        Application.DoEvents()
        Dim I, J, K, L, MCount, mCount121 As Integer

        Try
            Dim Where, ord As String
            Dim Prms As New List(Of SqlParameter)
            Where = ""
            ord = ""
            ' ord holds the account-name column for the current language. It becomes the AccName
            ' column in the SELECT and is also the sort key when DUOrder index 0 is chosen.
            If currentLanguage = "ar-Sa" Then ord = " AccName" Else If currentLanguage = "en-Us" Then ord = " AccNameEng"

            ' Each non-zero filter adds a condition on ProviderCustomers columns. The conditions
            ' end up inside the AccID IN (...) subquery built below, not on TreeAccount.
            If CmbCity.SelectedValue = "0" Then
            Else
                Where = Where & " And CityID = @CityID"
                Prms.Add(New SqlParameter("@CityID", CStr(CmbCity.SelectedValue)))
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                Where = Where & "  And AccID = @AccID"
                Prms.Add(New SqlParameter("@AccID", CStr(CmbNameCustomers.SelectedValue)))
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                Where = Where & "  And SalemanID = @SalemanID"
                Prms.Add(New SqlParameter("@SalemanID", CStr(CmbNameSalesman.SelectedValue)))
            End If
            If CmbCustomerGroup.SelectedValue = "0" Then
            Else
                Where = Where & "  And GroupNo = @GroupNo"
                Prms.Add(New SqlParameter("@GroupNo", CStr(CmbCustomerGroup.SelectedValue)))
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Where = Where & "  And BranchID=@BranchID"
                ' @BranchID is added under the same "not 0" test that GetBalance, GetPaymentData
                ' and AgeAdd use before they add their BranchID clause. A parameter therefore
                ' exists whenever the SQL refers to it.
                Prms.Add(New SqlParameter("@BranchID", CmbBranchName.SelectedValue))
            End If
            ' Every fragment returned by GetBalance, GetPaymentData and AgeAdd("All") refers to
            ' @FinancialID and @DateTo, so both parameters are always supplied.
            Prms.Add(New SqlParameter("@FinancialID", FinancialID))
            Prms.Add(New SqlParameter("@DateTo", DTTo.Text))
            ' The collected filters are wrapped into a single subquery, so TreeAccount rows are
            ' limited to customers that match every chosen filter.
            Where = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=0 " & Where & ") "
            If DUOrder.SelectedIndex = 0 Then
                Where = Where & " Order By " & ord
            ElseIf DUOrder.SelectedIndex = 1 Then
                Where = Where & " ORDER BY CurBal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                Where = Where & " Order By CurBal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                Where = Where & " Order By AccID"
            End If

            ' One row per customer account. Age30 to Age121 are debit totals per age band,
            ' PayAmount is all credits up to DTTo, OpeningBalance is the start balance alone, and
            ' CurBal is the start balance plus the trial-balance movement up to DTTo. The age
            ' bands and payments are settled against each other in the loop further down.
            Ad = New SqlDataAdapter("Select AccID," & ord & " as AccName," & GetBalance("SDC") & " as OpeningBalance," & AgeAdd(0, DTTo.Text) & " as Age30," & AgeAdd(1, DTTo.Text) & " as Age60 ," & AgeAdd(2, DTTo.Text) & " as Age90," & AgeAdd(3, DTTo.Text) & " as Age120," & AgeAdd(4, DTTo.Text) & " as Age121," & GetBalance("SDC") & "+" & GetBalance("BDC") & " as CurBal,isnull(" & GetPaymentData("Am") & ",0) as LastAmount," & GetPaymentData("Da") & " as DocDate," & GetPaymentData("No") & " as DocNo," & AgeAdd("All", DTTo.Text) & " as PayAmount from TreeAccount  where " & Where & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Prms.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated search from stacking new rows on top of the old ones
            ' in the shared DataSet.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDebitOrCredit")

            ' CurBal is rounded to 2 decimals and compared with Val(TxtBalance.Text). Rows are
            ' kept when: index 1, equal; 2, not equal; 3, greater; 4, greater or equal; 5, less;
            ' 6, less or equal. Index 0 applies no filter.
            If CmbBalance.SelectedIndex = 1 Then
                For I = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(I).Item("CurBal")), 2) = Val(TxtBalance.Text) Then
                    Else
                        ' Fill accepts the loaded rows, so Delete only marks a row as deleted and
                        ' the row indexes stay stable during the loop. AcceptChanges after the
                        ' loop is what actually removes the marked rows.
                        Tb.Tables("ViewDebitOrCredit").Rows(I).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For J = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(J).Item("CurBal")), 2) <> Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(J).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(J).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For K = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(K).Item("CurBal")), 2) > Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(K).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(K).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For L = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(L).Item("CurBal")), 2) >= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(L).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(L).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For MCount = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(MCount).Item("CurBal")), 2) < Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(MCount).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(MCount).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For mCount121 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount121).Item("CurBal")), 2) <= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(mCount121).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(mCount121).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            End If
            ' Payments are applied oldest first. They settle OpeningBalance, then Age121, Age120,
            ' Age90 and Age60, and whatever is left comes off Age30. Example: Opening 100, Pay
            ' 250, Age121 50, Age120 80, Age90 40 leaves Opening 0, Age121 0, Age120 0 and Age90
            ' 20, because 250-100-50-80 = 20 and 40-20 = 20; Pay ends at 0.
            For mCount = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance") = 0
                End If

                ' Each band follows the same two-way rule. If the remaining payment covers the
                ' band, the band drops to 0 and the payment shrinks by its amount. Otherwise the
                ' band keeps the difference and the payment becomes 0, so the bands after it are
                ' left unchanged.
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0
                End If

                ' Age30 takes whatever payment is left without a floor. A customer who paid more
                ' than all debits therefore ends with a negative Age30.
                Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age30") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age30")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount")), 2)
                Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("PayAmount") = 0

                ' When GetBalanceAcc returns True for this account under PermissionStringAcc, the
                ' amount columns are emptied, leaving only the ID, name and last-payment columns
                ' visible.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("OpeningBalance") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age30") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age60") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age90") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age120") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("Age121") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(mCount).Item("CurBal") = DBNull.Value
                End If
            Next

            ' Binding comes before ADDTotal. The separator and totals rows are then added to the
            ' bound table, and the grid's RowsAdded handler renumbers the Sr column.
            DGVINVOICE.DataSource = Tb.Tables("ViewDebitOrCredit")
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        fr.Close()
    End Sub

    Function GetBalance(ByVal T As String)
        Dim ST As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            ST = "  And BranchID=@BranchID"
        End If
        If T = "SDC" Then
            Return "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & ST & "),0)"
        ElseIf T = "BDC" Then
            Return "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & ST & "),0)"
        End If
    End Function

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Function GetPaymentData(ByVal Type As String)
        Dim ST As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            ST = " and BranchID =@BranchID"
        End If
        If Type = "Am" Then
            Return "(Select Top (1) Sum(VoucherAmount)  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=@FinancialID and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & ST & " Group By DateGr,DateVoucher  Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "Da" Then
            Return "(Select Top (1) DateGr  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=@FinancialID and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & ST & " Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "No" Then
            Return "(Select Top (1) VoucherCode  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=@FinancialID and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & ST & " Order By DateGr Desc ,DateVoucher Desc)"
        End If
    End Function

    ''' <summary>
    ''' Bands run backward from DT in whole months; each lower bound is excluded and each upper
    ''' bound included. 0 covers DT-1 month to DT, 1 covers DT-2 to DT-1, 2 covers DT-3 to DT-2, and
    ''' 3 covers DT-4 to DT-3. 4 covers everything on or before DT-4 months. "All" sums credits
    ''' instead.
    ''' </summary>
    Function AgeAdd(ByVal DayCount As String, ByVal DT As DateTime)
        Dim ST2 As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            ST2 = " and BranchID =@BranchID"
        End If
        Dim DateFrom, DateTo As String
        DateFrom = ""
        DateTo = ""
        If DayCount = "0" Then
            ' The band dates are written into the SQL as yyyy/MM/dd text literals, not as
            ' parameters. DT comes from DTTo.Text through an implicit conversion to DateTime.
            DateFrom = Format(DateAdd(DateInterval.Month, -1, DT), "yyyy/MM/dd")
            DateTo = Format(DT, "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "1" Then
            DateFrom = Format(DateAdd(DateInterval.Month, -2, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd(DateInterval.Month, -1, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "2" Then
            DateFrom = Format(DateAdd(DateInterval.Month, -3, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd(DateInterval.Month, -2, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "3" Then
            DateFrom = Format(DateAdd(DateInterval.Month, -4, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd(DateInterval.Month, -3, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "4" Then
            ' Only DateFrom is used here. The fragment sums every debit dated on or before DT
            ' minus 4 months, so this band has no lower bound.
            DateFrom = Format(DateAdd(DateInterval.Month, -4, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd(DateInterval.Month, -3, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr <= '" & DateFrom & "')"
        ElseIf DayCount = "All" Then
            ' This is the PayAmount column: all credits on the account up to @DateTo.
            ' FillGridSearch spreads this total across the age bands.
            Return "(SELECT  isnull(SUM(CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID " & ST2 & " And Done='True') and DateGr <= @DateTo)"
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Sums one column of the result table and rounds it to 2 decimals. Compute skips DBNull cells,
    ''' so blanked rows add nothing. Any error, such as a missing table, gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim objSum, obj As Object
        Try
            obj = Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", String.Empty)
            objSum = Math.Round(Val(obj.ToString), 2)
            Return objSum
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a separator row and then a totals row. The separator's amount cells are 0, so they do
    ''' not change the sums computed after it. Its "====================" name is the marker
    ''' RowsAdded uses to stop numbering.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim i As DataRow = Tb.Tables("ViewDebitOrCredit").NewRow

            i.Item("AccName") = "===================="
            i.Item("AccID") = "======"
            i.Item("OpeningBalance") = 0
            i.Item("Age30") = 0
            i.Item("Age60") = 0
            i.Item("Age90") = 0
            i.Item("Age120") = 0
            i.Item("Age121") = 0
            i.Item("CurBal") = 0
            i.Item("LastAmount") = 0

            Tb.Tables("ViewDebitOrCredit").Rows.Add(i)

            ' The totals row is created after the separator is in the table. Its sums therefore
            ' cover only the customer rows left after the balance filter.
            i = Tb.Tables("ViewDebitOrCredit").NewRow

            i.Item("AccName") = Clsmain.GetMsg("TotalN")
            i.Item("AccID") = ""

            i.Item("CurBal") = SumTotal("CurBal")
            i.Item("Age30") = SumTotal("Age30")
            i.Item("Age60") = SumTotal("Age60")
            i.Item("Age90") = SumTotal("Age90")
            i.Item("Age120") = SumTotal("Age120")
            i.Item("Age121") = SumTotal("Age121")
            i.Item("LastAmount") = SumTotal("LastAmount")
            i.Item("OpeningBalance") = SumTotal("OpeningBalance")

            Tb.Tables("ViewDebitOrCredit").Rows.Add(i)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The function never sets a return value, so it returns False and Windows Forms keeps
    ''' processing each key as usual. F7 and F4 run only while their buttons are enabled, which
    ''' keeps the permission rules.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F7
                If BtnShow.Enabled = True Then
                    FillGridSearch()
                Else
                End If
            Case Keys.F4
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else
                End If
            Case Keys.Escape
                Close()
        End Select
    End Function

    ''' <summary>
    ''' Opens the account statement for the selected row's AccID in the same MDI parent, passing the
    ''' current branch selection.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim f As New FrmReportOfStatmentAccount()
        f.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
        f.BrID = CmbBranchName.SelectedValue
        f.CoID = 0
        f.MdiParent = MdiParent
        f.Show()
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for values it cannot display.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try 'nothing
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click

        FillGridSearch()

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file is picked by language. The report receives the whole shared DataSet, which
    ''' includes the separator and totals rows added by ADDTotal, so it prints the last search as
    ''' shown.
    ''' </summary>
    Function BTNPRINTED()
        Dim FrmRpt As Reports.FrmMainReport
        Dim Rpt As Reports.ClsReport
        Dim RptPath As String
        Try
            RptPath = ""
            If currentLanguage = "ar-Sa" Then
                RptPath = Application.StartupPath & "\DebitOrCreditAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptPath = Application.StartupPath & "\DebitOrCreditAccountEng.rpt"
            End If
            Rpt = New Reports.ClsReport
            Rpt.SetvaluesForReport("", Tb, RptPath, "ViewDebitOrCredit")
            FrmRpt = New Reports.FrmMainReport
            FrmRpt.GetValue3(3, DTTo.Text, CmbCity.Text)
            FrmRpt.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub FrmAccountCustomerDebit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbBranchName_SelectionChangeCommitted(sender, e)
        ' Both permission strings are read for the user and the branch chosen in Load. They must
        ' be loaded before SetThisFormPermissions and before any search that calls GetBalanceAcc.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        ' DTTo starts empty, and the search fails without a date, so the first fill waits for one.
        If BtnShow.Enabled And IsDate(DTTo.Text) Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the salesman list for the chosen branch, or for all branches when the branch is 0.
    ''' The selection falls back to 0 ("no filter").
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Dim Str As String
            Dim Ds As New DataSet
            Str = ""
            If CmbBranchName.SelectedValue = "0" Then
                Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
            Else
                Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            Clsmain.filldataset(CmbNameSalesman, Ds, Str, "1")
            CmbNameSalesman.SelectedValue = 0
            ' When a salesman is set in SalesmanPosID, the combo is locked to that salesman, so
            ' every search is limited to that salesman's customers.
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Renumbers Sr from 1 across the whole grid on every add. The loop stops at the separator row,
    ''' so the separator and totals rows stay unnumbered; Sr is filled by this handler rather than
    ''' by the query.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each Rows As DataGridViewRow In DGVINVOICE.Rows
                If Rows.IsNewRow Then Continue For
                If Rows.Cells("AccName").Value.ToString = "====================" Then Exit For
                Rows.Cells("Sr").Value = i
                i += 1
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The filter lets through typed characters only, not pasted text, and it allows more than one
    ''' dot. FillGridSearch reads the box with Val, which stops at the second dot, so "1.2.3" is
    ''' read as 1.2.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57) Then Exit Sub '0 To 9
        If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then Exit Sub ' Backspace And DOT
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Both branches reset the threshold to 0. Index 0 means no balance filter in FillGridSearch,
    ''' so the box is also disabled there.
    ''' </summary>
    Private Sub CmbBalance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBalance.SelectedIndexChanged
        If CmbBalance.SelectedIndex = 0 Then
            TxtBalance.Enabled = False
            TxtBalance.Text = 0
        Else
            TxtBalance.Enabled = True
            TxtBalance.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the last-payment columns (LastAmount, DocDate and DocNo) together. The query
    ''' always returns them whatever this checkbox says.
    ''' </summary>
    Private Sub ChKShowPay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKShowPay.CheckedChanged
        If ChKShowPay.Checked = True Then
            DGVINVOICE.Columns("LastAmount").Visible = True
            DGVINVOICE.Columns("DocDate").Visible = True
            DGVINVOICE.Columns("DocNo").Visible = True
        Else
            DGVINVOICE.Columns("LastAmount").Visible = False
            DGVINVOICE.Columns("DocDate").Visible = False
            DGVINVOICE.Columns("DocNo").Visible = False
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
