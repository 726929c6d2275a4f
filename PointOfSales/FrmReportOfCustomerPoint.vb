''' <summary>
''' Windows form that reports customer loyalty point balances, filtered by mobile number, card
''' number, customer type and the sign of the balance. It also lets the user print the report, open
''' one customer's point movements, text each customer their balance, or start a points
''' synchronization. FillGridSearch builds the query and fills the shared DataSet Tb. ADDTotal then
''' appends a separator row and a totals row, and MoveRow selects the last row. The grid, the
''' totals, the printed report and the SMS loop all read that same table, so printing or sending
''' uses the last search, including the two appended rows. F7, F4 and Escape act as Show, Print and
''' Exit.
''' </summary>
Public Class FrmReportOfCustomerPoint
    Dim Clsmain As New Classes.ClsClasses()
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the only copy of the search results; it is refilled on every search and reused by
    ''' printing and SMS sending.
    ''' </summary>
    Private Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder

    Private Sub FrmReportOfCustomerPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------------------
        CmbType.SelectedIndex = 0
        '-----------------------------------------------------
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        CmbQtyBalance.SelectedIndex = 0
    End Sub
    Private Sub FillGridSearch()
        Dim fl As New Classes.FrmPleaseWait
        fl.Show()
        Application.DoEvents()
        Try
            '----------------------------------------------
            Dim WhereStr As String = ""
            ' Only the mobile and card filters carry user text, and they are sent as parameters;
            ' every other clause is a fixed literal.
            If Not TxtMobileCustomer.Text.Trim = "" Then
                WhereStr = WhereStr & "  And PoCustomerMobile =@Mobile"
            End If
            If Not TxtCardNo.Text.Trim = "" Then
                WhereStr = WhereStr & "  And PoCustomerCardNo  =@CardNo"
            End If
            '-----------------------------------------------------------------------------------------------
            If CmbType.SelectedIndex = 0 Then
            ElseIf CmbType.SelectedIndex = 1 Then
                WhereStr = WhereStr & "  And PoCustomerType =0"
            ElseIf CmbType.SelectedIndex = 2 Then
                WhereStr = WhereStr & "  And PoCustomerType =1"
            End If

            '-----------------------------------------------------------------------------------------------
            If CmbQtyBalance.SelectedIndex = 1 Then
                WhereStr = WhereStr & "  And PoOpenBalance+PoMoveBalance > 0"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                WhereStr = WhereStr & "  And PoOpenBalance+PoMoveBalance < 0"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                WhereStr = WhereStr & "  And PoOpenBalance+PoMoveBalance = 0"
            End If
            '-----------------------------------------------------------------------------------------------


            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY ID) as Sr,PoCustomerNo,PoCustomerName,PoDateCreate,TaxNo,PoCustomerMobile,PoCustomerCardNo,Round(PoMoveBalance,2) as PoMoveBalance ,Round(PoOpenBalance,2) as PoOpenBalance,Round(PoOpenBalance+PoMoveBalance,2) as PoCurrentBalance,Round(((Select isnull(DisPoint,0) from SettingSystem) * (PoOpenBalance+PoMoveBalance)),2) as CurrentPoint from CustomersPoints where  PoCustomerNo<>0 " & WhereStr & " ", SqlConstring)
            ' Each parameter is added under exactly the same test that added its clause, so the
            ' SQL and its parameters always match.
            If Not TxtMobileCustomer.Text.Trim = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@Mobile", TxtMobileCustomer.Text)
            End If
            If Not TxtCardNo.Text.Trim = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@CardNo", TxtCardNo.Text)
            End If
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results, including their separator and totals
            ' rows, so repeated searches do not stack up.
            Tb.Clear()
            Ad.Fill(Tb, "CustomersPoints")
            DGVINVOICE.DataSource = Tb.Tables("CustomersPoints")
            '------------------------------------
            ADDTotal()
            '------------------------------------

            MoveRow()

        Catch ex As Exception
            ' Errors are only shown to the user; the wait form is still closed below because the
            ' close follows the Try block.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Clsmain.DBOperation()
        fl.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selects the last row, which is the totals row once ADDTotal has succeeded.
                Me.DGVINVOICE.CurrentCell = DGVINVOICE.Item("PoCustomerName", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''Sum some cell in Datagrid
    Function SumTotal(ByVal T As String)
        Try

            ' Sums the column over the whole table. For 10.25 and 5.5 it returns 15.75. On an
            ' empty table Compute gives DBNull, whose text Val turns into 0.
            SumTotal = Math.Round(Val(Tb.Tables("CustomersPoints").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim drSum1 As DataRow
            ' The separator row sets its numeric columns to 0 so that the totals computed next are
            ' unaffected.
            drSum1 = Tb.Tables("CustomersPoints").NewRow()
            drSum1.Item("PoCustomerName") = "=============="
            drSum1.Item("PoCustomerMobile") = "==========="
            drSum1.Item("PoCustomerCardNo") = "======="
            drSum1.Item("TaxNo") = "=========="
            drSum1.Item("PoDateCreate") = "========"
            drSum1.Item("PoOpenBalance") = 0
            drSum1.Item("PoMoveBalance") = 0
            drSum1.Item("CurrentPoint") = 0
            drSum1.Item("PoCurrentBalance") = 0

            Tb.Tables("CustomersPoints").Rows.Add(drSum1)

            Dim drSum As DataRow
            drSum = Tb.Tables("CustomersPoints").NewRow()
            ' The totals row is built after the separator row is added, so every SumTotal call
            ' covers only customer rows plus zeros.
            drSum.Item("PoCustomerName") = Clsmain.GetMsg("TotalN")
            drSum.Item("PoOpenBalance") = SumTotal("PoOpenBalance")
            drSum.Item("PoMoveBalance") = SumTotal("PoMoveBalance")
            drSum.Item("CurrentPoint") = SumTotal("CurrentPoint")
            drSum.Item("PoCurrentBalance") = SumTotal("PoCurrentBalance")
            Tb.Tables("CustomersPoints").Rows.Add(drSum)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The function returns the default False, so every key, including the three handled here,
    ''' still continues to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            ' Shortcuts honour the Enabled state of their buttons, so any permission-driven
            ' disabling also blocks the keys.
            If BtnShow.Enabled Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Opens the movement form for the card number in the current row. Exceptions from this are
    ''' silently ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim frm As New FrmMovementCustomerPoint
            frm.MdiParent = Me.MdiParent
            frm.CardNo = DGVINVOICE.CurrentRow.Cells("PoCustomerCardNo").Value
            frm.Show()

        Catch ex As Exception
        End Try

    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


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
    ''' The report file is chosen by currentLanguage; any other value leaves ReportName empty. The
    ''' whole table is passed, including the separator and totals rows.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim ReportName As String = ""
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\CustomerDataPoint.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\CustomerDataPointEng.rpt"
                End If
                Dim clsRep As New Reports.ClsReport
                clsRep.SetvaluesForReport("", Tb, ReportName, "CustomersPoints")
                Dim frm As New Reports.FrmMainReport
                frm.Show()
            End If
        Catch ex As Exception
        End Try

    End Function


    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtCardNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMobileCustomer.KeyPress, TxtCardNo.KeyPress
        ' Lets through Enter (13), character 0, Backspace (8) and numeric characters; every other
        ' key is suppressed.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If

    End Sub

    Private Sub BtnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        Dim TypeID As String = Clsmain.GetEnter2("SMSSettings", "TypeID")
        Dim Res As String
        Dim CountOk As Integer = 0
        Dim CounErr As Integer = 0
        Dim Txt As String
        Dim MBody As String

        ' Subtracting 2 discounts the separator and totals rows, so at least one customer row is
        ' required before sending.
        If DGVINVOICE.Rows.Count - 2 > 0 Then
            If Clsmain.ConnectToInternet = True Then
            Else
                MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            MBody = InputBox(Clsmain.GetMsg("SendPointLetter"), Clsmain.GetMsg("SendPoint"), "")
            If MBody = "" Then Exit Sub
            Txt = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' The totals row has no mobile value and is skipped here. The separator row
                    ' has a zero balance and is skipped by the next test.
                    If Not row.Cells("PoCustomerMobile").Value.ToString = "" Then
                        If Val(row.Cells("PoCurrentBalance").Value.ToString) > 0 Then
                            ' Appends the rounded point count and point value to the user's
                            ' message. For example, CurrentPoint 20.4 and a balance of 40.6 read
                            ' as 20 and 41.
                            Txt = MBody & ControlChars.NewLine & " إجمال عدد النقاط : " & Math.Round(Val(row.Cells("CurrentPoint").Value.ToString), 0) & " نقطة " & ControlChars.NewLine & " إجمال قيمة النقاط : " & Math.Round(Val(row.Cells("PoCurrentBalance").Value.ToString), 0) & " ريـال "
                            Res = Clsmain.SendMobile(Clsmain.CheckMobileCustomer(row.Cells("PoCustomerMobile").Value.ToString), Txt, "C")
                            ' The success code depends on the provider type: TypeID 0 expects "1"
                            ' and TypeID 2 expects "100". Any other TypeID counts neither success
                            ' nor failure.
                            If TypeID = 0 Then
                                If Res = "1" Then
                                    CountOk = CountOk + 1
                                Else
                                    CounErr = CounErr + 1
                                End If
                            ElseIf TypeID = 2 Then
                                If Res = "100" Then
                                    CountOk = CountOk + 1
                                Else
                                    CounErr = CounErr + 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            MessageBox.Show(Clsmain.GetMsg("DoneSendSMS") & " = " & CountOk & ControlChars.Cr & Clsmain.GetMsg("NoDoneSendSMS") & " = " & CounErr, Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnSynQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSynQty.Click
        ' The button stays disabled while the synchronous call runs, which blocks repeat clicks
        ' until it returns.
        BtnSynQty.Enabled = False
        Clsmain.SaveAllTransfer("تحديث نقاط العملاء", 96, 3, 0, 0)
        BtnSynQty.Enabled = True
    End Sub
End Class
