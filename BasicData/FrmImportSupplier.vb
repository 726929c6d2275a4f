' Imports supplier records from a semicolon-separated text file into a grid, then saves each grid
' row to the database as a ledger account plus a ProviderCustomers record. Browsing first loads an
' empty-ready table whose columns come from a ProviderCustomers query, then appends one DataRow
' per file line after the header, and the grid is bound to that table. Confirming runs SAVERECORD,
' which opens its own connection, builds the stored-procedure parameter list once and refills it
' for each row, using the shared helper class for account creation and next-number lookups. Tb is
' shared by the fill, read and display steps, so FillDataSupplier must run before ReadFileSql.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmImportSupplier
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the "ProviderCustomers" table that FillDataSupplier fills, ReadFileSql appends to and
    ''' the grid shows.
    ''' </summary>
    Dim Tb As New DataSet()
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder


    Private Sub FrmImportSupplier_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub FillDataSupplier()
        Try
            ' DiscountPriceValue is aliased OpenBalance, so the eleventh file field, the grid
            ' column and SAVERECORD all use that name; any failure here is swallowed and the grid
            ' keeps what it had.
            Ad = New SqlDataAdapter("Select AccID,PCName,PCNameEng,PCPerson,Phone,Fax,Mobile,PCAddress,Email,TaxNo,DiscountPriceValue as OpenBalance  from ProviderCustomers Where PCID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing every table first makes a second browse replace the earlier import instead
            ' of adding to it.
            Tb.Clear()
            Ad.Fill(Tb, "ProviderCustomers")
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Enter is turned into Tab so focus moves to the next control, and Escape closes the form; the
    ''' function ends without Return, so it yields False and the key still goes on to normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim filepath As String
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"

        ' On Cancel, TxtPath keeps its earlier text, so the previous file is read again; with an
        ' empty path Validations1 shows a message and nothing is loaded.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            filepath = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString()

        End If
        If Validations1() = True Then
            Call FillDataSupplier()
            Call ReadFileSql()

        End If
        ' Confirming is only possible when the grid shows at least one row.
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        MoveRow()
    End Sub

    'Read File TextBox
    Public Function ReadFileSql()

        'موشر الانتظار
        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the read blocks the UI thread.
        FrmPleaseWait.Show()
        Application.DoEvents()

        Try
            Dim fileReader As StreamReader = System.IO.File.OpenText(TxtPath.Text)
            Dim MyLine As String
            Dim ArrString As String()
            Dim i As Integer = 0
            ' The first line read is taken as a header and skipped; each later line is split on
            ' ';' and fields are mapped by position, e.g. "A100;Name;NameEng;Person;..." puts
            ' "A100" in AccID and the eleventh field in OpenBalance.
            Do
                MyLine = fileReader.ReadLine()
                If Not IsNothing(MyLine) Then
                    ArrString = MyLine.Split(";"c)
                    If Not i = 0 Then
                        'insert Record From Fill
                        Try
                            Dim nr As DataRow
                            nr = Tb.Tables("ProviderCustomers").NewRow
                            nr("AccID") = ArrString(0)
                            nr("PCName") = ArrString(1)
                            nr("PCNameEng") = ArrString(2)
                            nr("PCPerson") = ArrString(3)
                            nr("Phone") = ArrString(4)
                            nr("Fax") = ArrString(5)
                            nr("Mobile") = ArrString(6)
                            nr("PCAddress") = ArrString(7)
                            nr("Email") = ArrString(8)
                            nr("TaxNo") = ArrString(9)
                            ' Val reads the leading number and ignores the rest, so "12.5abc"
                            ' gives 12.5 and a non-numeric field gives 0.
                            nr("OpenBalance") = Val(ArrString(10))

                            ' A line with fewer than eleven fields, including a blank line, throws
                            ' inside this inner Try and is dropped without a message.
                            Tb.Tables("ProviderCustomers").Rows.Add(nr)
                        Catch ex As Exception

                        End Try

                    End If
                    ' Set after the first non-Nothing line, so only that one line counts as the
                    ' header.
                    i = 1
                End If
            Loop Until MyLine Is Nothing
            fileReader.Close()
            Dim datArray() As Integer = {1}
            ' Closes file number 1 of the Visual Basic file functions, which is separate from the
            ' StreamReader closed just above.
            FileClose(datArray)
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether or not the read succeeded.
        Clsmain.DBOperation()

        FrmPleaseWait.Close()

    End Function

    ''' <summary>
    ''' Only checks that a path was typed; whether the file exists is left to the catch in
    ''' ReadFileSql.
    ''' </summary>
    Function Validations1() As Boolean
        Dim findCtrl As Boolean = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            findCtrl = False
        Else
        End If
        Return findCtrl
    End Function

    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                ' Selecting the AccID cell of the last row scrolls it into view; any error in
                ' doing so is swallowed.
                DataGridView1.CurrentCell = DataGridView1("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BbtCancelDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BbtCancelDevice.Click

        Me.Close()
    End Sub


    ''' <summary>
    ''' Disabling the button after saving stops the same grid from being saved twice until another
    ''' browse enables it again; the message is shown even when some rows failed, since each failure
    ''' already reported itself.
    ''' </summary>
    Private Sub BtnOkDevice_Click(sender As System.Object, e As System.EventArgs) Handles BtnOkDevice.Click
        If DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens its connection outside the Try, so a failed open escapes to the click handler.
    ''' Parameters are added once and later set by index, so positions 0 to 27 must stay in the same
    ''' order as these Add calls.
    ''' </summary>
    Sub SAVERECORD()
        Dim MyConn2 As New SqlConnection
        MyConn2.ConnectionString = SqlConstring
        MyConn2.Open()
        Dim GetcmdSql2 As New SqlCommand
        GetcmdSql2.Connection = MyConn2
        GetcmdSql2.CommandType = CommandType.StoredProcedure
        Dim GetMainAcc As String
        'Save 
        Dim Saving2 As Integer
        Try
            GetcmdSql2.CommandText = "Insert_Customers"
            GetcmdSql2.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            GetcmdSql2.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' Finds the parent account number through the first customer (FrmValueCust 1) of the
            ' current branch; every imported account is placed under it.
            GetMainAcc = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" + BranchID + ")")

            For Each gridrow As DataGridViewRow In DataGridView1.Rows

                If Not gridrow.IsNewRow Then

                    ' Stays False until SaveAcc returns for a new account, so a failure in
                    ' GetCount3 or SaveAcc itself starts no rollback.
                    Dim AccSaved As Boolean = False
                    Try
                        ' Only an account that this row creates is taken back if its insert fails.
                        Dim AccNew As Boolean = Clsmain.GetCount3("TreeAccount", "AccID", gridrow.Cells("AccID").Value.ToString) = "0"
                        ' The string is converted to a number for the comparison: "250" goes to
                        ' SaveAcc as the last argument with 0 before it, while "-40" goes as the
                        ' seventh argument with 0 last; a blank value fails conversion and lands
                        ' in the catch.
                        If gridrow.Cells("OpenBalance").Value.ToString >= 0 Then
                            Call Clsmain.SaveAcc(gridrow.Cells("AccID").Value.ToString, gridrow.Cells("PCName").Value.ToString, GetMainAcc, "False", _
                                                gridrow.Cells("TaxNo").Value.ToString, gridrow.Cells("PCNameEng").Value.ToString, _
                                                 0, gridrow.Cells("OpenBalance").Value.ToString)
                        Else
                            Call Clsmain.SaveAcc(gridrow.Cells("AccID").Value.ToString, gridrow.Cells("PCName").Value.ToString, GetMainAcc, "False", _
                                                gridrow.Cells("TaxNo").Value.ToString, gridrow.Cells("PCNameEng").Value.ToString, _
                                                 gridrow.Cells("OpenBalance").Value.ToString, 0)
                        End If
                        AccSaved = AccNew

                        ' Both numbers are read from the table's current values for every row, so
                        ' each successful insert moves the next row's ID and per-branch code on.
                        GetcmdSql2.Parameters(0).Value = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
                        GetcmdSql2.Parameters(1).Value = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 1, "BranchID", BranchID)
                        GetcmdSql2.Parameters(2).Value = BranchID
                        GetcmdSql2.Parameters(3).Value = gridrow.Cells("PCName").Value.ToString
                        GetcmdSql2.Parameters(4).Value = gridrow.Cells("PCPerson").Value.ToString
                        GetcmdSql2.Parameters(5).Value = gridrow.Cells("Phone").Value.ToString
                        GetcmdSql2.Parameters(6).Value = gridrow.Cells("Fax").Value.ToString
                        GetcmdSql2.Parameters(7).Value = gridrow.Cells("Mobile").Value.ToString
                        GetcmdSql2.Parameters(8).Value = gridrow.Cells("PCAddress").Value.ToString
                        ' Fixed values from here on: CityID 2, empty PBox, Zip and notes, zero
                        ' discount (the opening balance goes to the account, not here),
                        ' FrmValueCust 1 to match the filters above, CountryID 1 and Taxable True.
                        GetcmdSql2.Parameters(9).Value = 2
                        GetcmdSql2.Parameters(10).Value = ""
                        GetcmdSql2.Parameters(11).Value = ""
                        GetcmdSql2.Parameters(12).Value = gridrow.Cells("EMail").Value.ToString
                        GetcmdSql2.Parameters(13).Value = gridrow.Cells("AccID").Value.ToString
                        GetcmdSql2.Parameters(14).Value = 0
                        GetcmdSql2.Parameters(15).Value = 0
                        GetcmdSql2.Parameters(16).Value = 1
                        GetcmdSql2.Parameters(17).Value = 1
                        GetcmdSql2.Parameters(18).Value = 0
                        GetcmdSql2.Parameters(19).Value = 0
                        GetcmdSql2.Parameters(20).Value = ""
                        GetcmdSql2.Parameters(21).Value = ""
                        GetcmdSql2.Parameters(22).Value = 0
                        GetcmdSql2.Parameters(23).Value = gridrow.Cells("TaxNo").Value.ToString
                        GetcmdSql2.Parameters(24).Value = 0
                        GetcmdSql2.Parameters(25).Value = True
                        GetcmdSql2.Parameters(26).Value = gridrow.Cells("PCNameEng").Value.ToString
                        GetcmdSql2.Parameters(27).Value = ""

                        ' A failing row is skipped with a message naming the row and the loop goes
                        ' on. Its ledger account, already saved, is taken back with its opening
                        ' balance.
                        Saving2 = GetcmdSql2.ExecuteNonQuery()

                    Catch ex As Exception
                        ' Row numbers are shown counting from 1, as the Sr column does.
                        MessageBox.Show((gridrow.Index + 1).ToString & ": " & ex.Message)
                        If AccSaved Then
                            ' The account's balances are zeroed before Delete_CardAcc removes it
                            ' for the current FinancialID; if either call throws, the outer catch
                            ' ends the loop silently and later rows are not saved.
                            Clsmain.UpdateBalance("0", "0", gridrow.Cells("AccID").Value.ToString, BranchID)
                            Dim DelAcc As New SqlCommand("Delete_CardAcc", MyConn2)
                            DelAcc.CommandType = CommandType.StoredProcedure
                            DelAcc.Parameters.AddWithValue("@AccID", gridrow.Cells("AccID").Value.ToString)
                            DelAcc.Parameters.AddWithValue("@FinancialID", FinancialID)
                            DelAcc.ExecuteNonQuery()
                        End If
                    End Try



                End If

            Next


        Catch ex As Exception

        End Try
        ' Reached after the loop or after the outer catch, so the command and connection are
        ' released in both cases.
        GetcmdSql2.Dispose()
        MyConn2.Close()
    End Sub



    Private Sub BtnOpenFile_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenFile.Click
        Try
            ' Opens the spreadsheet kept in the application folder with whatever program is
            ' associated with it; a missing file or failure to start is ignored.
            Dim XA As String = Application.StartupPath & "\SupplierData.xlsx"

            System.Diagnostics.Process.Start(XA)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the Sr column 1 to n over all rows on every add, skipping the new-row placeholder,
    ''' so numbering stays continuous after a bind or an appended row; errors, such as a missing Sr
    ''' column, are swallowed.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim i As Integer = 1
            For Each gridrow As DataGridViewRow In DataGridView1.Rows
                If Not gridrow.IsNewRow Then
                    gridrow.Cells("Sr").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
