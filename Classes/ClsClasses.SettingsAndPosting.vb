Imports System.Data.SqlClient
Imports Microsoft.Win32
Partial Public Class ClsClasses
    Private Shared Msgs As Dictionary(Of String, String)

    ''' <summary>The short text of a message key, from Messages.txt (key=text lines).</summary>
    Public Function GetMsg(ByVal Key As String) As String
        If Msgs Is Nothing Then
            Dim D As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using R As New IO.StreamReader(GetType(ClsClasses).Assembly.GetManifestResourceStream("Classes.Messages.txt"))
                Do While R.Peek >= 0
                    Dim L As String = R.ReadLine
                    Dim I As Integer = L.IndexOf("="c)
                    If I > 0 Then D(L.Substring(0, I)) = L.Substring(I + 1)
                Loop
            End Using
            Msgs = D
        End If
        Dim S As String = Nothing
        If Key IsNot Nothing AndAlso Msgs.TryGetValue(Key, S) Then Return S
        Return Key
    End Function

    ''' <summary>
    ''' Fills COMBO from Sql (value, Arabic name, English name) after a first row of value 0,
    ''' named "All" for T 1 and empty otherwise.
    ''' </summary>
    Public Sub filldataset(ByVal COMBO As Object, ByVal DS As Object, ByVal Sql As String, ByVal T As String)
        Try
            Dim Tb As New DataTable
            Using DA As New SqlDataAdapter(Sql, SqlConstring)
                DA.Fill(Tb)
            End Using
            Dim R As DataRow = Tb.NewRow
            For I As Integer = 0 To 2
                R(I) = If(I > 0 And Tb.Columns(I).DataType Is GetType(String), If(T = "1", GetMsg("AllN"), ""), CObj(0))
            Next
            Tb.Rows.InsertAt(R, 0)
            COMBO.DataSource = Nothing
            COMBO.ValueMember = Tb.Columns(0).ColumnName
            COMBO.DisplayMember = Tb.Columns(If(currentLanguage = "en-Us", 2, 1)).ColumnName
            COMBO.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetApplicationName() As String
        Return Application.ProductName
    End Function

    ''' <summary>A value the user saved under HKEY_CURRENT_USER\Software\AppName; "" when none.</summary>
    Public Function GetRegValue(ByVal AppName As String, ByVal Key As String) As String
        Try
            Using K = Registry.CurrentUser.OpenSubKey("Software\" & AppName)
                If K IsNot Nothing Then Return Convert.ToString(K.GetValue(Key, ""))
            End Using
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Public Sub SetCommCurrentUserVar(ByVal AppName As String, ByVal Key As String, ByVal Value As Object)
        WriteToRegistry(RegistryHive.CurrentUser, "Software\" & AppName, Key, Convert.ToString(Value))
    End Sub

    ''' <summary>The codes of a MainData group (MFrmValue T) and of all groups under it, comma separated.</summary>
    Public Function LoadTreeGroup(ByVal ID As Object, ByVal Path As String, ByVal T As Object) As String
        Return LoadTree("SELECT MDCode FROM MainData WHERE MFrmValue=@T AND PerNo=@ID", Val(Convert.ToString(ID)).ToString, T)
    End Function

    Public Function LoadTreeCostCenter(ByVal ID As Object, ByVal Path As String) As String
        Return LoadTreeGroup(ID, Path, 5)
    End Function

    ''' <summary>The account AccNo and all accounts under it, each quoted, comma separated.</summary>
    Public Function LoadTreeDate(ByVal AllText As String, ByVal AccNo As String, ByVal Path As String) As String
        Return LoadTree("SELECT AccID FROM TreeAccount WHERE MainAccountNo=@ID", AccNo, Nothing)
    End Function

    ''' <summary>
    ''' The code First and every code under it, walking Sql (@ID the parent, @T the kind). Numeric codes
    ''' (a kind is given) are listed as numbers; account numbers (no kind) are listed quoted.
    ''' </summary>
    Private Function LoadTree(ByVal Sql As String, ByVal First As String, ByVal T As Object) As String
        Dim L As New List(Of String)
        Dim Todo As New Queue(Of String)
        Todo.Enqueue(First)
        Try
            Using Cn As New SqlConnection(SqlConstring)
                Cn.Open()
                While Todo.Count > 0
                    Dim C As String = Todo.Dequeue
                    If L.Contains(C) Then Continue While
                    L.Add(C)
                    Using Cmd As New SqlCommand(Sql, Cn)
                        If T IsNot Nothing Then Cmd.Parameters.AddWithValue("@T", T)
                        Cmd.Parameters.AddWithValue("@ID", C)
                        Using R = Cmd.ExecuteReader
                            While R.Read
                                Todo.Enqueue(If(T Is Nothing, R(0).ToString, Val(R(0).ToString).ToString))
                            End While
                        End Using
                    End Using
                End While
            End Using
        Catch ex As Exception
        End Try
        Return String.Join(",", L.Select(Function(C) If(T Is Nothing, "'" & C.Replace("'", "''") & "'", C)))
    End Function

    Public Sub FILLCOMBOBOX4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        FillList("SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE, FIELD, FIELD1, COMBO)
    End Sub

    Public Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FILLCOMBOBOX6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, "", COMBO)
    End Sub

    ''' <summary>Like FILLCOMBOBOX6, listing only the groups that have no groups under them.</summary>
    Public Sub FILLCOMBOBOX6TREE(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 AND " & FIELD1 & " NOT IN (SELECT PerNo FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 AND PerNo IS NOT NULL) ORDER BY " & FIELD1, FIELD, FIELD1, COMBO, FIELD3)
    End Sub

    Public Sub FILLCOMBOBOXORDERBY6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 ORDER BY " & FIELD1, FIELD, FIELD1, COMBO, FIELD3)
    End Sub

    ''' <summary>The record list of the chart of accounts: account numbers, valued by row ID.</summary>
    Public Sub FILLCOMBOBOXACC4(ByVal TABLE As String, ByVal COMBO As Object)
        FillList("SELECT AccID,ID FROM " & TABLE & " ORDER BY AccID", "AccID", "ID", COMBO)
    End Sub

    ''' <summary>The record list of a document form: FIELD shown, FIELD1 as value, for one branch and form.</summary>
    Public Sub FILLCOMBOBOXUSER8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object, ByVal No As String, ByVal PermissionString As String)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 AND " & FIELD4 & "=@P2 ORDER BY " & FIELD1, FIELD, FIELD1, COMBO, FIELD3, FIELD5)
    End Sub

    Public Sub FILLCOMBOBOXORDERUSER4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object, ByVal No As String, ByVal PermissionString As String)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " ORDER BY " & FIELD1, FIELD, FIELD1, COMBO)
    End Sub

    Public Sub FillCostCenter(ByVal COMBO As Object, ByVal BraID As String)
        filldataset(COMBO, Nothing, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=5 AND MBranchID=" & Val(BraID), "2")
    End Sub

    ''' <summary>Binds COMBO (a combo or list box) to Sql, whose @P1, @P2... are Values.</summary>
    Private Sub FillList(ByVal Sql As String, ByVal Display As String, ByVal ValueField As String, ByVal COMBO As Object, ByVal ParamArray Values() As Object)
        Try
            Dim Tb As DataTable = Table(Sql, Values)
            COMBO.DataSource = Nothing
            COMBO.DisplayMember = Display
            COMBO.ValueMember = ValueField
            COMBO.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub

    Private Function Table(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Dim Tb As New DataTable
        Using DA As New SqlDataAdapter(Sql, SqlConstring)
            For I As Integer = 0 To Values.Length - 1
                DA.SelectCommand.Parameters.AddWithValue("@P" & (I + 1), If(Values(I), ""))
            Next
            DA.Fill(Tb)
        End Using
        Return Tb
    End Function

    ''' <summary>The value behind the name a grid's list column shows (Name itself where no row of the list shows it).</summary>
    Public Function ValueOfName(ByVal Column As DataGridViewComboBoxColumn, ByVal Name As Object) As Object
        For Each A As DataRow In CType(Column.DataSource, DataTable).Rows
            If A(Column.DisplayMember).ToString = Name.ToString Then Return A(Column.ValueMember)
        Next
        Return Name
    End Function

    ''' <summary>True when Text is the supervisor password kept in SettingSystem.PassWordUser (never when none is kept).</summary>
    Public Function SupervisorPassword(ByVal Text As String) As Boolean
        Dim Pass As String = Cell("Select PassWordUser from SettingSystem")
        Return Pass <> "" And Text = Pass
    End Function

    Private Function Cell(ByVal Sql As String, ByVal ParamArray Values() As Object) As String
        Try
            Dim Tb As DataTable = Table(Sql, Values)
            If Tb.Rows.Count > 0 Then Return Tb.Rows(0)(0).ToString
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>GetSetting("D"): the first day the reports show (the start of the financial year); GetSetting(N): account setting N.</summary>
    Public Function GetSetting(ByVal N As Object) As String
        If Convert.ToString(N) = "D" Then
            Dim D As String = Cell("SELECT BeginingFYGr FROM FinancialYear WHERE FinancialID=@P1", FinancialID)
            Return If(D = "", BGINDATE, D)
        End If
        Return GetAccountPost(N)
    End Function

    ''' <summary>Account setting N (see GetAllSetting); "0" when it is not set.</summary>
    Public Function GetAccountPost(ByVal N As Object) As String
        GetAllSetting()
        Return objSettAcc(CInt(N)).ToString
    End Function

    ''' <summary>
    ''' Loads the posting accounts: row SettNo of SettingAccount (SettType 0) into objSettAcc, of
    ''' SettType 1 into objSettAccHR; a number with no row is "0".
    ''' </summary>
    Public Sub GetAllSetting()
        LoadSettings(objSettAcc, 0)
    End Sub

    Public Sub GetAllSettingHR()
        LoadSettings(objSettAccHR, 1)
    End Sub

    Private Sub LoadSettings(ByVal Arr() As Object, ByVal T As Integer)
        For I As Integer = 0 To Arr.Length - 1
            Arr(I) = "0"
        Next
        Try
            For Each R As DataRow In Table("SELECT SettNo,AccID FROM SettingAccount WHERE SettType=@P1", T).Rows
                Dim I As Integer = CInt(R(0))
                If I >= 0 And I < Arr.Length And R(1).ToString <> "" Then Arr(I) = R(1).ToString
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>True when the balance of account AccID is hidden from the user: PermissionStringAcc lists the hidden accounts, comma separated.</summary>
    Public Function GetBalanceAcc(ByVal AccID As Object, ByVal PermissionStringAcc As String) As Boolean
        If PermissionStringAcc Is Nothing Then Return False
        Return Array.IndexOf(PermissionStringAcc.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(S) S.Trim).ToArray, Convert.ToString(AccID).Trim) >= 0
    End Function

    ''' <summary>The user's highest discount percent: cash invoices for T 0, credit invoices for T 1.</summary>
    Public Function DiscountUser(ByVal UserID As String, ByVal Field As String, ByVal T As Object) As String
        Dim D As String = Cell("SELECT " & If(Val(T) = 1, "DiscountCredit", "DiscountCash") & " FROM UsersData WHERE UserID=@P1", UserID)
        Return If(D = "", "0", D)
    End Function

    ''' <summary>The Hijri date as yyyy/MM/dd (computed here: not every runtime lets an Arabic culture take HijriCalendar).</summary>
    Public Function ConvertDateCalendarH(ByVal D As Object) As String
        Dim H As New Globalization.HijriCalendar, T As Date = ToDate(D)
        Return String.Format("{0:0000}/{1:00}/{2:00}", H.GetYear(T), H.GetMonth(T), H.GetDayOfMonth(T))
    End Function

    Public Function ConvertDateCalendarG(ByVal D As Object) As String
        Return ConvertDateCalendar(ToDate(D), "Gregorian", "en-US")
    End Function

    Private Shared Function ToDate(ByVal D As Object) As Date
        If TypeOf D Is Date Then Return CDate(D)
        Return Date.Parse(Convert.ToString(D), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>From the item's line in the invoice returned: its price (T "PR"), tax (T "V") or discount percent (T "DR").</summary>
    Public Function GetPriceReturn(ByVal ItemNo As String, ByVal UnitID As Object, ByVal WareNo As Object, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal T As String) As String
        Dim Col As String = If(T = "PR", "Price", If(T = "V", "TaxPerItem", "CASE WHEN Quantity*Price=0 THEN 0 ELSE DiscountDetails*100/(Quantity*Price) END"))
        Dim V As String = Cell("SELECT " & Col & " FROM ViewAllInvoice_InvoiceDetails WHERE ItemID=@P1 AND UnitID=@P2 AND WareHouseID=@P3 AND BranchID=@P4 AND InvoiceID=@P5 AND FinancialID=@P6 AND FrmValue=@P7", ItemNo, UnitID, WareNo, BraNo, InvoiceNo, Fy, Frm)
        Return If(V = "", "0", V)
    End Function

    ''' <summary>Counts one more printed copy of the document.</summary>
    Public Sub UpdateCopayInNo(ByVal InvoiceNo As String, ByVal BraID As String, ByVal Frm As String)
        Execute("UPDATE AllInvoices SET CopyNo=ISNULL(CopyNo,0)+1 WHERE InvoiceID=@P1 AND BranchID=@P2 AND FrmValue=@P3", InvoiceNo, BraID, Frm)
    End Sub

    ''' <summary>
    ''' After an entry is saved or deleted, sets the debit and credit totals of the accounts of this
    ''' branch and year from their entry lines.
    ''' </summary>
    Public Sub UPDATERECORDGAIDDEBITORCREDIT(ByVal MoveID As String)
        Execute("UPDATE AccountBalance SET " &
                "BalanceDebit=ISNULL((SELECT SUM(D.DebitLocal) FROM MoveGaidDetails D INNER JOIN MoveGaid M ON M.MoveID=D.MovementID WHERE D.AccID=AccountBalance.AccID AND M.BranchID=AccountBalance.BranchID AND M.FinancialID=AccountBalance.FinancialID),0)," &
                "BalanceCredit=ISNULL((SELECT SUM(D.CreditLocal) FROM MoveGaidDetails D INNER JOIN MoveGaid M ON M.MoveID=D.MovementID WHERE D.AccID=AccountBalance.AccID AND M.BranchID=AccountBalance.BranchID AND M.FinancialID=AccountBalance.FinancialID),0) " &
                "WHERE BranchID=@P1 AND FinancialID=@P2", BranchID, FinancialID)
    End Sub

    Private Function Execute(ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
        Try
            Using Cn As New SqlConnection(SqlConstring), Cmd As New SqlCommand(Sql, Cn)
                For I As Integer = 0 To Values.Length - 1
                    Cmd.Parameters.AddWithValue("@P" & (I + 1), If(Values(I), ""))
                Next
                Cn.Open()
                Return Cmd.ExecuteNonQuery
            End Using
        Catch ex As Exception
            writeDebug(ex.Message)
        End Try
        Return 0
    End Function

    ''' <summary>Whether saved documents are posted to the accounts at once (SettingSystem.PostType).</summary>
    Public Function GetPostDoc(ByVal Frm As String) As Boolean
        Dim V As String = Cell("SELECT PostType FROM SettingSystem")
        Return V = "1" Or V.Equals("True", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The item of a batch barcode; "" when the code is no batch number.</summary>
    Public Function GetBatchBarcode(ByVal Barcode As String) As String
        Return Cell("SELECT ItemID FROM Quantity WHERE BatchNo=@P1", Barcode)
    End Function

    ''' <summary>For a unit barcode: its item (T "I") or the unit's quantity (T "U"); "" when unknown.</summary>
    Public Function GetUnitBarcode(ByVal Barcode As String, ByVal T As String) As String
        Return Cell("SELECT " & If(T = "U", "Qty", "ItemID") & " FROM UnitsItems WHERE UnitBarcode=@P1", Barcode)
    End Function

    ''' <summary>The UnitsItems price column of a price list index (as in PricsItems).</summary>
    Public Function GetPrice(ByVal Index As Object) As String
        Dim Cols() As String = {"UnitSalesPrice", "UnitPriceCost", "UnitPriceAverage", "UnitMinSalesPrice", "UnitWholePrice"}
        Dim I As Integer = CInt(Val(Index))
        Return Cols(If(I >= 0 And I < Cols.Length, I, 0))
    End Function

    ''' <summary>The level of a new account under MainAccNo.</summary>
    Public Function ShowLevelAccount(ByVal MainAccNo As String) As String
        Return (Val(Cell("SELECT LevelAccount FROM TreeAccount WHERE AccID=@P1", MainAccNo)) + 1).ToString
    End Function

    ''' <summary>Keeps the from (T "F") or to (T "T") time of the last cash count.</summary>
    Public Sub GetTimeSave(ByVal T As String, ByVal TimeText As String)
        SetCommCurrentUserVar(GetApplicationName, "CashTime" & T, TimeText)
    End Sub

    ''' <summary>An expiry date as yyyy/MM/dd; "" when none is given.</summary>
    Public Function GETEXPIRDATE(ByVal DateText As String) As String
        Dim D As Date
        If Date.TryParse(DateText, D) Then Return D.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture)
        Return ""
    End Function

    ''' <summary>
    ''' Posts a document: one entry (MoveGaid, GaneralType Frm, DocNo) debiting AcDepit and
    ''' crediting AcCredit with Net; a document posted before keeps its entry number and gets new
    ''' lines. Nothing is posted without two different accounts.
    ''' </summary>
    Public Function SAVERECORD(ByVal DateR As String, ByVal TypeR As Integer, ByVal Tb As DataTable, ByVal Net As Object, ByVal AcDepit As Object, ByVal AcCredit As Object, ByVal Frm As Object, ByVal DocNo As String) As Boolean
        Dim De As String = Convert.ToString(AcDepit), Cr As String = Convert.ToString(AcCredit)
        If De = "" Or Cr = "" Or De = "0" Or Cr = "0" Or De = Cr Then Return False
        Dim Cost As Object = 0
        If Tb IsNot Nothing AndAlso Tb.Rows.Count > 0 AndAlso Tb.Columns.Contains("CostCenterID") Then Cost = If(IsDBNull(Tb.Rows(0)("CostCenterID")), 0, Tb.Rows(0)("CostCenterID"))
        Using Cn As New SqlConnection(SqlConstring)
            Cn.Open()
            Dim Tr As SqlTransaction = Cn.BeginTransaction
            Try
                Dim Run = Function(Sql As String, V() As Object) As Object
                              Using Cmd As New SqlCommand(Sql, Cn, Tr)
                                  For I As Integer = 0 To V.Length - 1
                                      Cmd.Parameters.AddWithValue("@P" & (I + 1), V(I))
                                  Next
                                  Return Cmd.ExecuteScalar
                              End Using
                          End Function
                Dim MoveID As Object = Run("SELECT MoveID FROM MoveGaid WHERE DocNo=@P1 AND GaneralType=@P2 AND BranchID=@P3 AND FinancialID=@P4", {DocNo, Frm, BranchID, FinancialID})
                If MoveID Is Nothing OrElse IsDBNull(MoveID) Then
                    MoveID = Run("SELECT ISNULL(MAX(MoveID),0)+1 FROM MoveGaid", {})
                    Run("INSERT INTO MoveGaid (MoveID,MoveCode,DateGr,BranchID,FinancialID,GaneralType,DocNo) VALUES (@P1,@P1,@P2,@P3,@P4,@P5,@P6)", {MoveID, DateR, BranchID, FinancialID, Frm, DocNo})
                Else
                    Run("DELETE FROM MoveGaidDetails WHERE MovementID=@P1", {MoveID})
                End If
                Dim Line As String = "INSERT INTO MoveGaidDetails (MovementID,AccID,DebitLocal,CreditLocal,DateGr,CostCenterID,DocNo,GaneralType,BranchID,FinancialID) VALUES (@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,@P9,@P10)"
                Run(Line, {MoveID, De, Val(Net), 0, DateR, Cost, DocNo, Frm, BranchID, FinancialID})
                Run(Line, {MoveID, Cr, 0, Val(Net), DateR, Cost, DocNo, Frm, BranchID, FinancialID})
                Tr.Commit()
            Catch ex As Exception
                Tr.Rollback()
                writeDebug(ex.Message)
                Return False
            End Try
        End Using
        UpdateBalance(0, 0, 0, De, BranchID, FinancialID)
        UpdateBalance(0, 0, 0, Cr, BranchID, FinancialID)
        UPDATERECORDGAIDDEBITORCREDIT("")
        Return True
    End Function

    ''' <summary>
    ''' Sends Msg to Numbers through the SMS gateway at Address (from the settings file) and returns
    ''' the gateway's trimmed reply, or "" when the gateway can't be reached or refuses the request.
    ''' </summary>
    Private Function SendToGateway(ByVal Address As String, ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String) As String
        Try
            Dim sURL As String
            sURL = Address + "?user=" + Uri.EscapeDataString(UserName) + "&password=" + Uri.EscapeDataString(Password) + "&sender=" + Uri.EscapeDataString(Sender) + "&numbers=" + Uri.EscapeDataString(Numbers) + "&msg=" + Uri.EscapeDataString(Msg)
            Using objStream As System.Net.WebResponse = System.Net.WebRequest.Create(sURL).GetResponse, objReader As New System.IO.StreamReader(objStream.GetResponseStream)
                Return objReader.ReadToEnd.Trim
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>TypeID 0: Msg comes as hex code units from convertToUnicode; "1" is the reply of a sent text.</summary>
    Public Function SendMessageMobiley(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String, ByVal T As String) As String
        Return SendToGateway(SmsMobiley, UserName, Password, Msg, Sender, Numbers)
    End Function

    ''' <summary>TypeID 1.</summary>
    Public Function SendMessageResalty(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String) As String
        Return SendToGateway(SmsResalty, UserName, Password, Msg, Sender, Numbers)
    End Function

    ''' <summary>TypeID 2: "100" is the reply of a sent text; unless T is "C" the reply is also shown through ShowResult4jawaly.</summary>
    Public Function SendMessage4Jawaly(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String, ByVal T As String) As String
        SendMessage4Jawaly = SendToGateway(Sms4Jawaly, UserName, Password, Msg, Sender, Numbers)
        If T <> "C" Then ShowResult4jawaly(SendMessage4Jawaly)
    End Function
End Class
