' Stores a file's bytes in DocumentArchive and appends audit rows to AllTransUser, using the
' class-level SqlConstring, BranchID, FinancialID and UserLoginID set elsewhere in the class. Each
' method opens its own SqlConnection and runs text commands, then disposes the command and closes
' the connection. Parameters are added in a fixed order and then filled by index, so the two lists
' must line up. Dates and times are stored as formatted text, not date types. Only the archive
' method uses a transaction and shows errors to the user; the audit methods catch every exception
' and discard it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports MessagingToolkit.QRCode.Codec
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class ClsClasses

    ''' <summary>
    ''' Archives the file at PathR as a binary value in DocumentArchive, together with its title,
    ''' notes, form value and document number and the current BranchID, FinancialID and UserLoginID.
    ''' It returns Nothing in every case; any exception is shown in a message and ends the method.
    ''' </summary>
    Function SaveDocmentArchvie(ByVal InvoiceNoR As String, ByVal TitleR As String _
                               , ByVal NotesR As String, ByVal FrmR As String, ByVal PathR As String, ByVal IDR As String)
        ' The outer Try covers reading the file and opening the connection. A missing or locked
        ' file, or an unreachable server, shows its message here and nothing is written.
        Try
            Dim Fs As New System.IO.FileStream(PathR, System.IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New BinaryReader(Fs)
            ' VB array bounds are upper indexes, so Length - 1 gives exactly Fs.Length bytes. An
            ' empty file gives a zero-length array and an empty binary value is stored.
            Dim b() As Byte = New Byte((Fs.Length - 1)) {}
            Try
                ' Closing the BinaryReader in Finally also closes the FileStream it wraps, so the
                ' file is released even if Read throws.
                br.Read(b, 0, Fs.Length)
            Finally
                br.Close()
            End Try
            Dim filename As String = PathR
            ' Splitting on backslash keeps only the last segment for PathDoc. For example,
            ' "C:\Docs\scan.pdf" gives "C:", "Docs" and "scan.pdf", so "scan.pdf" is stored. A
            ' path with no backslash is stored whole. ArchiveName is an Object, so the Length and
            ' index calls below are resolved late.
            Dim ArchiveName As Object = filename.Split("\")
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            ' A newly created SqlConnection is always Closed, so this check always leads to Open.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim command As New SqlCommand
            Dim Result As Integer
            command.Connection = cn
            command.CommandType = CommandType.Text
            ' The delete and the insert share this transaction, so replacing an archived entry
            ' either fully happens or leaves the old row in place.
            Dim tr As SqlTransaction = cn.BeginTransaction()
            command.Transaction = tr
            Try
                ' A non-empty IDR means "replace": the old row with that ID is deleted first. The
                ' insert below does not supply ID, so the new row does not keep the deleted one's
                ' ID unless the table assigns it.
                If Not IDR = "" Then
                    command.Parameters.Clear()
                    command.CommandText = "Delete from DocumentArchive where ID=@ID"
                    command.Parameters.AddWithValue("@ID", IDR)
                    Result = command.ExecuteNonQuery()
                End If
                command.Parameters.Clear()
                command.CommandText = "INSERT INTO [DocumentArchive]([BranchID],[FinancialID],[UserID],[FrmValue],[DocNo],[PathDoc],[ImageDoc],[Notes],[TitelDoc],[DateInsert],[TimeInsert]) " _
                                      & "VALUES (@BranchID,@FinancialID,@UserID,@FrmValue,@DocNo,@PathDoc,@ImageDoc,@Notes,@TitelDoc,@DateInsert,@TimeInsert)"
                ' These Adds create parameters 0 to 10 in this order. The assignments below set
                ' values by position, so inserting or reordering an Add shifts every later value
                ' into the wrong column.
                command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@PathDoc", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@ImageDoc", SqlDbType.Binary).Direction = ParameterDirection.Input
                command.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@TitelDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' Branch, financial and user values come from class state, not from the arguments,
                ' so they must be set before this call.
                command.Parameters(0).Value = BranchID
                command.Parameters(1).Value = FinancialID
                command.Parameters(2).Value = UserLoginID
                ' FrmR and InvoiceNoR are strings placed in Int parameters. SqlClient converts
                ' them when the command executes, and text that is not numeric makes the insert
                ' throw, which rolls back the delete as well.
                command.Parameters(3).Value = FrmR
                command.Parameters(4).Value = InvoiceNoR
                command.Parameters(5).Value = ArchiveName(ArchiveName.length - 1)
                command.Parameters(6).Value = b
                command.Parameters(7).Value = NotesR
                command.Parameters(8).Value = TitleR
                ' The date is text such as a four-digit year, month and day joined by the date
                ' separator. In .NET format strings "/" and ":" are culture separators, and "hh
                ' ... tt" gives a 12-hour clock with an AM/PM designator.
                command.Parameters(9).Value = Format(Now, "yyyy/MM/dd")
                command.Parameters(10).Value = Format(Now, "hh:mm:ss tt")
                Result = command.ExecuteNonQuery()
                ' The commit is reached only after both the optional delete and the insert
                ' succeed.
                tr.Commit()
            Catch ex As Exception
                ' The transaction is rolled back only while it still has a connection, meaning it
                ' has not been completed. The error is shown, and execution continues to dispose
                ' and close below.
                If tr.Connection IsNot Nothing Then tr.Rollback()
                MessageBox.Show(ex.Message)
            End Try
            ' This cleanup runs after both success and a handled failure of the inner block.
            command.Dispose()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Writes one AllTransUser audit row for a form action, with the user, machine name and the
    ''' caller's branch and number. When TypeFormR is -1, it also records the user's login state in
    ''' UsersLogin according to NameButtonR. Every exception is swallowed, so the caller gets no
    ''' sign of failure.
    ''' </summary>
    Function SaveAllTransfer(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer _
                               , ByVal InvoiceNo As String, ByVal BrID As String)
        ' Any failure opening the connection is silently ignored and no audit row is written.
        Try
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim command As New SqlCommand
            Dim Result As Integer
            command.Connection = cn
            command.CommandType = CommandType.Text
            Try
                command.Parameters.Clear()
                command.CommandText = "INSERT INTO [AllTransUser]([DateCreate],[TimeCreate],[UserID],[DisForm],[TypeForm],[NameButton],[BranchID],[Status],[No],[PcName]) " _
                                      & "VALUES (@DateCreate,@TimeCreate,@UserID,@DisForm,@TypeForm,@NameButton,@BranchID,@Status,@No,@PcName)"
                ' Parameters 0 to 9 are created here and filled by position below, so this order
                ' must match the value assignments.
                command.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                command.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                command.Parameters(2).Value = UserLoginID
                command.Parameters(3).Value = DisFormR
                command.Parameters(4).Value = TypeFormR
                command.Parameters(5).Value = NameButtonR
                ' The audit row uses the BrID argument, while the UsersLogin update below uses the
                ' class-level BranchID; the two can differ.
                command.Parameters(6).Value = BrID
                ' The Integer TypeFormR is compared with "-1" through VB conversion. Status
                ' becomes "True" only for -1 and "False" for any other value. The strings are
                ' converted to the Bit parameter when the command executes.
                If TypeFormR = "-1" Then
                    command.Parameters(7).Value = "True"
                Else
                    command.Parameters(7).Value = "False"
                End If
                command.Parameters(8).Value = InvoiceNo
                ' PcName records the local machine name from My.Computer.
                command.Parameters(9).Value = My.Computer.Name
                Result = command.ExecuteNonQuery()

                ' Login tracking runs only for TypeFormR -1. NameButtonR 0 marks the user active
                ' (StatsUser=1) and stamps branch, machine, date and time. NameButtonR 2 marks the
                ' user inactive. Any other value runs no update, so Result still holds the audit
                ' insert's count.
                If TypeFormR = "-1" Then
                    ' This inner Try isolates login tracking. No transaction is used, so the audit
                    ' row inserted above stays even if these statements fail.
                    Try
                        command.Parameters.Clear()
                        If NameButtonR = 0 Then
                            command.CommandText = "Update UsersLogin set StatsUser=1,BranchID=@BranchID,ServerName=@ServerName ,DateLogin=@DateLogin,TimeLogin=@TimeLogin where UserID=@UserID"
                            command.Parameters.AddWithValue("@BranchID", BranchID)
                            command.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                            command.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                            command.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                            command.Parameters.AddWithValue("@UserID", UserLoginID)
                            Result = command.ExecuteNonQuery()
                        ElseIf NameButtonR = 2 Then
                            command.CommandText = "Update UsersLogin set StatsUser=0 where UserID=@UserID"
                            command.Parameters.AddWithValue("@UserID", UserLoginID)
                            Result = command.ExecuteNonQuery()
                        End If

                        ' A Result of 0 means no UsersLogin row matched the user. Only for
                        ' NameButtonR 0 is a row then inserted with StatsUser 1. For example, a
                        ' user's first login updates 0 rows and then inserts 1. A logout (2) with
                        ' no row inserts nothing.
                        If Result = 0 Then
                            command.Parameters.Clear()
                            If NameButtonR = 0 Then
                                command.CommandText = "Insert Into UsersLogin ([UserID],[BranchID],[ServerName],[StatsUser],[DateLogin],[TimeLogin]) VALUES (@UserID,@BranchID,@ServerName,1,@DateLogin,@TimeLogin)"
                                command.Parameters.AddWithValue("@UserID", UserLoginID)
                                command.Parameters.AddWithValue("@BranchID", BranchID)
                                command.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                                command.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                                command.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                                Result = command.ExecuteNonQuery()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
            End Try
            ' This point is also reached after the inner catch swallows an error, so the
            ' connection is still closed.
            command.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Works like SaveAllTransfer, including the same Status rule and the same UsersLogin tracking
    ''' for TypeFormR -1. It also records a document's amount, count and date before and after a
    ''' change, in six extra columns.
    ''' </summary>
    Function SaveAllTransferDoc(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer _
                               , ByVal InvoiceNo As String, ByVal BrID As String, ByVal AmountBefer As String, ByVal AmountAfter As String, ByVal CountReBefer As String, ByVal CountReAfter As String, ByVal DateBefer As String, ByVal DateAfter As String)
        Try
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim command As New SqlCommand
            Dim Result As Integer
            command.Connection = cn
            command.CommandType = CommandType.Text
            Try
                command.Parameters.Clear()
                command.CommandText = "INSERT INTO [AllTransUser]([DateCreate],[TimeCreate],[UserID],[DisForm],[TypeForm],[NameButton],[BranchID],[Status],[No],[PcName]," _
                                      & "[BeforAmountDoc],[BeforCountReDoc],[BeforDateDoc],[AfterAmountDoc],[AfterCountReDoc],[AfterDateDoc]) " _
                                      & "VALUES (@DateCreate,@TimeCreate,@UserID,@DisForm,@TypeForm,@NameButton,@BranchID,@Status,@No,@PcName,@BeforAmountDoc,@BeforCountReDoc,@BeforDateDoc,@AfterAmountDoc,@AfterCountReDoc,@AfterDateDoc)"
                ' Parameters 0 to 9 match SaveAllTransfer. Indexes 10 to 15 hold the before and
                ' after values, in the order used by the assignments below.
                command.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                ' The amounts are Float parameters that receive strings. A value that does not
                ' convert to a number makes ExecuteNonQuery throw, the catch discards it, and no
                ' audit row is written.
                command.Parameters.Add("@BeforAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@BeforCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BeforDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                command.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                command.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                command.Parameters(2).Value = UserLoginID
                command.Parameters(3).Value = DisFormR
                command.Parameters(4).Value = TypeFormR
                command.Parameters(5).Value = NameButtonR
                ' As in SaveAllTransfer, the audit branch is the BrID argument, not the class
                ' BranchID used for UsersLogin.
                command.Parameters(6).Value = BrID
                ' Status is "True" only when TypeFormR is -1, because the integer is compared with
                ' "-1" through VB conversion.
                If TypeFormR = "-1" Then
                    command.Parameters(7).Value = "True"
                Else
                    command.Parameters(7).Value = "False"
                End If
                command.Parameters(8).Value = InvoiceNo
                command.Parameters(9).Value = My.Computer.Name

                ' The before amount is passed as text and converted to Float only when the command
                ' runs.
                command.Parameters(10).Value = AmountBefer
                ' Val reads the leading number of the string: "3" gives 3 and is stored, while "",
                ' "0" or "abc" give 0 and store NULL. A count of zero is therefore
                ' indistinguishable from a missing count.
                If Val(CountReBefer) = 0 Then
                    command.Parameters(11).Value = DBNull.Value
                Else
                    command.Parameters(11).Value = CountReBefer
                End If
                ' The dates are stored as the caller's text without any parsing or reformatting.
                command.Parameters(12).Value = DateBefer
                command.Parameters(13).Value = AmountAfter
                ' This applies the same zero-to-NULL rule to the after count at index 14.
                If Val(CountReAfter) = 0 Then
                    command.Parameters(14).Value = DBNull.Value
                Else
                    command.Parameters(14).Value = CountReAfter
                End If

                command.Parameters(15).Value = DateAfter

                ' The audit insert completes before login tracking, so it is kept even if the
                ' UsersLogin statements fail.
                Result = command.ExecuteNonQuery()

                ' This is the same UsersLogin update-then-insert sequence as SaveAllTransfer: 0
                ' marks the user active, 2 marks them inactive, and other values change nothing.
                If TypeFormR = "-1" Then
                    Try
                        command.Parameters.Clear()
                        If NameButtonR = 0 Then
                            command.CommandText = "Update UsersLogin set StatsUser=1,BranchID=@BranchID,ServerName=@ServerName ,DateLogin=@DateLogin,TimeLogin=@TimeLogin where UserID=@UserID"
                            command.Parameters.AddWithValue("@BranchID", BranchID)
                            command.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                            command.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                            command.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                            command.Parameters.AddWithValue("@UserID", UserLoginID)
                            Result = command.ExecuteNonQuery()
                        ElseIf NameButtonR = 2 Then
                            command.CommandText = "Update UsersLogin set StatsUser=0 where UserID=@UserID"
                            command.Parameters.AddWithValue("@UserID", UserLoginID)
                            Result = command.ExecuteNonQuery()
                        End If

                        ' Only a login (NameButtonR 0) that matched no existing UsersLogin row
                        ' falls through to the insert.
                        If Result = 0 Then
                            command.Parameters.Clear()
                            If NameButtonR = 0 Then
                                command.CommandText = "Insert Into UsersLogin ([UserID],[BranchID],[ServerName],[StatsUser],[DateLogin],[TimeLogin]) VALUES (@UserID,@BranchID,@ServerName,1,@DateLogin,@TimeLogin)"
                                command.Parameters.AddWithValue("@UserID", UserLoginID)
                                command.Parameters.AddWithValue("@BranchID", BranchID)
                                command.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                                command.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                                command.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                                Result = command.ExecuteNonQuery()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
            End Try
            ' Cleanup also runs after the inner catch has swallowed an error.
            command.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Writes one AllTransUser audit row with an extra AllBranch value. Status is always False and
    ''' UsersLogin is never touched, whatever TypeFormR is. Exceptions are swallowed.
    ''' </summary>
    Function SaveAllTransferItems(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer _
                               , ByVal InvoiceNo As String, ByVal BrID As String, ByVal SpareNo As String)
        Try
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim command As New SqlCommand
            Dim Result As Integer
            command.Connection = cn
            command.CommandType = CommandType.Text
            Try
                command.Parameters.Clear()
                ' AllBranch sits between No and PcName here, which shifts PcName to index 10
                ' compared with SaveAllTransfer.
                command.CommandText = "INSERT INTO [AllTransUser]([DateCreate],[TimeCreate],[UserID],[DisForm],[TypeForm],[NameButton],[BranchID],[Status],[No],[AllBranch],[PcName]) " _
                                      & "VALUES (@DateCreate,@TimeCreate,@UserID,@DisForm,@TypeForm,@NameButton,@BranchID,@Status,@No,@AllBranch,@PcName)"
                command.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@AllBranch", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                command.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                command.Parameters(2).Value = UserLoginID
                command.Parameters(3).Value = DisFormR
                command.Parameters(4).Value = TypeFormR
                command.Parameters(5).Value = NameButtonR
                ' The branch column takes the BrID argument, converted to Int when the command
                ' runs.
                command.Parameters(6).Value = BrID
                ' Status is fixed to "False" here, unlike SaveAllTransfer, which derives it from
                ' TypeFormR.
                command.Parameters(7).Value = "False"
                command.Parameters(8).Value = InvoiceNo
                ' SpareNo is what fills the AllBranch column.
                command.Parameters(9).Value = SpareNo
                command.Parameters(10).Value = My.Computer.Name
                ' A failed insert, such as a BrID that isn't numeric, is discarded by the catch
                ' below.
                Result = command.ExecuteNonQuery()

                If Result > 0 Then
                End If

            Catch ex As Exception
            End Try
            ' The command and connection are released whether or not the insert succeeded.
            command.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Combines SaveAllTransferItems with the before and after document values of
    ''' SaveAllTransferDoc. Status is always False, no login tracking is done, and exceptions are
    ''' swallowed.
    ''' </summary>
    Function SaveAllTransferItemsDoc(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer _
                               , ByVal InvoiceNo As String, ByVal BrID As String, ByVal SpareNo As String, ByVal AmountBefer As String, ByVal AmountAfter As String, ByVal CountReBefer As String, ByVal CountReAfter As String, ByVal DateBefer As String, ByVal DateAfter As String)
        Try
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim command As New SqlCommand
            Dim Result As Integer
            command.Connection = cn
            command.CommandType = CommandType.Text
            Try
                command.Parameters.Clear()
                ' Column order is the SaveAllTransferItems list followed by the six before and
                ' after columns, so the extra values occupy indexes 11 to 16.
                command.CommandText = "INSERT INTO [AllTransUser]([DateCreate],[TimeCreate],[UserID],[DisForm],[TypeForm],[NameButton],[BranchID],[Status],[No],[AllBranch],[PcName]," _
                                      & "[BeforAmountDoc],[BeforCountReDoc],[BeforDateDoc],[AfterAmountDoc],[AfterCountReDoc],[AfterDateDoc]) " _
                                      & "VALUES (@DateCreate,@TimeCreate,@UserID,@DisForm,@TypeForm,@NameButton,@BranchID,@Status,@No,@AllBranch,@PcName,@BeforAmountDoc,@BeforCountReDoc,@BeforDateDoc,@AfterAmountDoc,@AfterCountReDoc,@AfterDateDoc)"
                command.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                command.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@AllBranch", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                command.Parameters.Add("@BeforAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@BeforCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@BeforDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@AfterDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                command.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                command.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                command.Parameters(2).Value = UserLoginID
                command.Parameters(3).Value = DisFormR
                command.Parameters(4).Value = TypeFormR
                command.Parameters(5).Value = NameButtonR
                command.Parameters(6).Value = BrID
                ' Status is always "False", whatever TypeFormR is.
                command.Parameters(7).Value = "False"
                command.Parameters(8).Value = InvoiceNo
                ' SpareNo goes to AllBranch at index 9, and the machine name follows at index 10.
                command.Parameters(9).Value = SpareNo
                command.Parameters(10).Value = My.Computer.Name

                ' The amount text converts to Float at execution. Text that is not numeric causes
                ' an exception that is discarded, and no row is written.
                command.Parameters(11).Value = AmountBefer
                ' Val maps empty, zero or non-numeric counts to 0, which stores NULL. A count such
                ' as "5" is passed through as the string and converted to Int.
                If Val(CountReBefer) = 0 Then
                    command.Parameters(12).Value = DBNull.Value
                Else
                    command.Parameters(12).Value = CountReBefer
                End If
                command.Parameters(13).Value = DateBefer
                command.Parameters(14).Value = AmountAfter
                ' This applies the same rule to the after count at index 15.
                If Val(CountReAfter) = 0 Then
                    command.Parameters(15).Value = DBNull.Value
                Else
                    command.Parameters(15).Value = CountReAfter
                End If

                ' The after date is stored as the caller's text, the same as the before date at
                ' index 13.
                command.Parameters(16).Value = DateAfter

                Result = command.ExecuteNonQuery()

                If Result > 0 Then
                End If
            Catch ex As Exception
            End Try
            ' Reached after success or a swallowed failure, so the connection is closed in both
            ' cases.
            command.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Function
End Class
