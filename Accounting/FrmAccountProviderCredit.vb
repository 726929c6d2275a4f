Imports Accounting.ModAccounting
Imports System.Data.SqlClient


Public Class FrmAccountProviderCredit
    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet    ' To save info in gridview.
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""

    ''' <summary>
    ''' On load, ordering starts at index 1 (CurBal descending) and the balance filter at index 2;
    ''' setting CmbBalance fires its SelectedIndexChanged, which resets TxtBalance to 0, so the
    ''' first search hides accounts whose rounded balance is exactly zero.
    ''' </summary>
    Private Sub FrmAccountProviderCredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call FillComboBoxes()
        CmbBranchName.SelectedValue = CInt(BranchID)
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2
        CmbType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Colours only the CurBal cell: a positive balance gets a light red background, a negative one
    ''' light yellow, and zero keeps the default colour. Any exception, such as a comparison that
    ''' fails, is swallowed so painting carries on.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog with code "27". A returned NOR of "0" means
    ''' nothing was picked, so the current selection is kept.
    ''' </summary>
    Private Sub CmbProviderGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderGroup.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "27"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbProviderGroup.SelectedValue = CInt(Val(Fr.NOR))
                End If
                CmbProviderGroup.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup as the group box but with search code "16". The result is converted to an
    ''' integer before selecting it.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "16"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(Fr.NOR))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Search code "21" returns the account ID, which is assigned as the raw string without
    ''' conversion, matching the string "0" this box uses for no selection.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "21"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = Fr.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' All four lookups are filled through the same DataSet, and each combo is set to 0 (the
    ''' customer box to "0"); FillGridSearch and the SQL builders read that value as "no filter".
    ''' The customer list offers only accounts linked to ProviderCustomers rows with FrmValueCust=1,
    ''' the same set the grid query is limited to.
    ''' </summary>
    Sub FillComboBoxes()
        Dim q As String
        Dim Ds As New DataSet
        q = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, q, "1")
        CmbBranchName.SelectedValue = 0
        q = "SELECT CityID,CityNameArb,CityNameEng  FROM Cities"
        Clsmain.filldataset(CmbCity, Ds, q, "1")
        CmbCity.SelectedValue = 0
        q = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=1)"
        Clsmain.filldataset(CmbNameCustomers, Ds, q, "1")
        CmbNameCustomers.SelectedValue = "0"
        q = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, Ds, q, "1")
        CmbProviderGroup.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Codes 380, 87 and 88 are checked against the user's PermissionString, which must already be
    ''' loaded (see the Shown handler). BtnShow.Enabled and BtnPrint.Enabled also gate the F7 and F4
    ''' shortcuts in ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim x_frm As New Classes.ClsPermissions
        CmbBranchName.Enabled = x_frm.HasPermission(PermissionString, 380)
        BtnShow.Enabled = x_frm.HasPermission(PermissionString, 87)
        BtnPrint.Enabled = x_frm.HasPermission(PermissionString, 88)
    End Sub
    ''' <summary>
    ''' Builds one SQL query with a correlated subquery per column, fills Tb, drops rows that fail
    ''' the balance filter, spreads payments over the aging buckets, masks restricted accounts, and
    ''' then appends the separator and totals rows. The wait form is shown first, and DoEvents lets
    ''' it paint before the blocking query runs.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frmPW As New Classes.FrmPleaseWait
        frmPW.Show()
        Application.DoEvents()
        Try
            Dim w As String = ""
            Dim f As String = ""
            ' f picks the account-name column for the UI language. It is used both as the selected
            ' name and as the sort column for order option 0.
            If currentLanguage = "ar-Sa" Then
                f = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                f = " AccNameEng"
            End If
            If CmbCity.SelectedValue = "0" Then
            Else
                w += " And CityID = '" & CmbCity.SelectedValue & "'"
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                w += "  And AccID = '" & CmbNameCustomers.SelectedValue & "'"
            End If
            ' Type index 0 means all types; any other index maps to PCType = index - 1, so index 1
            ' filters PCType '0' and index 2 filters '1'.
            If CmbType.SelectedIndex <> 0 Then
                w += "  And PCType = '" & CmbType.SelectedIndex - 1 & "'"
            End If
            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                w += "  And GroupNo = '" & CmbProviderGroup.SelectedValue & "'"
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                w += "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            ' Every filter is placed inside the ProviderCustomers subquery, so city, type, group
            ' and branch restrict which accounts appear, not which rows are summed.
            w = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=1 " & w & ") "

            ' The ORDER BY is appended after the closing parenthesis, so it sorts the outer
            ' TreeAccount query. The totals rows are added afterwards and therefore always stay at
            ' the bottom.
            If DUOrder.SelectedIndex = 0 Then
                w = w + " Order By " & f
            ElseIf DUOrder.SelectedIndex = 1 Then
                w += " ORDER BY CurBal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                w += " Order By CurBal ASC"

            ElseIf DUOrder.SelectedIndex = 3 Then
                w += " Order By AccID"

            End If
            ' Each computed column is a correlated subquery on TreeAccount.AccID. CurBal is the
            ' opening balance (SDC) plus debit-minus-credit movements up to DTTo (BDC). The Age
            ' columns hold negated credits per month window from AgeAdd, and PayAmount holds
            ' negated debits up to DTTo, so for positive entries these columns are zero or
            ' negative.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & f & " as AccName," & GetBalance("SDC") & " as OpeningBalance," & AgeAdd(0, CDate(DTTo.Text)) & " as Age30," & AgeAdd(1, CDate(DTTo.Text)) & " as Age60 ," & AgeAdd(2, CDate(DTTo.Text)) & " as Age90," & AgeAdd(3, CDate(DTTo.Text)) & " as Age120," & AgeAdd(4, CDate(DTTo.Text)) & " as Age121," & GetBalance("SDC") & "+" & GetBalance("BDC") & " as CurBal,isnull(" & GetPaymentData("Am") & ",0) as LastAmount," & GetPaymentData("Da") & " as DocDate," & GetPaymentData("No") & " as DocNo," & AgeAdd("All", CDate(DTTo.Text)) & " as PayAmount from TreeAccount  where " & w & "", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Tb is cleared before filling so a repeated search replaces the previous rows and the
            ' earlier separator and totals rows instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDebitOrCredit")

            ' CmbBalance picks which rows to keep against TxtBalance, comparing the balance
            ' rounded to 2 places: 1 keeps equal, 2 keeps not equal, 3 keeps greater, 4 keeps
            ' greater-or-equal, 5 keeps less, 6 keeps less-or-equal, and 0 keeps all. Rows loaded
            ' by Fill are Unchanged, so Delete only marks them and the loop indexes stay valid;
            ' AcceptChanges then removes the marked rows.
            Dim y2 As Integer
            If CmbBalance.SelectedIndex = 1 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) = Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next y2
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Not (Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) = Val(TxtBalance.Text)) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) > Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) >= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) < Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For y2 = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y2).Item("CurBal")), 2) <= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(y2).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            End If
            ' Applies the account's debits (PayAmount) to its credits, oldest first: opening
            ' balance, then Age121, 120, 90 and 60, with whatever is left taken off Age30. Both
            ' sides are negative, so "PayAmount <= bucket" means the payment covers the bucket.
            Dim y As Integer
            For y = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1

                ' Example: OpeningBalance -50 and PayAmount -300. Since -50 <= -300 is false,
                ' PayAmount becomes -300 - (-50) = -250 and OpeningBalance becomes 0.
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance") = 0
                End If

                ' Continuing the example with Age121 = -100: -250 <= -100, so PayAmount becomes
                ' -150 and Age121 is cleared. If Age120 were then -200, -150 <= -200 fails, Age120
                ' becomes -50 and PayAmount becomes 0, leaving the newer buckets untouched.
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0
                End If


                If Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0
                End If

                ' Any remainder not used by the older buckets is taken off Age30 without a
                ' comparison. PayAmount is then zeroed, so it is never totalled or shown as a
                ' balance.
                Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age30") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age30")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount")), 2)
                Tb.Tables("ViewDebitOrCredit").Rows(y).Item("PayAmount") = 0

                ' When GetBalanceAcc returns true for this account under the user's
                ' PermissionStringAcc, its balance and aging figures are blanked. LastAmount,
                ' DocDate and DocNo are left as they are, and the blank cells count as nothing in
                ' the Sum totals.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewDebitOrCredit").Rows(y).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("OpeningBalance") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age30") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age60") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age90") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age120") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("Age121") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(y).Item("CurBal") = DBNull.Value
                End If

            Next y
            DGVINVOICE.DataSource = Tb.Tables("ViewDebitOrCredit")

            ' The totals are added after binding because the bound table itself receives the new
            ' rows. MoveRow then puts the current cell on the last row, which is the totals row.
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether the search succeeded or failed, and the wait form is closed only after it
        ' returns.
        Call Clsmain.DBOperation()
        frmPW.Close()
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a value. "SDC" gives the opening debit minus opening credit for the
    ''' financial year, and "BDC" gives posted debit minus credit up to DTTo. Both are wrapped in
    ''' isnull(...,0), so an account with no rows yields 0 instead of NULL; any other code returns
    ''' Nothing.
    ''' </summary>
    Function GetBalance(ByVal T As String)
        Dim w As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            w += "  And BranchID=" & CmbBranchName.SelectedValue & ""
        End If
        If T = "SDC" Then
            Return "" & "isnull(" & "(select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & w & ")" & ",0)"
        ElseIf T = "BDC" Then
            Return "" & "isnull(" & "(Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<='" & DTTo.Text & "' " & w & ")" & ",0)"
        End If
    End Function
    ''' <summary>
    ''' Any exception is swallowed, because setting CurrentCell can fail when the AccID column is
    ''' missing or hidden.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = Me.DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Finds the latest matching voucher up to DTTo (FrmValueVoucher=0, Done='True') addressed to
    ''' the account. "Am" sums amounts grouped by DateGr and DateVoucher and takes the newest group,
    ''' so several vouchers on that same date pair are added together. "Da" and "No" return that
    ''' voucher's date and code, and each subquery yields NULL when none exists.
    ''' </summary>
    Function GetPaymentData(ByVal Type As String)
        Dim w As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            w += " and BranchID =" & CmbBranchName.SelectedValue & ""
        End If
        If Type = "Am" Then
            Return "(Select Top (1) Sum(VoucherAmount)  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<='" & DTTo.Text & "' " & w & " Group By DateGr,DateVoucher Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "Da" Then
            Return "(Select Top (1) DateGr  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<='" & DTTo.Text & "' " & w & " Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "No" Then
            Return "(Select Top (1) VoucherCode  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<='" & DTTo.Text & "' " & w & " Order By DateGr Desc ,DateVoucher Desc)"
        End If
    End Function
    ''' <summary>
    ''' Returns SQL for one aging column. Windows count back from DT in calendar months, each open
    ''' at the older end and closed at the newer: "0" is (DT-1 month, DT], "1" is (DT-2, DT-1], "2"
    ''' is (DT-3, DT-2], "3" is (DT-4, DT-3], and "4" is everything up to DT-4 months. Only postings
    ''' in the current financial year whose header is Done count.
    ''' </summary>
    Function AgeAdd(ByVal DayCount As String, ByVal DT As DateTime)
        Dim w As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            w += " and BranchID =" & CmbBranchName.SelectedValue & ""
        End If
        Dim datnow, datbef As String
        datnow = "" : datbef = ""
        ' The dates are formatted as yyyy/MM/dd so the string comparison with DateGr in SQL
        ' follows the calendar order.
        If DayCount = "0" Then     'days 0-30
            datbef = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            datnow = Format(DT, "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr > '" & datbef & "' AND DateGr<= '" & datnow & "')"
        ElseIf DayCount = "1" Then
            datbef = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            datnow = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr > '" & datbef & "' AND DateGr<= '" & datnow & "')"
        ElseIf DayCount = "2" Then
            datbef = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            datnow = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr > '" & datbef & "' AND DateGr<= '" & datnow & "')"
        ElseIf DayCount = "3" Then
            datbef = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            datnow = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr > '" & datbef & "' AND DateGr<= '" & datnow & "')"
        ElseIf DayCount = "4" Then
            ' The older bound is computed the same way as in case "3", but only datbef is used
            ' below, giving an open-ended range that starts right where the "3" window ends, with
            ' no overlap.
            datbef = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            datnow = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            Return "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr <= '" & datbef & "')"
        ElseIf DayCount = "All" Then

            ' "All" sums negated debits up to DTTo as typed in the box, not reformatted.
            ' FillGridSearch then spreads this sum over the buckets.
            Return "(SELECT  isnull(SUM(0-DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & w & " And Done='True') and DateGr <= '" & DTTo.Text & "')"
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Uses DataTable.Compute over the named column, which skips DBNull cells. If Compute throws,
    ''' for example when the table is missing, the total is 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row of "=" marks and then a totals row. The separator's amounts are 0, so
    ''' summing after it is added leaves the totals unchanged. The separator's AccName text is also
    ''' the marker where RowsAdded stops numbering. Errors are ignored, so a failed add leaves the
    ''' grid without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Dim dr As DataRow

        Try
            dr = Tb.Tables("ViewDebitOrCredit").NewRow
            dr.Item("AccName") = "===================="
            dr.Item("AccID") = "======"
            dr.Item("OpeningBalance") = 0
            dr.Item("Age30") = 0
            dr.Item("Age60") = 0
            dr.Item("Age90") = 0
            dr.Item("Age120") = 0
            dr.Item("Age121") = 0
            dr.Item("CurBal") = 0
            dr.Item("LastAmount") = 0
            Tb.Tables("ViewDebitOrCredit").Rows.Add(dr)
            dr = Tb.Tables("ViewDebitOrCredit").NewRow
            dr.Item("AccName") = Clsmain.GetMsg("TotalN")
            dr.Item("AccID") = ""
            dr.Item("CurBal") = SumTotal("CurBal")
            dr.Item("Age30") = SumTotal("Age30")
            dr.Item("Age60") = SumTotal("Age60")
            dr.Item("Age90") = SumTotal("Age90")
            dr.Item("Age120") = SumTotal("Age120")
            dr.Item("Age121") = SumTotal("Age121")
            dr.Item("OpeningBalance") = SumTotal("OpeningBalance")
            dr.Item("LastAmount") = SumTotal("LastAmount")
            Tb.Tables("ViewDebitOrCredit").Rows.Add(dr)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' F7 and F4 run the search and print only when their buttons are enabled, so the shortcuts
    ''' obey the same permissions. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        '********************************************************

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            Else
            End If
        End If
        '********************************************************
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If

        '********************************************************
        If keyData = Keys.Escape Then
            Close()
        End If

    End Function

    ''' <summary>
    ''' Opens the account statement for the double-clicked row's AccID and the selected branch, as a
    ''' child of the same MDI parent. On the separator or totals row the passed AccID is "======" or
    ''' empty.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Fr As New FrmReportOfStatmentAccount
        Fr.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        Fr.BrID = CmbBranchName.SelectedValue
        Fr.CoID = 0
        Fr.MdiParent = Me.MdiParent
        Fr.Show()
    End Sub

    ''' <summary>
    ''' Grid data errors are swallowed here so the grid shows no error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file is chosen by language and receives the whole Tb, including the separator and
    ''' totals rows. It reflects the last search, not the current filter settings.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Path As String = ""
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath() & "\CreditOrDebitAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath() & "\CreditOrDebitAccountEng.rpt"
            End If
            Dim X As New Reports.ClsReport
            X.SetvaluesForReport("", Tb, Path, "ViewDebitOrCredit")
            Dim Fr As New Reports.FrmMainReport
            Fr.GetValue3(3, DTTo.Text, CmbCity.Text)
            Fr.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The permission strings are loaded for the logged-in user and the branch chosen on Load, and
    ''' they must be set before SetThisFormPermissions reads them.
    ''' </summary>
    Private Sub FrmAccountProviderCredit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        ' DTTo starts empty, and the search fails without a date, so the first fill waits for one.
        If BtnShow.Enabled And IsDate(DTTo.Text) Then
            Call FillGridSearch()
        End If
    End Sub
    ''' <summary>
    ''' Renumbers the Sr column from 1 over all data rows whenever rows are added, and stops at the
    ''' separator row so the separator and totals stay unnumbered. Rows with an empty AccName raise
    ''' an exception in ToString, which ends numbering quietly.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.IsNewRow Then Continue For
                If row.Cells.Item("AccName").Value.ToString = "====================" Then
                    Exit For
                End If
                row.Cells("Sr").Value = rowNumber
                rowNumber = rowNumber + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lets through only digits (ASCII 48–57), the decimal point (46) and backspace (8). Pasted
    ''' text is not checked, and Val reads any non-numeric text as far as it can.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Index 0 means no balance filter, so the box is disabled. Every change resets the value to 0.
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

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Shows or hides the last-payment columns. They exist only after the first search has bound
    ''' the grid; before that the column lookup fails.
    ''' </summary>
    Private Sub ChKShowPay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChKShowPay.CheckedChanged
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


End Class
