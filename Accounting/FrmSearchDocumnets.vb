' Searches documents for the current branch and financial year and opens the chosen one in its own
' editing form. A search runs only when the search box loses focus with text in it, usually after
' Enter moves focus to the grid. FillGridSearch then calls the PostDocmentAmount stored procedure
' with the search text and the index of the search-type combo, and binds the result, table "Tab"
' of the shared Tb dataset, to DGVINVOICE. Double-clicking the grid reads the current row's
' FrmValue and DocNo cells and checks one permission number against PermissionString, which Load
' fills. If the check passes, it shows the matching form as a child of this form's MDI parent.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.Form
Imports System.Drawing.Drawing2D
Imports System.IO.FileInfo
Imports PointOfSales.frmCoin


Public Class FrmSearchDocumnets
    ''' <summary>
    ''' Clsmain supplies the database lookups used here: the permission string in Load, the saved
    ''' form widths and the voucher count in the double-click handler, and DBOperation after each
    ''' search.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb lives as long as the form and is reused by every search; FillGridSearch clears it before
    ''' each fill, and the grid stays bound to its "Tab" table between searches.
    ''' </summary>
    Dim Tb As New Reports.DSReport
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' FillGridSearch declares a local cmd of its own, which hides this field inside that method.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' ClsPer tests single permission numbers against PermissionString before any document form is
    ''' opened.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions


    Private Sub FrmSearchDocumnets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This must run before any double-click, so the permission checks there see this user's
        ' string for the current branch; GetEnter6 is given the UserDataPermission table, its
        ' PermssisonString column and the UserID and BranchID keys.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)


        ' Setting the index raises CmbTypeSearch_SelectedIndexChanged, which enables TxtSearchBy
        ' because the index is not 0; it also makes the digit filter in TxtSearchBy_KeyPress
        ' active from the start.
        CmbTypeSearch.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Called only from TxtSearchBy_Leave with non-empty text. If an error comes before Tb.Clear,
    ''' the grid keeps its old rows; after it, the grid shows the emptied table. Because the Catch
    ''' handles every exception, execution still reaches the end and the wait form closes.
    ''' </summary>
    Private Sub FillGridSearch()
        '-------- that for showing the form of Progress bar when the project run every operation
        Dim ff As New Classes.FrmPleaseWait
        ff.Show()
        ' DoEvents lets the wait form paint before the blocking database call holds the UI thread.
        Application.DoEvents()
        '---------------------

        Dim Conn As SqlConnection = Nothing
        Try
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim cmd As SqlCommand
            Dim da As SqlDataAdapter

            Conn = New SqlConnection
            cmd = New SqlCommand
            Conn.ConnectionString = SqlConstring
            Conn.Open()

            cmd = Conn.CreateCommand


            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "PostDocmentAmount"

            ' The procedure gets the branch, FinancialID as @FileYear, the raw search text and the
            ' combo index as @TypeIn. For example, with index 1 and text "1005", @TypeIn is 1 and
            ' @InvoiceCode is "1005"; the text travels as a parameter, not as part of the SQL.
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FileYear", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtSearchBy.Text)
            cmd.Parameters.AddWithValue("@TypeIn", CmbTypeSearch.SelectedIndex)


            ' @Ln is sent only for the exact strings "ar-Sa" and "en-Us". For any other language
            ' it is not sent, and the call relies on the procedure having its own default for it;
            ' otherwise the call fails and the error is reported below.
            If currentLanguage = "ar-Sa" Then
                cmd.Parameters.AddWithValue("@Ln", 0)
            ElseIf currentLanguage = "en-Us" Then
                cmd.Parameters.AddWithValue("@Ln", 1)
            End If

            ' An adapter built from CommandText alone would carry neither the parameters nor the
            ' stored-procedure type, so its SelectCommand is replaced with cmd, which has both.
            da = New SqlDataAdapter(cmd.CommandText, Conn)
            da.SelectCommand = cmd
            ' Clear empties every table of the dataset, so rows from the last search are not added
            ' to the new result; Fill then recreates or refills "Tab".
            Tb.Clear()
            da.Fill(Tb, "Tab")
            ' The double-click handler finds cells by the grid column names FrmValue, DocNo and
            ' InvoiceCode, so the bound columns must carry those names.
            DGVINVOICE.DataSource = Tb.Tables("Tab")

            cmd.Dispose()
            Conn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The connection is disposed whether or not the query failed; the Close above is
            ' reached only on success.
            If Conn IsNot Nothing Then Conn.Dispose()
        End Try

        ' DBOperation sits outside the Try, so it runs after every search, successful or not.
        Clsmain.DBOperation()

        ff.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell on the DocNo column of the last grid row, which also scrolls the grid
    ''' to it. With an empty grid nothing changes, and an exception, such as one for a missing DocNo
    ''' column, is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("DocNo", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' The handler ignores e and always acts on the current row, so a double-click on a header acts
    ''' on whichever row was current. Without the required permission, or for a FrmValue that
    ''' matches no branch, nothing opens and no message appears. Each opened form becomes a child of
    ''' this form's MDI parent, not of this form.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' The FrmValue cell text is compared with a number, so VB converts the text to a
            ' number first. "14" and "14.0" both match. Empty or non-numeric text, a null cell or
            ' no current row raises an exception, and the Catch below shows its message, so
            ' nothing opens. Each ElseIf reads the cell again.
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 14 Then
                If ClsPer.HasPermission(PermissionString, 45) = True Then
                    ' For FrmValue 14, a GetCount9 result of exactly 1 opens FrmPaymentVouchers;
                    ' any other result, 0 or 2 and above, opens FrmPaymentVouchersComposite. The
                    ' call passes DocNo as VoucherCode, FrmValueVoucher "0", and the current
                    ' branch and financial year.
                    If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then

                        Dim ff As New FrmPaymentVouchers
                        '---------
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            ff.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        '-------------------
                        ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                        ff.MdiParent = Me.MdiParent

                        ff.Show()
                    Else

                        Dim ff As New FrmPaymentVouchersComposite
                        '---------
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            ff.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        '-------------------
                        ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                        ff.MdiParent = Me.MdiParent

                        ff.Show()
                    End If
                End If


            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 15 Then
                If ClsPer.HasPermission(PermissionString, 46) = True Then
                    ' Same split as FrmValue 14, but with FrmValueVoucher "1", choosing between
                    ' FrmReceiptVouchers and FrmReceiptVouchersComposite.
                    If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then

                        Dim ff As New FrmReceiptVouchers
                        '---------
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            ff.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        '-------------------
                        ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                        ff.MdiParent = Me.MdiParent

                        ff.Show()
                    Else

                        Dim ff As New FrmReceiptVouchersComposite
                        '---------
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            ff.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        '-------------------
                        ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                        ff.MdiParent = Me.MdiParent

                        ff.Show()
                    End If
                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 17 Then
                ' FrmValue 17 opens FrmDiscountVouchers directly, with no count check, and shares
                ' the "Vou" width with the voucher forms.
                If ClsPer.HasPermission(PermissionString, 313) = True Then

                    Dim ff As New FrmDiscountVouchers
                    '---------
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 16 Then
                If ClsPer.HasPermission(PermissionString, 44) = True Then

                    ' Like FrmQuotations, FrmOrderPurchase, FrmReceiptSalesInvoices and
                    ' FrmOrderShortagesBranches, this form skips the width lookup and keeps its
                    ' designed size.
                    Dim ff As New FrmMovementsEntry
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                    ff.MdiParent = Me.MdiParent
                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 8 Then
                If ClsPer.HasPermission(PermissionString, 33) = True Then

                    Dim ff As New PointOfSales.FrmQuotations
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                If ClsPer.HasPermission(PermissionString, 34) = True Then

                    Dim ff As New PointOfSales.FrmSalesInvoices
                    '---------
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                If ClsPer.HasPermission(PermissionString, 35) = True Then

                    Dim ff As New PointOfSales.FrmReturnSalesInvoices
                    '---------
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 11 Then
                If ClsPer.HasPermission(PermissionString, 38) = True Then

                    Dim ff As New Purchases.FrmOrderPurchase
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 12 Then
                If ClsPer.HasPermission(PermissionString, 39) = True Then

                    Dim ff As New Purchases.FrmPurchaseInvoices
                    '---------
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                If ClsPer.HasPermission(PermissionString, 40) = True Then

                    Dim ff As New Purchases.FrmReturnPurchasesInvoices
                    '---------
                    If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("RPurch")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 1 Then
                If ClsPer.HasPermission(PermissionString, 27) = True Then

                    ' FrmValue 1 and 2 open the same FrmEditAdjustment form under separate
                    ' permissions; only the first GetTypeAddj argument differs, 0 here and 1 for
                    ' FrmValue 2.
                    Dim ff As New Inventory_Stocks.FrmEditAdjustment
                    '---------
                    If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("SoEd")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 2 Then
                If ClsPer.HasPermission(PermissionString, 28) = True Then

                    Dim ff As New Inventory_Stocks.FrmEditAdjustment
                    '---------
                    If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("SoEd")
                    End If
                    '-------------------
                    ff.GetTypeAddj(1, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 7 Then
                If ClsPer.HasPermission(PermissionString, 25) = True Then

                    ' FrmValue 7, 5, 6 and 3 pass 1 as the first GetTypeAddj argument, while
                    ' FrmValue 4 passes 0 like most other forms.
                    Dim ff As New Inventory_Stocks.FrmInventoryStocks
                    '---------
                    If Clsmain.GetSizeWForm("Dif") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Dif")
                    End If
                    '-------------------
                    ff.GetTypeAddj(1, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 5 Then
                If ClsPer.HasPermission(PermissionString, 31) = True Then

                    ' FrmTransferBranches, FrmReceivesBranches, FrmSalemanOutStocks and
                    ' FrmSalemanIncomingStocks all take their width from the "TrRe" key.
                    Dim ff As New Inventory_Stocks.FrmTransferBranches
                    '---------
                    If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("TrRe")
                    End If
                    '-------------------
                    ff.GetTypeAddj(1, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 6 Then
                If ClsPer.HasPermission(PermissionString, 32) = True Then

                    Dim ff As New Inventory_Stocks.FrmReceivesBranches
                    '---------
                    If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("TrRe")
                    End If
                    '-------------------
                    ff.GetTypeAddj(1, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 3 Then
                If ClsPer.HasPermission(PermissionString, 29) = True Then

                    Dim ff As New Inventory_Stocks.FrmSalemanOutStocks
                    '---------
                    If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("TrRe")
                    End If
                    '-------------------
                    ff.GetTypeAddj(1, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 4 Then
                If ClsPer.HasPermission(PermissionString, 30) = True Then

                    Dim ff As New Inventory_Stocks.FrmSalemanIncomingStocks
                    '---------
                    If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("TrRe")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                If ClsPer.HasPermission(PermissionString, 555) = True Then

                    Dim ff As New PointOfSales.FrmInvoiceJobOrder
                    '---------
                    If Clsmain.GetSizeWForm("Book") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Book")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                If ClsPer.HasPermission(PermissionString, 600) = True Then

                    Dim ff As New PointOfSales.FrmReturnInvoiceJobOrder
                    '---------
                    If Clsmain.GetSizeWForm("RBook") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("RBook")
                    End If
                    '-------------------
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)

                    ff.MdiParent = Me.MdiParent

                    ff.Show()

                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 20 Then
                If ClsPer.HasPermission(PermissionString, 354) = True Then

                    Dim ff As New PointOfSales.FrmReceiptSalesInvoices
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                    ff.MdiParent = Me.MdiParent
                    ff.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 21 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 22 Then
                ' VB's Or does not short-circuit, so the cell is read and compared twice; FrmValue
                ' 21 and 22 both open FrmFxiedAsset.
                If ClsPer.HasPermission(PermissionString, 389) = True Then

                    Dim ff As New FrmFxiedAsset
                    If Clsmain.GetSizeWForm("Ass") <> "0" Then
                        ff.Width = Clsmain.GetSizeWForm("Ass")
                    End If
                    ' FrmFxiedAsset is loaded through GetTypeAddjR with the InvoiceCode cell
                    ' instead of DocNo, so for these rows a null InvoiceCode raises an error that
                    ' the Catch reports.
                    ff.GetTypeAddjR(DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString)
                    ff.MdiParent = Me.MdiParent
                    ff.Show()

                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 36 Then
                If ClsPer.HasPermission(PermissionString, 671) = True Then

                    Dim ff As New Purchases.FrmOrderShortagesBranches
                    ff.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                    ff.MdiParent = Me.MdiParent
                    ff.Show()
                End If

            End If


        Catch ex As Exception
            ' Every failure in the dispatch ends here as a message box: a null cell, a width that
            ' can't convert, or an error that reaches this handler from a form's GetTypeAddj.
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Command keys reach the form before the focused control, so Escape closes the form from the
    ''' grid, the combo or the text box. Other keys go to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
            ' Returning True marks Escape as handled, so no control processes it after the form
            ' closes.
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Because a handler exists, the grid shows no default data-error dialog, and the empty Try
    ''' does nothing with the error.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' With search type 1 or 2, only digits (codes 48 to 57), the period (46) and Backspace (8) are
    ''' accepted, and setting Handled drops any other key; typing "12a" leaves "12". For any other
    ''' index every character passes.
    ''' </summary>
    Private Sub TxtSearchBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSearchBy.KeyPress
        If CmbTypeSearch.SelectedIndex = 1 Or CmbTypeSearch.SelectedIndex = 2 Then
            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

                Else
                    e.Handled = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter in the combo moves to the search box; with index 0 the box is disabled and cannot take
    ''' focus, so focus stays on the combo. On Error Resume Next ignores any error from the move.
    ''' </summary>
    Private Sub CmbTypeSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeSearch.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)

            Case Keys.Enter

                TxtSearchBy.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Index 0 disables the search box, which then cannot raise Leave and so cannot start a search;
    ''' its text is kept, not cleared.
    ''' </summary>
    Private Sub CmbTypeSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeSearch.SelectedIndexChanged
        If CmbTypeSearch.SelectedIndex = 0 Then
            TxtSearchBy.Enabled = False
        Else
            TxtSearchBy.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter with text moves focus to the grid, and leaving the box is what starts FillGridSearch;
    ''' Enter on an empty box keeps focus there and selects its contents, so nothing is searched.
    ''' </summary>
    Private Sub TxtSearchBy_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchBy.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)

            Case Keys.Enter
                If TxtSearchBy.Text <> "" Then
                    DGVINVOICE.Focus()
                Else
                    TxtSearchBy.Focus()
                    TxtSearchBy.SelectAll()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Any move away from a non-empty box, by Enter, Tab or a click, runs a new search, even if the
    ''' text has not changed since the last one.
    ''' </summary>
    Private Sub TxtSearchBy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchBy.Leave
        If TxtSearchBy.Text <> "" Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Typing alone never searches; only TxtSearchBy_Leave does.
    ''' </summary>
    Private Sub TxtSearchBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearchBy.TextChanged


    End Sub

    ''' <summary>
    ''' Focus is set in Shown and not in Load because a control cannot take focus before the form is
    ''' visible.
    ''' </summary>
    Private Sub FrmSearchDocumnets_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtSearchBy.Focus()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
