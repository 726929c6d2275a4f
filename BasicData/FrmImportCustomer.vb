' Loads a semicolon-separated customer file into a grid and then saves each grid row as a ledger
' account plus a customer record. Browsing runs FillDataCustomer first, which builds the
' "ProviderCustomers" table in the shared DataSet from a query filtered on PCID=0. ReadFileSql
' then appends one row per data line to that same table, so it depends on that table already
' existing. SAVERECORD walks the grid rows, saves each account through Clsmain, and then calls the
' Insert_Customers stored procedure. If the insert fails and the account was new for that row, the
' account is removed again.
Imports System.Data.SqlClient
Imports System.IO

Public Class FrmImportCustomer
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillDataCustomer, ReadFileSql and the grid binding, which all use the same table
    ''' inside it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' SAVERECORD declares its own local cmd, which hides this field inside that method.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    Private Sub FrmImportCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub FillDataCustomer()
        Try
            ' DiscountPriceValue is aliased as OpenBalance, so the eleven selected columns match
            ' fields(0) to fields(10) of each file line and the grid's OpenBalance column.
            Ad = New SqlDataAdapter("Select AccID,PCName,PCNameEng,PCPerson,Phone,Fax,Mobile,PCAddress,Email,TaxNo,DiscountPriceValue as OpenBalance  from ProviderCustomers Where PCID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first means a second browse replaces the earlier rows instead of adding to
            ' them; any failure here is ignored silently.
            Tb.Clear()
            Ad.Fill(Tb, "ProviderCustomers")
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab, so it moves focus to the next control, and Escape closes the
    ''' form. The function returns the default False, so the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"
        Dim fPath As String
        ' If the dialog is cancelled, TxtPath keeps its earlier text, so the previous file is read
        ' again when that text is not empty.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fPath = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString()
        End If
        ' Validations1 only checks that a path was entered; a missing file is reported later by
        ' ReadFileSql's message box.
        If Validations1() = True Then
            FillDataCustomer()
            ReadFileSql()
        End If
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        ' Moves the current cell to the last imported row.
        MoveRow()
    End Sub
    ''' <summary>
    ''' Declared without a return type and returns nothing; its result is the rows it adds to Tb.
    ''' </summary>
    Function ReadFileSql()
        Dim WaitFrm As New Classes.FrmPleaseWait
        WaitFrm.Show()
        ' Lets the wait form paint before the blocking file read starts.
        Application.DoEvents()
        Dim mr As StreamReader
        Dim Line As String
        Dim Seperated As Integer = 0
        Dim fields() As String
        Try

            mr = File.OpenText(TxtPath.Text)
            Seperated = 0
            Do
                Line = mr.ReadLine()
                If Not IsNothing(Line) Then
                    ' A plain split with no quote handling, so a value that contains ";" shifts
                    ' every later field by one column.
                    fields = Line.Split(";")
                    ' The first line read only sets the flag, so it is treated as a header. For
                    ' example, a header followed by three lines gives three rows.
                    If Seperated <> 0 Then
                        Dim Dr As DataRow
                        ' A line with fewer than eleven fields throws when an index is read, and
                        ' that line is dropped without any message.
                        Try
                            Dr = Tb.Tables("ProviderCustomers").NewRow
                            Dr("AccID") = fields(0)
                            Dr("PCName") = fields(1)
                            Dr("PCNameEng") = fields(2)
                            Dr("PCPerson") = fields(3)
                            Dr("Phone") = fields(4)
                            Dr("Fax") = fields(5)
                            Dr("Mobile") = fields(6)
                            Dr("PCAddress") = fields(7)
                            Dr("Email") = fields(8)
                            Dr("TaxNo") = fields(9)
                            ' Val reads the leading number, so "12.5x" gives 12.5 and text with no
                            ' number gives 0.
                            Dr("OpenBalance") = Val(fields(10))

                            Tb.Tables("ProviderCustomers").Rows.Add(Dr)
                        Catch ex As Exception

                        End Try
                    End If
                    Seperated = 1
                End If
            Loop Until Line Is Nothing
            mr.Close()
            FileClose(1)
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether or not the read succeeded, because it sits after the Try block. The wait
        ' form is also closed on both paths.
        Clsmain.DBOperation()
        WaitFrm.Close()
    End Function

    Function Validations1() As Boolean
        Validations1 = True
        If TxtPath.Text = "" Then
            ' Message and title text come from Clsmain.GetMsg by key.
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Validations1 = False
        Else
        End If
    End Function
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                ' Selecting the AccID cell of the last row scrolls the grid to it; any error here
                ' is ignored.
                DataGridView1.CurrentCell = DataGridView1("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BbtCancelDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub

    Private Sub BtnOkDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOkDevice.Click
        ' The confirmation below is shown even when some rows failed, because SAVERECORD reports
        ' per-row errors itself and swallows the rest.
        If DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            ' Disabling the button stops the same rows being saved twice; browsing again turns it
            ' back on.
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If
    End Sub
    Sub SAVERECORD()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so a failure to connect reaches the click
        ' handler instead of being swallowed.
        Cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Cn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Insert_Customers"
            ' Parameters are created once and filled by position for each row, so indexes 0 to 27
            ' must stay in this order.
            cmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Dim MainAcc As String
            ' The parent account is taken from whichever customer of this branch with FrmValueCust
            ' = 0 the server returns first.
            MainAcc = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")")
            Dim iResult As Integer
            For Each Row As DataGridViewRow In DataGridView1.Rows
                ' Skips the grid's placeholder row for new entries.
                If Not Row.IsNewRow Then
                    Dim AccSaved As Boolean = False
                    Try
                        ' Only an account that this row creates is taken back if its insert fails.
                        Dim AccNew As Boolean = Clsmain.GetCount3("TreeAccount", "AccID", Row.Cells("AccID").Value.ToString) = "0"
                        ' The sign decides which SaveAcc argument carries the balance. For
                        ' example, 150 is passed as (150, 0), and -40 is passed as (0, "-40").
                        If CDbl(Row.Cells("OpenBalance").Value.ToString) >= 0 Then
                            ' The ledger account is saved before the customer insert. If anything
                            ' later in this Try throws, the row is skipped with a message naming
                            ' the row, and that account and its opening balance are taken back.
                            Clsmain.SaveAcc(Row.Cells("AccID").Value.ToString, Row.Cells("PCName").Value.ToString, MainAcc, "True", Row.Cells("TaxNo").Value.ToString, Row.Cells("PCNameEng").Value.ToString, Row.Cells("OpenBalance").Value.ToString, 0)
                        Else
                            Clsmain.SaveAcc(Row.Cells("AccID").Value.ToString, Row.Cells("PCName").Value.ToString, MainAcc, "True", Row.Cells("TaxNo").Value.ToString, Row.Cells("PCNameEng").Value.ToString, 0, Row.Cells("OpenBalance").Value.ToString)
                        End If
                        ' Set only after SaveAcc returns, so if SaveAcc itself throws, nothing is
                        ' taken back for that row.
                        AccSaved = AccNew
                        ' The ID and code are fetched again for each row, so each insert gets the
                        ' current maximum-based value. The code is scoped to this branch and
                        ' FrmValueCust = 0.
                        cmd.Parameters(0).Value = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
                        cmd.Parameters(1).Value = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 0, "BranchID", BranchID)
                        cmd.Parameters(2).Value = BranchID
                        cmd.Parameters(3).Value = Row.Cells("PCName").Value.ToString
                        cmd.Parameters(4).Value = Row.Cells("PCPerson").Value.ToString
                        cmd.Parameters(5).Value = Row.Cells("Phone").Value.ToString
                        cmd.Parameters(6).Value = Row.Cells("Fax").Value.ToString
                        cmd.Parameters(7).Value = Row.Cells("Mobile").Value.ToString
                        cmd.Parameters(8).Value = Row.Cells("PCAddress").Value.ToString
                        ' Fixed values are written for the fields the file does not carry.
                        cmd.Parameters(9).Value = 2
                        cmd.Parameters(10).Value = ""
                        cmd.Parameters(11).Value = ""
                        cmd.Parameters(12).Value = Row.Cells("EMail").Value.ToString
                        cmd.Parameters(13).Value = Row.Cells("AccID").Value.ToString
                        cmd.Parameters(14).Value = 0
                        cmd.Parameters(15).Value = 0
                        cmd.Parameters(16).Value = 0
                        cmd.Parameters(17).Value = 1
                        cmd.Parameters(18).Value = 0
                        cmd.Parameters(19).Value = 0
                        cmd.Parameters(20).Value = ""
                        cmd.Parameters(21).Value = ""
                        cmd.Parameters(22).Value = 0
                        cmd.Parameters(23).Value = Row.Cells("TaxNo").Value.ToString
                        cmd.Parameters(24).Value = 0
                        cmd.Parameters(25).Value = True
                        cmd.Parameters(26).Value = Row.Cells("PCNameEng").Value.ToString
                        cmd.Parameters(27).Value = ""
                        iResult = cmd.ExecuteNonQuery
                    Catch ex As Exception
                        ' Row.Index + 1 numbers the first grid row as 1 in the message.
                        MessageBox.Show((Row.Index + 1).ToString & ": " & ex.Message)
                        If AccSaved Then
                            ' The balance is set to zero before Delete_CardAcc removes the account
                            ' for the current FinancialID.
                            Clsmain.UpdateBalance("0", "0", Row.Cells("AccID").Value.ToString, BranchID)
                            Dim DelAcc As New SqlCommand("Delete_CardAcc", Cn)
                            DelAcc.CommandType = CommandType.StoredProcedure
                            DelAcc.Parameters.AddWithValue("@AccID", Row.Cells("AccID").Value.ToString)
                            DelAcc.Parameters.AddWithValue("@FinancialID", FinancialID)
                            ' If this clean-up throws, the outer Catch ends the loop, and the
                            ' remaining rows are skipped without a message.
                            DelAcc.ExecuteNonQuery()
                        End If
                    End Try
                End If
            Next
        Catch ex As Exception

        End Try
        ' This disposes the local command, not the form's SqlCommandBuilder field.
        cmd.Dispose()
        Cn.Close()
    End Sub
    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        Try
            Dim Path As String
            ' Opens CustomersData.xlsx from the program folder with its default application; a
            ' missing file or failed launch is ignored.
            Path = Application.StartupPath & "\CustomersData.xlsx"
            System.Diagnostics.Process.Start(Path)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every addition renumbers every non-placeholder row from 1 in the Sr column, so numbers stay
    ''' consecutive. An import of n rows repeats this loop n times.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim I As Integer = 1
            For Each x As DataGridViewRow In DataGridView1.Rows
                If Not x.IsNewRow Then
                    x.Cells("Sr").Value = I
                    I = I + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
