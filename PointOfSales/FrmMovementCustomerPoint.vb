''' <summary>
''' Builds a points statement for one customer card and shows it in the grid. FillGridAccountFirst
''' drives each run. It clears the form-level DataSet Tb and seeds table "ItemMovementOnly" with an
''' opening-balance row from CustomersPoints. It then appends point-earning invoices (FrmValue 9)
''' and point returns (FrmValue 10) for the chosen dates, fiscal year and branch, and binds the
''' grid. Next it appends a separator and summary rows, fills in running balances and selects the
''' last row. Tb is shared by the fill steps, the totals and printing, so each run replaces the
''' previous statement, and the Shown event runs it once with the CardNo passed in before the form
''' opened.
''' </summary>
Public Class FrmMovementCustomerPoint

    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds table "ItemMovementOnly", which every fill, total and print step reads or appends to;
    ''' it is cleared at the start of each run.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Set by the caller before showing the form; Load copies it into the card combo so the first
    ''' automatic run uses it.
    ''' </summary>
    Public CardNo As String = ""
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the full statement. It validates the card, builds the opening row, then calls the two
    ''' invoice loaders, the running balance and the row selection in that order. The wait form is
    ''' closed on the early exit and after the Catch, so it never stays open.
    ''' </summary>
    Private Sub FillGridAccountFirst()
        Dim FrmPw As New Classes.FrmPleaseWait
        FrmPw.Show()
        Application.DoEvents()
        Try
            Dim sumsall As String
            Dim CS As String = ""
            ' With no card entered the query would match nothing, so the user is told and no work
            ' is done.
            If CmbSubCardNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectCards"), Clsmain.GetMsg("HeaderRepN"))
                CmbSubCardNo.Focus()
                FrmPw.Close()
                Exit Sub
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                CS = CS & " and  BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            ' The card's opening points are the sum of PoOpenBalance over all its CustomersPoints
            ' rows; Val turns an empty or non-numeric result into 0.
            sumsall = Val(Clsmain.MaxAccount("Select Sum (PoOpenBalance) from CustomersPoints where  PoCustomerCardNo='" & Me.CmbSubCardNo.Text.Replace("'", "''") & "'"))

            ' Returns one row per CustomersPoints record for the card, with literal placeholders
            ' for every other column. This also defines the column layout that the reader loops
            ' and the summary rows fill later. Row 0 becomes the opening line.
            Ad = New SqlClient.SqlDataAdapter("SELECT  '' as InvoiceCode, PoCustomerCardNo as ItemID,'' as BranchName, PoCustomerName as ItemName, '' as InvoiceID, '' as DateGr,N'" & Clsmain.GetMsg("PorBalPoint") & "' as TypeDes,0.00 as NetDetails, 0.00 as QtyIn, 0.00  as QtyOut,0.00 as QtyBalance,0 as FrmValue,0 as BraID FROM CustomersPoints where PoCustomerCardNo=@CardNo", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@CardNo", Me.CmbSubCardNo.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first keeps rows from an earlier run out of the new statement.
            Tb.Clear()
            Ad.Fill(Tb, "ItemMovementOnly")
            ' A zero or positive opening balance goes to QtyIn and a negative one to QtyOut,
            ' keeping its sign. For example, -15 gives QtyOut -15 and QtyBalance -15. If the card
            ' has no CustomersPoints row, Rows(0) throws and the Catch shows the message.
            If Val(sumsall) >= 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0)("QtyIn") = Val(sumsall)
                Tb.Tables("ItemMovementOnly").Rows(0)("QtyOut") = 0
            ElseIf Val(sumsall) < 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0)("QtyIn") = 0
                Tb.Tables("ItemMovementOnly").Rows(0)("QtyOut") = Val(sumsall)
            End If
            ' Leaves the amount cell empty for the opening line.
            Tb.Tables("ItemMovementOnly").Rows(0)("NetDetails") = DBNull.Value
            ' SumTN takes row 0's QtyBalance as the starting point of the running balance, so this
            ' seed must be set before it runs.
            Tb.Tables("ItemMovementOnly").Rows(0)("QtyBalance") = Val(sumsall)

            ' Order matters. Sales rows are appended, then return rows, which also bind the grid
            ' and add the summary rows. SumTN then stops at the separator, so the summary rows
            ' keep their own values. MoveRow needs the bound grid.
            FillGridAccountIn()
            FillGridAccountRe()
            SumTN()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        Clsmain.DBOperation()
        FrmPw.Close()
    End Sub
    ''' <summary>
    ''' Selects the InvoiceID cell of the last grid row, which after a full run is the
    ''' closing-balance summary row; any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("InvoiceID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers grid rows by their zero-based index, so the opening row shows 0 and the first
    ''' invoice 1.
    ''' </summary>
    Sub SerialNo()
        Dim row As DataGridViewRow
        For Each row In Me.DGVINVOICE.Rows
            row.Cells("Sr").Value = row.Index
        Next row
    End Sub
    ''' <summary>
    ''' Walks the table in row order and accumulates QtyIn minus QtyOut onto the previous balance.
    ''' For example, an opening balance of 100, then In 20, then Out 5 gives 120 and then 115.
    ''' Because all returns are appended after all sales, the balance follows that order, not date
    ''' order. It stops at the separator row and blanks its balance.
    ''' </summary>
    Function SumTN()
        Dim SumM As Object = 0
        Dim i As Integer
        For i = 0 To Tb.Tables("ItemMovementOnly").Rows.Count - 1
            If Tb.Tables("ItemMovementOnly").Rows(i)("TypeDes") = "============" Then
                Tb.Tables("ItemMovementOnly").Rows(i)("QtyBalance") = DBNull.Value
                Exit For
            End If
            If i = 0 Then
                SumM = Tb.Tables("ItemMovementOnly").Rows(i)("QtyBalance")
            Else
                SumM = Val(Tb.Tables("ItemMovementOnly").Rows(i)("QtyIn")) - Val(Tb.Tables("ItemMovementOnly").Rows(i)("QtyOut")) + Val(SumM)
                Tb.Tables("ItemMovementOnly").Rows(i)("QtyBalance") = Math.Round(Val((SumM)), 2)
            End If


        Next

        Return SumM
    End Function

    ''' <summary>
    ''' Appends the card's sales invoices (FrmValue 9) in the current FinancialID. Points earned
    ''' (CustPoint) go to QtyIn and points spent on the same invoice (PointAmount) go to QtyOut.
    ''' NetDetails is the invoice net minus tax. Errors are rethrown to FillGridAccountFirst's
    ''' handler.
    ''' </summary>
    Private Sub FillGridAccountIn()
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            Dim Cn As SqlClient.SqlConnection
            Dim sqlSearch As String

            Dim Rs As SqlClient.SqlDataReader
            sqlSearch = ""
            Dim GN As String
            GN = "0"


            ' The date range is always applied; the picker texts are sent as parameters and SQL
            ' Server converts them.
            sqlSearch = sqlSearch + " And DateGr  BETWEEN @DateFrom AND @DateTo"
            ' GN is passed to dbo.DesInvoice as a language flag: 0 for Arabic and 1 for English,
            ' with 0 kept for any other culture.
            If currentLanguage = "ar-Sa" Then
                GN = 0

            ElseIf currentLanguage = "en-Us" Then
                GN = 1


            End If
            ' SelectedValue "0" means all branches, so the branch condition is only added for a
            ' specific branch.
            If CmbBranchName.SelectedValue = "0" Then
            Else
                sqlSearch = sqlSearch + " And  BranchID=@BranchID"
            End If

            Cn = New SqlClient.SqlConnection
            Cn.ConnectionString = SqlConstring
            SqlCmd = New SqlClient.SqlCommand
            SqlCmd.Connection = Cn
            Cn.Open()
            Try
            Dim GnNameS As String = ""
            ' Picks which BranchsAndWarehouse name column is returned, matching the UI language.
            If currentLanguage = "ar-Sa" Then
                GnNameS = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                GnNameS = "BWBrWaNameEng"

            End If
            ' Rows are ordered by InvoiceID cast to int, so InvNo values must be numeric for the
            ' query to run.
            SqlCmd.CommandText = "SELECT (Select " & GnNameS & "  from BranchsAndWarehouse where BWCode=BranchID) as BranchName,BranchID as BraID,InvoiceCode,@CardNo As  ItemID,'' as ItemName,InvNo as InvoiceID, DateGr,dbo.DesInvoice(FrmValue," & GN & ") as TypeDes,Round(NetInv-TaxAmount,2) As NetDetails,CustPoint as QtyIn,PointAmount as QtyOut,0.00 as QtyBalance,FrmValue FROM ViewAllInvoice Where FrmValue=9 And FinancialID=" & FinancialID & " " & sqlSearch & " And CardNoCustomer=@CardNo Order By Cast(InvoiceID as int)"
            SqlCmd.Parameters.AddWithValue("@CardNo", Me.CmbSubCardNo.Text)
            SqlCmd.Parameters.AddWithValue("@DateFrom", Me.DTFrom.Text)
            SqlCmd.Parameters.AddWithValue("@DateTo", Me.DTTo.Text)
            SqlCmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)

            Rs = SqlCmd.ExecuteReader
            ' Copies each reader row into a new table row; Val makes null or blank numeric fields
            ' 0 so the later sums don't fail on them.
            Do While Rs.Read
                Dim dRow As DataRow = Tb.Tables("ItemMovementOnly").NewRow
                dRow("BraID") = Rs("BraID").ToString
                dRow("InvoiceCode") = Rs("InvoiceCode").ToString
                dRow("ItemID") = Rs("ItemID").ToString
                dRow("ItemName") = Rs("ItemName").ToString
                dRow("InvoiceID") = Rs("InvoiceID").ToString
                dRow("DateGr") = Rs("DateGr").ToString
                dRow("TypeDes") = Rs("TypeDes").ToString()
                dRow("QtyIn") = Val(Rs("QtyIn").ToString)
                dRow("QtyOut") = Val(Rs("QtyOut").ToString)
                dRow("NetDetails") = Val(Rs("NetDetails").ToString)
                dRow("QtyBalance") = Val(Rs("QtyBalance").ToString())
                dRow("BranchName") = Rs("BranchName").ToString
                dRow("FrmValue") = Rs("FrmValue").ToString()
                Tb.Tables("ItemMovementOnly").Rows.Add(dRow)
            Loop
            Finally
            SqlCmd.Dispose()
            If Rs IsNot Nothing Then Rs.Close()
            Cn.Close()
            End Try


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends return invoices (FrmValue 10) whose ReturnInvoiceID points to one of this card's
    ''' sales invoices in the same branch. The returned CustPoint goes to QtyOut, reducing the
    ''' balance. Unlike FillGridAccountIn, errors here are swallowed, so a failure leaves the grid
    ''' unbound for this run.
    ''' </summary>
    Private Sub FillGridAccountRe()
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            Dim Cn As SqlClient.SqlConnection
            Dim sqlSearch As String

            Dim Rs As SqlClient.SqlDataReader
            sqlSearch = ""
            Dim GN As String
            GN = "0"


            sqlSearch = sqlSearch + " And DateGr  BETWEEN @DateFrom AND @DateTo"
            If currentLanguage = "ar-Sa" Then
                GN = 0

            ElseIf currentLanguage = "en-Us" Then
                GN = 1


            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                sqlSearch = sqlSearch + " And  BranchID=@BranchID"
            End If

            Cn = New SqlClient.SqlConnection
            Cn.ConnectionString = SqlConstring
            SqlCmd = New SqlClient.SqlCommand
            SqlCmd.Connection = Cn
            Cn.Open()
            Try
            Dim GnNameS As String = ""
            If currentLanguage = "ar-Sa" Then
                GnNameS = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                GnNameS = "BWBrWaNameEng"

            End If
            SqlCmd.CommandText = "SELECT (Select " & GnNameS & "  from BranchsAndWarehouse where BWCode=BranchID) as BranchName,BranchID as BraID,InvoiceCode,@CardNo As  ItemID,'' as ItemName,InvNo as InvoiceID, DateGr,dbo.DesInvoice(FrmValue," & GN & ") as TypeDes,Round(NetInv-TaxAmount,2) As NetDetails,0 as QtyIn, CustPoint  as QtyOut,0.00 as QtyBalance,FrmValue FROM ViewAllInvoice Where FrmValue =10 And FinancialID=" & FinancialID & " " & sqlSearch & " And ReturnInvoiceID in (Select InvoiceID from ViewAllInvoice As ViewAllInvoice1 Where ViewAllInvoice1.BranchID=ViewAllInvoice.BranchID And ViewAllInvoice1.CardNoCustomer=@CardNo And ViewAllInvoice1.FrmValue=9)  Order By Cast(InvoiceID as int)"
            SqlCmd.Parameters.AddWithValue("@CardNo", Me.CmbSubCardNo.Text)
            SqlCmd.Parameters.AddWithValue("@DateFrom", Me.DTFrom.Text)
            SqlCmd.Parameters.AddWithValue("@DateTo", Me.DTTo.Text)
            SqlCmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)

            Rs = SqlCmd.ExecuteReader
            Do While Rs.Read
                Dim dRow As DataRow = Tb.Tables("ItemMovementOnly").NewRow
                dRow("BraID") = Rs("BraID").ToString
                dRow("InvoiceCode") = Rs("InvoiceCode").ToString
                dRow("ItemID") = Rs("ItemID").ToString
                dRow("ItemName") = Rs("ItemName").ToString
                dRow("InvoiceID") = Rs("InvoiceID").ToString
                dRow("DateGr") = Rs("DateGr").ToString
                dRow("TypeDes") = Rs("TypeDes").ToString()
                dRow("QtyIn") = Val(Rs("QtyIn").ToString)
                dRow("QtyOut") = Val(Rs("QtyOut").ToString)
                dRow("NetDetails") = Val(Rs("NetDetails").ToString)
                dRow("QtyBalance") = Val(Rs("QtyBalance").ToString())
                dRow("BranchName") = Rs("BranchName").ToString
                dRow("FrmValue") = Rs("FrmValue").ToString()
                Tb.Tables("ItemMovementOnly").Rows.Add(dRow)
            Loop
            Finally
            SqlCmd.Dispose()
            If Rs IsNot Nothing Then Rs.Close()
            Cn.Close()
            End Try
            ' Binds only after both invoice sets are in the table. ADDTotal then appends to the
            ' bound table, so its rows appear without rebinding, but they get no Sr number because
            ' SerialNo has already run.
            Me.DGVINVOICE.DataSource = Tb.Tables("ItemMovementOnly")

            SerialNo()
            ADDTotal()


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums the named column over grid rows with a non-empty InvoiceID, skipping DBNull cells, and
    ''' rounds to 2 decimals. The opening and summary rows have InvoiceID "", so only invoice rows
    ''' count. For example, QtyIn values 20 and 7.5 give 27.5.
    ''' </summary>
    Function SUMTotalQty(ByVal TN As String)
        Dim SUMTotal As Object = 0
        For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
            If row.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(row.Cells("" & TN & "").Value) Then
                    Continue For
                Else

                    SUMTotal = Val(row.Cells("" & TN & "").Value) + Val(SUMTotal)
                End If
            End If
        Next
        SUMTotal = Math.Round(Val(SUMTotal), 2)
        Return SUMTotal
    End Function
    ''' <summary>
    ''' Sums the amount column TN only over invoice rows whose quantity column TQ is above zero. For
    ''' example, a row with QtyIn 20 and Net 500 plus a row with QtyIn 0 and Net 300 give 500 for
    ''' "QtyIn".
    ''' </summary>
    Function SUMTotalNet(ByVal TN As String, ByVal TQ As String)
        Dim SUMTotal As Object = 0
        For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
            If row.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(row.Cells("" & TN & "").Value) Then
                    Continue For
                Else
                    If Val(row.Cells("" & TQ & "").Value) > 0 Then
                        SUMTotal = Val(row.Cells("" & TN & "").Value) + Val(SUMTotal)
                    End If
                End If
            End If
        Next
        SUMTotal = Math.Round(Val(SUMTotal), 2)
        Return SUMTotal
    End Function
    ''' <summary>
    ''' Appends a separator and four summary rows: opening balance, total earned, total out, and
    ''' closing balance. Totals are read from the bound grid, and the opening balance is queried
    ''' again.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim SUMIN As String = SUMTotalQty("QtyIn")
            Dim SUMOut As String = SUMTotalQty("QtyOut")
            Dim SUMINNate As String = SUMTotalNet("NetDetails", "QtyIn")
            Dim SUMOutNate As String = SUMTotalNet("NetDetails", "QtyOut")
            Dim sumsall As String
            sumsall = Val(Clsmain.MaxAccount("Select Sum (PoOpenBalance) from CustomersPoints where  PoCustomerCardNo='" & Me.CmbSubCardNo.Text.Replace("'", "''") & "'"))
            Dim dRow As DataRow = Tb.Tables("ItemMovementOnly").NewRow
            dRow("InvoiceID") = ""
            dRow("DateGr") = "======"
            ' SumTN recognises the separator by this exact TypeDes text; changing it would let the
            ' running balance overwrite the summary rows.
            dRow("TypeDes") = "============"
            dRow("ItemName") = "=============="
            Tb.Tables("ItemMovementOnly").Rows.Add(dRow)

            dRow = Tb.Tables("ItemMovementOnly").NewRow
            dRow("InvoiceID") = ""
            dRow("TypeDes") = Clsmain.GetMsg("PorBalPoint")
            ' Unlike row 0, a negative or zero opening balance is shown in QtyOut as a positive
            ' number; for example, -15 becomes QtyOut 15.
            If Val(sumsall) > 0 Then
                dRow("QtyIn") = sumsall
                dRow("QtyOut") = 0
            Else
                dRow("QtyIn") = 0
                dRow("QtyOut") = -1 * CDbl(sumsall)
            End If
            Tb.Tables("ItemMovementOnly").Rows.Add(dRow)

            dRow = Tb.Tables("ItemMovementOnly").NewRow
            dRow("InvoiceID") = ""
            dRow("TypeDes") = Clsmain.GetMsg("QtyInPerPoint")
            dRow("QtyIn") = SUMIN
            dRow("QtyOut") = 0
            dRow("NetDetails") = SUMINNate
            Tb.Tables("ItemMovementOnly").Rows.Add(dRow)

            dRow = Tb.Tables("ItemMovementOnly").NewRow
            dRow("InvoiceID") = ""
            dRow("TypeDes") = Clsmain.GetMsg("QtyOutPerPoint")
            dRow("QtyIn") = 0
            dRow("QtyOut") = SUMOut
            dRow("NetDetails") = SUMOutNate
            Tb.Tables("ItemMovementOnly").Rows.Add(dRow)

            dRow = Tb.Tables("ItemMovementOnly").NewRow
            dRow("InvoiceID") = ""
            dRow("TypeDes") = Clsmain.GetMsg("BalanceNPoint")
            ' Closing balance is opening plus earned minus out. For example, 100 + 27.5 - 12 gives
            ' QtyIn 127.5, QtyOut 12 and QtyBalance 115.5.
            dRow("QtyIn") = Math.Round(Val(sumsall) + Val(SUMIN), 2)
            dRow("QtyOut") = Math.Round(Val(SUMOut), 2)
            dRow("QtyBalance") = Math.Round(Val(sumsall) + Val(SUMIN) - Val(SUMOut), 2)
            Tb.Tables("ItemMovementOnly").Rows.Add(dRow)
        Catch ex As Exception

        End Try
    End Sub 'این تایع برای جمع انواع ست میشود

    ''' <summary>
    ''' Opens the source document of an invoice row, but only for rows whose BraID matches the
    ''' current BranchID. FrmValue 9 opens the sales invoice form and 10 opens the return form.
    ''' Opening and summary rows have no usable FrmValue, so CDbl throws and the Catch ignores the
    ''' click.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Me.DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then

            Else
                Exit Sub
            End If


            If CDbl(Me.DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 9 Then
                Dim FrmC As New FrmSalesInvoices
                ' A stored width of "0" means keep the invoice form's default width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmC.Width = Clsmain.GetSizeWForm("Sales")
                Else

                End If
                FrmC.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmC.MdiParent = Me.MdiParent
                FrmC.Show()
            ElseIf CDbl(Me.DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 10 Then


                Dim FrmC As New FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmC.Width = Clsmain.GetSizeWForm("Sales")
                Else

                End If
                FrmC.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmC.MdiParent = Me.MdiParent
                FrmC.Show()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts the From date at the beginning of the current fiscal year, keeping the picker default
    ''' if that lookup fails. It then loads branches and puts CardNo in the card combo, ready for
    ''' the Shown event's run.
    ''' </summary>
    Private Sub FrmMovementCustomerPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Dim YearStart As DateTime = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
            Me.DTFrom.Text = YearStart
        Catch ex As Exception

        End Try
        FillComboBoxes()
        Me.CmbSubCardNo.Text = CardNo
    End Sub
    ''' <summary>
    ''' Switches the keyboard to English whenever the card number field gets focus.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSubCardNo.GotFocus
        Try

            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads branches with BWType 0 into the branch combo and preselects the user's current
    ''' BranchID.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim selectCommand As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(Me.CmbBranchName, Ds, selectCommand, "1")
        Me.CmbBranchName.SelectedValue = CInt(BranchID)
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current Tb, summary rows included, with the Arabic or English report file from
    ''' the startup folder. The header carries the date range and the selected branch name. Nothing
    ''' is printed when the grid is empty.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then

                Dim ReportName As String = ""
                Dim HeadR As String = ""
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\MovementPointCustomer.rpt"
                    HeadR = " كشف حركة قطافي من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""

                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\MovementPointCustomerEng.rpt"

                    HeadR = " Report Of Movement Qitaf From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""

                End If
                Dim Rptview As New Reports.ClsReport
                Rptview.SetvaluesForReport("", Tb, ReportName, "ItemMovementOnly")

                Dim FR As New Reports.FrmMainReport
                Dim brname As String = ""

                brname = Me.CmbBranchName.Text
                FR.GetValue3(3, HeadR, brname)
                FR.Show()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, so the keys follow the same state as the
    ''' buttons. The function ends without Return, so it yields False and each key still gets normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                FillGridAccountFirst()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccountFirst()

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog for branch selection; a NOR of "0" means nothing was
    ''' picked, and the current branch stays.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim X As New BasicData.FrmSearchData
                X.Frm = 16
                X.ShowDialog()
                If X.NOR <> "0" Then
                    CmbBranchName.SelectedValue = X.NOR
                Else
                    Exit Sub
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enables branch selection only when the user's PermissionString includes permission 402.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim perms As New Classes.ClsPermissions
        Me.CmbBranchName.Enabled = perms.HasPermission(PermissionString, 402)
    End Sub

    ''' <summary>
    ''' Runs the statement as soon as the form appears, using the card copied from CardNo during
    ''' Load.
    ''' </summary>
    Private Sub FrmMovementCustomerPoint_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        FillGridAccountFirst()

    End Sub
End Class
