' Imports employee records from a semicolon-separated text file into a preview grid, then writes
' each previewed row to the database as an employee record, an account and a contract. Browsing
' fills the shared DataSet Tb. FillDatamployees loads an empty EmployeesDetails table with an
' extra Salary column, ReadFileSql appends one row per data line, and DataGridView1 is bound to
' that table. The OK button calls SAVERECORD, which walks the grid rows: it saves the account,
' inserts the employee, logs it and calls SAVERECORDCON for a contract on its own connection.
' Values are read from the grid cells at save time, so any edit made in the grid after import is
' what gets written.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class FrmImportEmployees
    ''' <summary>
    ''' One helper instance shared by every method of the form for messages, lookups, saves and
    ''' logging.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds only the EmployeesDetails preview table. It is cleared and refilled on each browse,
    ''' and the grid is bound to it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub FrmImportEmployees_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Builds the empty table that ReadFileSql fills. It must run before ReadFileSql, which looks
    ''' the table up by name and adds rows with the columns set up here. Any error leaves the grid
    ''' and Tb as they were.
    ''' </summary>
    Private Sub FillDatamployees()
        Try
            ' The EmployeeID=0 filter loads the table's column set for the preview. "0.0 as Salary"
            ' adds a decimal Salary column that EmployeesDetails lacks, so the file's salary, with
            ' its fraction, can be held until the contract is written.
            Ad = New SqlClient.SqlDataAdapter("Select EmployeeCode,AccID,EmployeeNameA,EmployeeNameE,DOBGR,AddressA,Phone,Mobile,Email,PassportNo,ResidenceNo,0.0 as Salary  from EmployeesDetails Where EmployeeID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clear drops the rows of every table in Tb but keeps their columns. A second browse
            ' therefore starts from an empty table instead of adding the new file's rows to the
            ' old ones.
            Tb.Clear()
            ' Filling under the same table name reuses the existing table in Tb rather than adding
            ' a second one.
            Ad.Fill(Tb, "EmployeesDetails")
            DataGridView1.DataSource = Tb.Tables("EmployeesDetails")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab key press so it moves focus to the next control, and Escape
    ''' closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Picks the file, reloads the preview from it, enables the OK button when the grid has rows,
    ''' and moves to the last row.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"
        Dim FileName As String
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FileName = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        ' This runs even when the dialog is cancelled. A path left from an earlier browse is then
        ' read again, and an empty path shows a message and loads nothing.
        If Validations1() = True Then
            FillDatamployees()
            ReadFileSql()
        End If
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        ' MoveRow goes after loading so that the selection lands on the last imported row.
        MoveRow()
    End Sub
    ''' <summary>
    ''' Reads the file at TxtPath line by line into Tb while a wait form is shown. DoEvents lets the
    ''' wait form paint before the blocking read starts. A failure to open or read the file shows
    ''' its message, and the grid keeps whatever rows were added before the failure.
    ''' </summary>
    Public Function ReadFileSql()
        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()
        Try
            Dim ReadFile As System.IO.StreamReader = System.IO.File.OpenText(TxtPath.Text)
            Dim strData As String
            Dim RecordArray() As String
            Dim i As Integer = 0
            Dim rowss As DataRow
            Do
                strData = ReadFile.ReadLine

                If Not IsNothing(strData) Then
                    ' Fields are taken by position: 0 EmployeeCode, 1 AccID, 2 and 3 the two
                    ' names, 4 DOBGR, 5 AddressA, 6 Phone, 7 Mobile, 8 Email, 9 PassportNo, 10
                    ' ResidenceNo, 11 Salary. A line needs at least 12 fields, and any after the
                    ' twelfth are ignored.
                    RecordArray = strData.Split(";")
                    ' i is 0 only for the first line read, so that line is treated as a header and
                    ' never imported.
                    If i <> 0 Then
                        ' A bad line is skipped without a message. For example, an empty line
                        ' splits into one field, so RecordArray(1) throws. The half-filled row is
                        ' never added because Rows.Add is not reached.
                        Try
                            rowss = Tb.Tables("EmployeesDetails").NewRow
                            rowss("EmployeeCode") = RecordArray(0)
                            rowss("AccID") = RecordArray(1)
                            rowss("EmployeeNameA") = RecordArray(2)
                            rowss("EmployeeNameE") = RecordArray(3)
                            rowss("DOBGR") = RecordArray(4)
                            rowss("AddressA") = RecordArray(5)
                            rowss("Phone") = RecordArray(6)
                            rowss("Mobile") = RecordArray(7)
                            rowss("Email") = RecordArray(8)
                            rowss("PassportNo") = RecordArray(9)
                            rowss("ResidenceNo") = RecordArray(10)
                            ' Val reads only leading digits with a period as the decimal sign.
                            ' "1500.50" gives 1500.5, "1,500" gives 1, and text gives 0.
                            rowss("Salary") = Val(RecordArray(11))
                            Tb.Tables("EmployeesDetails").Rows.Add(rowss)
                        Catch ex As Exception
                        End Try
                    End If
                    ' From the second line on, i stays 1, so every later non-empty line is treated
                    ' as data.
                    i = 1
                End If
            Loop Until strData Is Nothing
            ReadFile.Close()
            FileClose(1)
            ' Rebinding here shows the rows added by the loop, including when the table was
            ' already bound by FillDatamployees.
            DataGridView1.DataSource = Tb.Tables("EmployeesDetails")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' DBOperation is called whether or not the file was read successfully.
        Call Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Function
    ''' <summary>
    ''' Only checks that a path was entered. Whether the file exists or is readable is left to
    ''' ReadFileSql.
    ''' </summary>
    Function Validations1() As Boolean
        ''''''''''' validation '''''''''''''
        Dim ret As Boolean = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()

            ret = False
        Else

        End If

        Return ret
    End Function
    ''' <summary>
    ''' Makes the AccID cell of the last grid row current, which scrolls it into view. Errors, such
    ''' as the column missing or the cell not being selectable, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BbtCancelDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves only when the grid has rows. The button is disabled either way, so the same rows
    ''' cannot be saved twice without browsing again.
    ''' </summary>
    Private Sub BtnOkDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOkDevice.Click
        If DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            ' Shown once the loop finishes, however many rows were saved; SAVERECORD shows the
            ' error of each row that failed.
            MessageBox.Show(("تم نقل البيانات الى الملف الحالي"), ("نقل البيانات"))
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Inserts one employee per grid row, reusing one connection and one parameterised command for
    ''' all rows. For each row, in order: the account is saved, the employee is inserted, the insert
    ''' is logged, and SAVERECORDCON adds the contract.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim MaxRecord As String
        Dim SqlConnectionclass As New SqlClient.SqlConnection
        SqlConnectionclass.ConnectionString = SqlConstring
        SqlConnectionclass.Open()
        Dim SqlCommandclass As SqlClient.SqlCommand
        SqlCommandclass = New SqlClient.SqlCommand
        SqlCommandclass.Connection = SqlConnectionclass
        SqlCommandclass.CommandType = CommandType.Text
        Try
            ''''''''''''''''''''''''' Insert Record  '''''''''''''''''''''''
            SqlCommandclass.CommandText = "INSERT INTO dbo.EmployeesDetails  (EmployeeCode,EmployeeNameA,EmployeenameE,GenderID,DOBHI,DOBGR,ReligionID,BloodType, Qualification,Major,Nationality, MaritalStatus,Dependents, AddressA,AddressE,	 Phone,	 Mobile,Email, SponsorName,	 SponsorPhone, SponsorAddress,ProfessionsID,BranchID,ResidenceNo,PassportNo,ChType,DepartmentID,Manager,HireDate,CategoryID,JObID,Status, BankName ,BankAccountNo,AccID,AccIDDe,AccIDE,AccIDO,AccIDL,CostCenterID,Passwords) VALUES (@EmployeeCode,@EmployeeNameA,@EmployeenameE,@GenderID,@DOBHI,@DOBGR,@ReligionID,@BloodType, @Qualification,@Major,@Nationality, @MaritalStatus,@Dependents, @AddressA,@AddressE,	 @Phone,	 @Mobile,@Email, @SponsorName,	 @SponsorPhone, @SponsorAddress,@ProfessionsID,@BranchID,@ResidenceNo,@PassportNo,@ChType,@DepartmentID,@Manager,@HireDate,@CategoryID,@JObID,@Status, @BankName ,@BankAccountNo,@AccID,@AccIDDe,@AccIDE,@AccIDO,@AccIDL,@CostCenterID,@Passwords)"
            ' The 41 parameters are added here by name but filled below by index, 0 to 40. Adding,
            ' removing or reordering one means the index assignments below must be changed to
            ' match.
            SqlCommandclass.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@EmployeeNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@EmployeeNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@GenderID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@DOBHI", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@DOBGR", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ReligionID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@BloodType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Qualification", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Major", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Nationality", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@MaritalStatus", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Dependents", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AddressA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AddressE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Email", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@SponsorName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@SponsorPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@SponsorAddress", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ProfessionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@BranchID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ResidenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@PassportNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ChType", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Manager", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@HireDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@CategoryID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@JObID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Status", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@BankName", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@BankAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AccIDDe", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AccIDE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AccIDO", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@AccIDL", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Passwords", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input

            ' Looked up once before the loop, so every row passes the same MaxRecord to SaveAcc.
            MaxRecord = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(Select TOP 1 AccIDDe as Max from EmployeesDetails)")
            ' Each row has its own Try, so a failing row is skipped and the rows after it are
            ' still saved. The steps for a row are not in a transaction. If the insert fails after
            ' SaveAcc, the account that this row created is deleted again.
            For Each RowDGV As DataGridViewRow In DataGridView1.Rows
                ' Skips the empty placeholder row that the grid shows for new entries.
                If Not RowDGV.IsNewRow Then
                    Dim AccSaved As Boolean = False
                    Try
                        ' Only an account that this row creates is taken back if its insert fails.
                        Dim AccNew As Boolean = Clsmain.GetCount3("TreeAccount", "AccID", RowDGV.Cells("AccID").Value.ToString()) = "0"
                        ' AccNew must be read before SaveAcc, because once SaveAcc has run the
                        ' AccID would already be counted. AccSaved is set only after SaveAcc
                        ' returns, so a SaveAcc that throws leaves nothing to delete.
                        Clsmain.SaveAcc(RowDGV.Cells("AccID").Value.ToString(), RowDGV.Cells("EmployeeNameA").Value.ToString(), MaxRecord, "True", "", RowDGV.Cells("EmployeeNameE").Value.ToString(), (0), (0))
                        AccSaved = AccNew
                        ' Empty cells from the bound table hold DBNull, whose ToString is an empty
                        ' string, so blank file fields are saved as empty text.
                        SqlCommandclass.Parameters(0).Value = (RowDGV.Cells("EmployeeCode").Value.ToString())
                        SqlCommandclass.Parameters(1).Value = (RowDGV.Cells("EmployeeNameA").Value.ToString())
                        SqlCommandclass.Parameters(2).Value = (RowDGV.Cells("EmployeeNameE").Value.ToString())
                        SqlCommandclass.Parameters(3).Value = (1)
                        ' IsDate and CDate use the current culture. A DOBGR that parses gets a
                        ' Hijri text form for DOBHI, and any other value leaves DOBHI empty while
                        ' the raw text still goes to DOBGR.
                        If IsDate(RowDGV.Cells("DOBGR").Value.ToString()) Then
                            SqlCommandclass.Parameters(4).Value = Clsmain.ConvertDateCalendar(CDate(RowDGV.Cells("DOBGR").Value.ToString()), "Hijri", "ar-Sa") 'DOBHI
                        Else
                            SqlCommandclass.Parameters(4).Value = ("")
                        End If

                        SqlCommandclass.Parameters(5).Value = (RowDGV.Cells("DOBGR").Value.ToString()) 'DOBGR
                        SqlCommandclass.Parameters(6).Value = (0)
                        SqlCommandclass.Parameters(7).Value = (0)
                        SqlCommandclass.Parameters(8).Value = (0)
                        SqlCommandclass.Parameters(9).Value = ("")
                        SqlCommandclass.Parameters(10).Value = (0)
                        SqlCommandclass.Parameters(11).Value = (0)
                        SqlCommandclass.Parameters(12).Value = (0)
                        SqlCommandclass.Parameters(13).Value = (RowDGV.Cells("AddressA").Value.ToString())
                        ' AddressE receives the same AddressA text, because the file has only one
                        ' address field.
                        SqlCommandclass.Parameters(14).Value = (RowDGV.Cells("AddressA").Value.ToString())
                        SqlCommandclass.Parameters(15).Value = (RowDGV.Cells("Phone").Value.ToString())
                        SqlCommandclass.Parameters(16).Value = (RowDGV.Cells("Mobile").Value.ToString())
                        SqlCommandclass.Parameters(17).Value = (RowDGV.Cells("Email").Value.ToString())
                        SqlCommandclass.Parameters(18).Value = (0)
                        SqlCommandclass.Parameters(19).Value = ("")
                        SqlCommandclass.Parameters(20).Value = ("")
                        SqlCommandclass.Parameters(21).Value = (0)
                        ' The branch comes from the shared BranchID value, so every imported
                        ' employee goes to the same branch.
                        SqlCommandclass.Parameters(22).Value = (BranchID)
                        SqlCommandclass.Parameters(23).Value = (RowDGV.Cells("ResidenceNo").Value.ToString()) 'ResidenceNo
                        SqlCommandclass.Parameters(24).Value = (RowDGV.Cells("PassportNo").Value.ToString()) 'PassportNo
                        SqlCommandclass.Parameters(25).Value = (False)
                        SqlCommandclass.Parameters(26).Value = (0)
                        SqlCommandclass.Parameters(27).Value = (0)
                        ' HireDate is always the same fixed date string and does not come from the
                        ' file.
                        SqlCommandclass.Parameters(28).Value = ("2010/01/01")
                        SqlCommandclass.Parameters(29).Value = (0)
                        SqlCommandclass.Parameters(30).Value = (0)
                        SqlCommandclass.Parameters(31).Value = (1)
                        SqlCommandclass.Parameters(32).Value = (0)
                        SqlCommandclass.Parameters(33).Value = (0)
                        ' AccID, AccIDDe, AccIDE, AccIDO and AccIDL all receive the row's single
                        ' AccID.
                        SqlCommandclass.Parameters(34).Value = (RowDGV.Cells("AccID").Value.ToString())
                        SqlCommandclass.Parameters(35).Value = (RowDGV.Cells("AccID").Value.ToString())
                        SqlCommandclass.Parameters(36).Value = (RowDGV.Cells("AccID").Value.ToString())
                        SqlCommandclass.Parameters(37).Value = (RowDGV.Cells("AccID").Value.ToString())
                        SqlCommandclass.Parameters(38).Value = (RowDGV.Cells("AccID").Value.ToString())
                        SqlCommandclass.Parameters(39).Value = (0)
                        SqlCommandclass.Parameters(40).Value = ("")
                        Dim RowsAffected As Integer = SqlCommandclass.ExecuteNonQuery()
                        ' The employee now holds the account, so it stays.
                        AccSaved = False
                        ' Logged with code 7 and the employee code right after the insert, before
                        ' the contract is attempted.
                        Clsmain.SaveAllTransfer("إضافة موظف", 7, 0, RowDGV.Cells("EmployeeCode").Value.ToString(), 0)
                        ' Salary reaches SAVERECORDCON as invariant text and is parsed again there
                        ' with Val.
                        SAVERECORDCON(RowDGV.Cells("EmployeeCode").Value.ToString(), Convert.ToString(RowDGV.Cells("Salary").Value, System.Globalization.CultureInfo.InvariantCulture))
                    Catch ex As Exception
                        ' Index + 1 matches the Sr numbering shown in the grid, so the message
                        ' points at the visible row.
                        MessageBox.Show((RowDGV.Index + 1).ToString & ": " & ex.Message)
                        If AccSaved Then
                            ' The delete runs on the same open connection as the insert. If it
                            ' throws, the exception leaves the row's Catch and reaches the outer
                            ' Catch, which ends the loop for the remaining rows.
                            Dim DelAcc As New SqlCommand("Delete_CardAcc", SqlConnectionclass)
                            DelAcc.CommandType = CommandType.StoredProcedure
                            DelAcc.Parameters.AddWithValue("@AccID", RowDGV.Cells("AccID").Value.ToString())
                            DelAcc.Parameters.AddWithValue("@FinancialID", FinancialID)
                            DelAcc.ExecuteNonQuery()
                        End If
                    End Try
                End If
            Next
        Catch ex As Exception
        End Try

        ' Runs after the outer Try, so the command and connection are released even when the loop
        ' ends early.
        SqlCommandclass.Dispose()
        SqlConnectionclass.Close()
    End Sub
    ''' <summary>
    ''' Inserts one contract for an employee on its own connection and logs it when a row was
    ''' written. Errors are shown with the employee code and caught here. A failed contract
    ''' therefore does not reach SAVERECORD's Catch, and the employee and account stay.
    ''' </summary>
    Public Sub SAVERECORDCON(ByVal Emp As String, ByVal Salary As String)
        ' The ContractID comes from a helper that is given the Contracts table and its ContractID
        ' column, and it is also used in the log entry.
        Dim MaxRecord As String = Clsmain.MaxRecord2("Contracts", "ContractID")
        Dim SqlConnectionclass As New SqlClient.SqlConnection
        SqlConnectionclass.ConnectionString = SqlConstring
        SqlConnectionclass.Open()
        Dim SqlCommandclass As SqlClient.SqlCommand
        SqlCommandclass = New SqlClient.SqlCommand
        SqlCommandclass.Connection = SqlConnectionclass
        SqlCommandclass.CommandType = CommandType.Text
        Try
            ''''''''''''''''''''''''' Insert Contract  '''''''''''''''''''''''
            ''''''''''''''''''''''''' Insert Contract  '''''''''''''''''''''''
            SqlCommandclass.Parameters.Clear()
            SqlCommandclass.CommandText = "Insert into Contracts (ContractID,EmployeeCode,ContractType,ContractStatusID,ContractStart,ContractEnd,WorkingDays,WorkingHours,NoOfVacationDay,NoOfTicket,PayType,BasicSalary,HousingAllow,TransAllow,HealthInsurance,OtherAllow,TicketAmount,Net,SocialnsuranceAmount) Values (@ContractID,@EmployeeCode,@ContractType,@ContractStatusID,@ContractStart,	@ContractEnd,@WorkingDays,@WorkingHours,@NoOfVacationDay,@NoOfTicket,@PayType,@BasicSalary,	@HousingAllow,@TransAllow,@HealthInsurance,@OtherAllow,@TicketAmount,@Net,@SocialnsuranceAmount)"
            SqlCommandclass.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ContractType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ContractStatusID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ContractStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@ContractEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@WorkingDays", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@NoOfVacationDay", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@NoOfTicket", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@TicketAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommandclass.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input

            SqlCommandclass.Parameters(0).Value = (MaxRecord)
            SqlCommandclass.Parameters(1).Value = (Emp)
            SqlCommandclass.Parameters(2).Value = (1)
            SqlCommandclass.Parameters(3).Value = (1)
            ' The start date is stored as text in the form yyyy/MM/dd.
            SqlCommandclass.Parameters(4).Value = (Format(Now, "yyyy/MM/dd"))
            ' The formatted start is parsed back to a date and moved 12 months on. DateAdd keeps
            ' the day where it can, so a start on 29 February ends on 28 February.
            SqlCommandclass.Parameters(5).Value = (Format(DateAdd("m", 12, Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd"))
            SqlCommandclass.Parameters(6).Value = (0)
            SqlCommandclass.Parameters(7).Value = (0)
            SqlCommandclass.Parameters(8).Value = (0)
            SqlCommandclass.Parameters(9).Value = (0)
            SqlCommandclass.Parameters(10).Value = (0)
            ' BasicSalary and Net both take the salary, and every allowance is 0. For example, a
            ' salary of 1500.5 arrives as "1500.5", and Val returns 1500.5 for both.
            SqlCommandclass.Parameters(11).Value = (Val(Salary))
            SqlCommandclass.Parameters(12).Value = (0)
            SqlCommandclass.Parameters(13).Value = (0)
            SqlCommandclass.Parameters(14).Value = (0)
            SqlCommandclass.Parameters(15).Value = (0)
            SqlCommandclass.Parameters(16).Value = (0)
            SqlCommandclass.Parameters(17).Value = (Val(Salary))
            SqlCommandclass.Parameters(18).Value = (0)
            Dim RowsAffected As Integer = SqlCommandclass.ExecuteNonQuery()
            ' The contract is logged with code 104 only when the insert reports at least one row.
            If RowsAffected > 0 Then
                Clsmain.SaveAllTransfer("إضافة عقد موظف", 104, 0, MaxRecord, 0)
            End If
        Catch ex As Exception
            MessageBox.Show(Emp & ": " & ex.Message)
        End Try
        SqlCommandclass.Dispose()
        SqlConnectionclass.Close()
    End Sub

    ''' <summary>
    ''' Opens EmployeeData.xlsx from the application folder with whatever program the system
    ''' associates with it. A missing file or a missing program is ignored.
    ''' </summary>
    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        Try
            Dim ex As String = Application.StartupPath & "\EmployeeData.xlsx"
            System.Diagnostics.Process.Start(ex)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the Sr column 1, 2, 3 and so on over every real row each time rows are added,
    ''' skipping the placeholder row. Binding a file of n rows can raise this event once per row,
    ''' renumbering the whole grid each time.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In Me.DataGridView1.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
