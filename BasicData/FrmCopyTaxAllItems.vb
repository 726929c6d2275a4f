' The form lists items matching a set of filters in a grid, then writes one chosen tax status and
' tax amount to every ticked row. FillGridSearch turns the filter controls into extra WHERE
' clauses, fills the shared DataSet Tb and binds it to DGVINVOICE. It runs at load, on Show or F7,
' and again after each update batch. DeleteMulteItems copies the tax choice into St and TaxAmount,
' asks for confirmation, sizes the progress bar with CountRecord and starts backgroundWorker1. The
' worker walks the ticked rows through BtnPostDocument and calls UpdateAllItems once per row.
' RunWorkerCompleted re-enables the buttons, shows any stored error and reloads the grid.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Threading
Imports Classes

Public Class FrmCopyTaxAllItems
    Dim Clsmain As New ClsClasses
    Private X As Boolean = True
    ''' <summary>
    ''' Tb is reused by every search. FillGridSearch clears it before filling, so rows from an
    ''' earlier search are not kept beside the new ones.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' St holds CmbTax.SelectedIndex and is written as StatsTax. Index 0 also forces TxtTaxAmount
    ''' to 0, which then becomes TaxAmount.
    ''' </summary>
    Private St As Short = 0
    Private TaxAmount As Double = 0
    ''' <summary>
    ''' LastUpdateError is reset at the start of each run. Every failed item update overwrites it,
    ''' so after a batch only the last failure message is shown.
    ''' </summary>
    Private LastUpdateError As String = ""
    ''' <summary>
    ''' The type and tax-status combos start at index 0, meaning no filter, so the first search at
    ''' load lists every item.
    ''' </summary>
    Private Sub FrmCopyTaxAllItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Clsmain.FILLCOMBOBOX4("Items", "AmountVan", "AmountVan", CmbVAT)
        CmbType.SelectedIndex = 0
        CmbTax.SelectedIndex = 0
        CmbTypeVan.SelectedIndex = 0
        FillComboBoxes()
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Group options come from MainData rows with MFrmValue 2 and company options from rows with
    ''' MFrmValue 6. The same numbers are later passed to LoadTreeGroup. A SelectedValue of 0 is
    ''' what FillGridSearch treats as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim strsql As String
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, strsql, "1")
        CmbGroups.SelectedValue = 0
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, strsql, "1")
        CmbCompany.SelectedValue = 0

    End Sub
  
    ''' <summary>
    ''' Each filter adds a clause starting with " And". The clauses are appended after the fixed
    ''' condition ItemID &lt;&gt; '', so they can be chained in any combination.
    ''' </summary>
    Private Sub FillGridSearch()

        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim PleaseWait As New FrmPleaseWait
        PleaseWait.Show()
        Application.DoEvents()
        Try
            Dim strsqlSearch As String = ""

            If CmbGroups.SelectedValue = "0" Then
               
            Else
                ' The string LoadTreeGroup returns for the selected group is placed as-is inside
                ' IN (...).
                Dim StrGroup As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                strsqlSearch = strsqlSearch & " And MDCodeGroup  in (" & StrGroup & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
              
            Else
                Dim StrCompany As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                strsqlSearch = strsqlSearch & " And MDCodeGroup1  in (" & StrCompany & ") "
            End If
            If CmbItemNo.Text.Trim <> "" Then
                strsqlSearch = strsqlSearch & " And ItemID = @ItemID"
            End If
            ' The name filter matches either the Arabic or the English name column. Because the
            ' parameter is wrapped in %, typing "pen" searches for "%pen%".
            If CmbItemName.Text.Trim <> "" Then
                strsqlSearch = strsqlSearch & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If

            ' Item types are stored one lower than the combo index. Index 2, for example, adds
            ' TypeItems=1, and index 0 adds nothing.
            If CmbType.SelectedIndex = 0 Then
              
            Else
                strsqlSearch = strsqlSearch & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Tax-status index 1 lists untaxed items. Index 2 lists taxed items whose AmountVan
            ' equals Val(CmbVAT.Text), so "15" matches AmountVan=15. Index 0 adds no tax filter.
            If CmbTypeVan.SelectedIndex = 1 Then
                strsqlSearch = strsqlSearch & "  And StatsTax =0"
            ElseIf CmbTypeVan.SelectedIndex = 2 Then
                strsqlSearch = strsqlSearch & "  And StatsTax =1 and AmountVan=" & Val(CmbVAT.Text) & ""
            End If

            Dim stritemname As String = ""
            Dim strgroupname As String = ""
            ' The item-name and group-name columns follow the UI language, so the grid shows
            ' Arabic or English names.
            If currentLanguage = "ar-Sa" Then
                stritemname = "ItemName"
                strgroupname = "MName"
            ElseIf currentLanguage = "en-Us" Then

                stritemname = "ItemNameEng"
                strgroupname = "MNameEng"

            End If

            ' Sr numbers the rows by ID, the same order as ORDER BY ID, so Sr runs 1, 2, 3… down
            ' the grid. A null AmountVan is shown as 0.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & _
            stritemname & " as ItemName, (Select " & strgroupname & " from MainData  Where MDCode=Items.MDCodeGroup) AS Groups,(Select " & _
            strgroupname & " from MainData  Where MDCode=Items.MDCodeUnit) AS Units,isnull(dbo.Items.AmountVan,0) as AmountVan FROM Items" & _
             " Where  ItemID <>'' " & strsqlSearch & " Order By ID ", SqlConstring)
            ' Both parameters are always added, even when their clause was not appended; SQL
            ' Server ignores parameters the text does not use.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")

            MoveRow()

            LBLCOUNT.Text = CStr(DGVINVOICE.Rows.Count)
        Catch ex As Exception
            LBLCOUNT.Text = CStr(DGVINVOICE.Rows.Count)
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Clsmain.DBOperation()
        ' This runs even after a failed search, because the Catch handles the error.
        PleaseWait.Close()
    End Sub
    ''' <summary>
    ''' Makes the last row current so the grid scrolls to the end. Any error in setting the cell is
    ''' ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers are typed with the English keyboard layout.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Releasing Ctrl opens FrmSearchData in mode "4" and copies the chosen number and name into
    ''' both boxes. Any error raised during the lookup is ignored.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Dim frm As FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemNo.Text = frm.NOR
                Me.CmbItemName.Text = frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' This does the same lookup as CmbItemNo_KeyUp, so Ctrl works from either box.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Dim frm As FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemNo.Text = frm.NOR
                Me.CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. F7 and F8 act only while their buttons are enabled,
    ''' which blocks them during a batch. The function never sets a result, so it returns False and
    ''' the key is still processed normally.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Enter) Then

            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If
        If (keyData = Keys.F7) Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DeleteMulteItems()
            End If
        End If
       
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()

        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        
        FillGridSearch()

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DeleteMulteItems()
    End Sub
    ''' <summary>
    ''' The progress bar maximum equals the number of ticked rows, so 5 ticked rows give Maximum 5.
    ''' Disabling Delete and Show also disables F8 and F7 until RunWorkerCompleted turns them back
    ''' on.
    ''' </summary>
    Sub DeleteMulteItems()
        Try
            ' The tax status and amount are copied here on the UI thread so the worker can read them
            ' from St and TaxAmount.
            St = CmbTax.SelectedIndex
            TaxAmount = Val(Me.TxtTaxAmount.Text)
            LastUpdateError = ""
            If CHECKANYCOULMES() Then
                Dim RR As String
                RR = MessageBox.Show(Clsmain.GetMsg("CopyTex"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If RR = vbOK Then
                    Me.progressBar1.Visible = True
                    Dim _obj As New MyWorkerClass()
                    If (Not backgroundWorker1.IsBusy) Then
                        progressBar1.Maximum = CInt(Val(CountRecord))
                        backgroundWorker1.RunWorkerAsync(_obj)
                        BtnDelete.Enabled = False
                        BtnShow.Enabled = False
                    End If
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectCopyN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This runs on the worker thread. X counts rows already updated and is reported before it is
    ''' increased, so three rows report 0, 1 and 2. The one-millisecond sleep gives a short pause
    ''' between rows.
    ''' </summary>
    Sub BtnPostDocument(obj As MyWorkerClass)
        Try

            Dim X As Long = 0
            If CHECKANYCOULMES() = True Then
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.IsNewRow = False Then
                        ' Only rows whose checkbox cell holds True are updated. Unticked rows and
                        ' empty cells are skipped.
                        If (Not IsDBNull(row.Cells("UpdateItems").Value)) And (row.Cells("UpdateItems").Value = True) Then
                            UpdateAllItems(row.Cells("ItemID").Value)
                            backgroundWorker1.ReportProgress(CInt(X), obj)
                            X = X + 1
                            System.Threading.Thread.Sleep(1)
                        End If
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each item gets its own connection. The item's AmountVan is set to TaxAmount and StatsTax to
    ''' St; for example, tax index 1 with amount "15" writes AmountVan=15, StatsTax=1. The log call
    ''' runs only after the update succeeds.
    ''' </summary>
    Sub UpdateAllItems(ItemsNoR As String)
        Dim conn As New SqlConnection()
        Try
            conn.ConnectionString = SqlConstring
            conn.Open()
            Dim cmd As New SqlCommand()
            cmd.Connection = conn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Update Items set AmountVan=" & TaxAmount & ",StatsTax=" & Val(St) & " where  ItemID =@ItemID"
            cmd.Parameters.AddWithValue("@ItemID", ItemsNoR)
            cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل ضريبة الاصناف", 5, 1, ItemsNoR, 0)
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
            ' A failure is stored rather than thrown, so the batch goes on to the next item.
            ' Finally disposes the connection on both paths.
            LastUpdateError = ex.Message
        Finally
            conn.Dispose()
        End Try
    End Sub
    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub
    Private Sub BtnUnselected_Click(sender As Object, e As EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub
    ''' <summary>
    ''' This ticks every grid row, including rows hidden from view by scrolling.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("UpdateItems").Value = True
        Next
    End Sub
    Private Sub SelectALLFalse()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("UpdateItems").Value = False
        Next
    End Sub
    ''' <summary>
    ''' The scan stops at the first ticked row. An empty grid or no ticks returns False, which makes
    ''' DeleteMulteItems show the SelectCopyN message instead.
    ''' </summary>
    Public Function CHECKANYCOULMES() As Boolean
        Dim FindR As Boolean = False
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("UpdateItems").Value = True Then
                FindR = True
                Exit For
            End If
        Next
        Return FindR
    End Function
    ''' <summary>
    ''' Returns the number of ticked rows as an Object, 0 when none are ticked. DeleteMulteItems
    ''' converts it with Val for the progress bar maximum.
    ''' </summary>
    Public Function CountRecord()
        Dim rr As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("UpdateItems").Value = True Then
                rr = Val(rr) + 1
            End If
        Next
        Return rr
    End Function
    ''' <summary>
    ''' Runs on a thread-pool thread. The MyWorkerClass argument is passed on unchanged and comes
    ''' back as the UserState of each progress report.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Try
            Dim obj As MyWorkerClass = DirectCast(e.Argument, MyWorkerClass)
            BtnPostDocument(obj)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The reported value becomes the bar position, and the label adds 1 so
    ''' that value 2 reads "Rows Processed : 3".
    ''' </summary>
    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        Try
            If backgroundWorker1.CancellationPending = False Then
                Dim rr As MyWorkerClass = DirectCast(e.UserState, MyWorkerClass)
                progressBar1.Value = e.ProgressPercentage
                lblTotalRows.Text = "Rows Processed : " & (e.ProgressPercentage + 1).ToString()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs after DoWork ends. Reloading the grid makes the AmountVan column show the values just
    ''' written.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        BtnDelete.Enabled = True
        BtnShow.Enabled = True
        progressBar1.Visible = False
        If LastUpdateError <> "" Then MessageBox.Show(LastUpdateError, Clsmain.GetMsg("HeaderRepN"))
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtTaxAmount_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaxAmount.KeyPress
        ' Digits 48–57, the decimal point (46) and Backspace (8) pass through; every other typed
        ' character is rejected. Val later reads the leading number, so "12.5" gives 12.5.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TxtTaxAmount_TextChanged(sender As Object, e As System.EventArgs) Handles TxtTaxAmount.TextChanged

    End Sub

    Private Sub CmbTax_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbTax.SelectedIndexChanged
        Try
            ' Index 0 disables and zeroes the amount, so that choice writes AmountVan 0 along with
            ' StatsTax 0.
            If CmbTax.SelectedIndex = 0 Then
                Me.TxtTaxAmount.Enabled = False
                Me.TxtTaxAmount.Text = 0
            Else
                Me.TxtTaxAmount.Enabled = True
                Me.TxtTaxAmount.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl opens the group search in mode "10". A returned "0" leaves the current group unchanged.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Dim frm As FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If Not frm.NOR = "0" Then Me.CmbGroups.SelectedValue = frm.NOR
        End Select

    End Sub

    ''' <summary>
    ''' Ctrl opens the company search in mode "13". A returned "0" leaves the current company
    ''' unchanged.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Dim frm As FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If Not frm.NOR = "0" Then Me.CmbCompany.SelectedValue = frm.NOR
        End Select
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The name box switches the keyboard layout to match the UI language, since names are searched
    ''' in that language's column.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If

    End Sub

    Private Sub CmbTypeTax_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbTypeVan.SelectedIndexChanged
        Try
            ' CmbVAT is enabled only for tax-status index 2, the only case in which FillGridSearch
            ' reads CmbVAT.Text.
            If CmbTypeVan.SelectedIndex = 2 Then
                Me.CmbVAT.Enabled = True
                Me.CmbVAT.Focus()
            Else
                Me.CmbVAT.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An instance is passed as the worker argument and the progress UserState, and is read back
    ''' only through DirectCast.
    ''' </summary>
    Public Class MyWorkerClass
        Public EmployeeName As String
        Public EmployeeID As Integer
    End Class

End Class
