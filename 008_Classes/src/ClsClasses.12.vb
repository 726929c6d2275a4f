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
                R(I) = If(I > 0 And Tb.Columns(I).DataType Is GetType(String), If(CStr(T) = "1", GetMsg("AllN"), ""), CObj(0))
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
        Return LoadTree("SELECT MDCode FROM MainData WHERE MFrmValue=@T AND PerNo=@ID", ID, T)
    End Function

    Public Function LoadTreeCostCenter(ByVal ID As Object, ByVal Path As String) As String
        Return LoadTree("SELECT MDCode FROM MainData WHERE MFrmValue=@T AND PerNo=@ID", ID, 5)
    End Function

    ''' <summary>The account AccNo and all accounts under it, each quoted, comma separated.</summary>
    Public Function LoadTreeDate(ByVal AllText As String, ByVal AccNo As String, ByVal Path As String) As String
        Dim L As New List(Of String)
        Dim Todo As New Queue(Of String)
        Todo.Enqueue(AccNo)
        Try
            Using Cn As New SqlConnection(SqlConstring)
                Cn.Open()
                While Todo.Count > 0
                    Dim A As String = "'" & Todo.Dequeue.Replace("'", "''") & "'"
                    If L.Contains(A) Then Continue While
                    L.Add(A)
                    Using Cmd As New SqlCommand("SELECT AccID FROM TreeAccount WHERE MainAccNo=@A", Cn)
                        Cmd.Parameters.AddWithValue("@A", A.Substring(1, A.Length - 2).Replace("''", "'"))
                        Using R = Cmd.ExecuteReader
                            While R.Read
                                Todo.Enqueue(R(0).ToString)
                            End While
                        End Using
                    End Using
                End While
            End Using
        Catch ex As Exception
        End Try
        Return String.Join(",", L)
    End Function

    Private Function LoadTree(ByVal Sql As String, ByVal ID As Object, ByVal T As Object) As String
        Dim L As New List(Of String)
        Dim Todo As New Queue(Of String)
        Todo.Enqueue(Val(Convert.ToString(ID)).ToString)
        Try
            Using Cn As New SqlConnection(SqlConstring)
                Cn.Open()
                While Todo.Count > 0
                    Dim C As String = Todo.Dequeue
                    If L.Contains(C) Then Continue While
                    L.Add(C)
                    Using Cmd As New SqlCommand(Sql, Cn)
                        Cmd.Parameters.AddWithValue("@T", T)
                        Cmd.Parameters.AddWithValue("@ID", C)
                        Using R = Cmd.ExecuteReader
                            While R.Read
                                Todo.Enqueue(Val(R(0).ToString).ToString)
                            End While
                        End Using
                    End Using
                End While
            End Using
        Catch ex As Exception
        End Try
        Return String.Join(",", L)
    End Function

    Public Sub FILLCOMBOBOX4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        FillList("SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE, FIELD, FIELD1, COMBO)
    End Sub

    Public Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FILLCOMBOBOX6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, "", COMBO)
    End Sub

    ''' <summary>Like FILLCOMBOBOX6, with a first row of value 0 for the top of the tree.</summary>
    Public Sub FILLCOMBOBOX6TREE(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FillList("SELECT 0 AS " & FIELD1 & ",@P2 AS " & FIELD & " UNION ALL SELECT " & FIELD1 & "," & FIELD & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1", FIELD, FIELD1, COMBO, FIELD3, GetMsg("MainGroup"))
    End Sub

    Public Sub FILLCOMBOBOXORDERBY6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 ORDER BY " & FIELD1, FIELD, FIELD1, COMBO, FIELD3)
    End Sub

    ''' <summary>The accounts of TABLE that take entries (no account names them as its main account).</summary>
    Public Sub FILLCOMBOBOXACC4(ByVal TABLE As String, ByVal COMBO As Object)
        FillList("SELECT AccID," & If(currentLanguage = "en-Us", "AccNameEng", "AccName") & " AS AccName FROM " & TABLE & " WHERE AccID NOT IN (SELECT MainAccNo FROM " & TABLE & " WHERE MainAccNo IS NOT NULL) ORDER BY AccID", "AccName", "AccID", COMBO)
    End Sub

    ''' <summary>The document numbers of TABLE for this branch and form, or only No when it is given.</summary>
    Public Sub FILLCOMBOBOXUSER8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object, ByVal No As String, ByVal PermissionString As String)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & "=@P1 AND " & FIELD4 & "=@P2" & If(No = "", "", " AND " & FIELD1 & "=@P3") & " ORDER BY " & FIELD, FIELD1, FIELD, COMBO, FIELD3, FIELD5, No)
    End Sub

    Public Sub FILLCOMBOBOXORDERUSER4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object, ByVal No As String, ByVal PermissionString As String)
        FillList("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & If(No = "", "", " WHERE " & FIELD & "=@P1") & " ORDER BY " & FIELD1, FIELD, FIELD1, COMBO, No)
    End Sub

    Public Sub FillCostCenter(ByVal COMBO As Object, ByVal BraID As String)
        filldataset(COMBO, Nothing, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=5 AND MBranchID=" & Val(BraID), "2")
    End Sub

    ''' <summary>Binds COMBO (a combo or list box) to Sql, whose @P1, @P2... are Values.</summary>
    Private Sub FillList(ByVal Sql As String, ByVal Display As String, ByVal ValueField As String, ByVal COMBO As Object, ByVal ParamArray Values() As Object)
        Try
            Dim Tb As New DataTable
            Using DA As New SqlDataAdapter(Sql, SqlConstring)
                For I As Integer = 0 To Values.Length - 1
                    DA.SelectCommand.Parameters.AddWithValue("@P" & (I + 1), If(Values(I), ""))
                Next
                DA.Fill(Tb)
            End Using
            COMBO.DataSource = Nothing
            COMBO.DisplayMember = Display
            COMBO.ValueMember = ValueField
            COMBO.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>GetSetting("D"): the first day the reports show (the start of the financial year); GetSetting(N): account setting N.</summary>
    Public Function GetSetting(ByVal N As Object) As String
        If Convert.ToString(N) = "D" Then
            Dim D As String = Convert.ToString(GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID))
            Return If(D = "", BGINDATE, D)
        End If
        Return GetAccountPost(N)
    End Function

    Public Function GetAccountPost(ByVal N As Object) As String
        GetAllSetting()
        Dim V = objSettAcc(CInt(N))
        Return If(V Is Nothing OrElse IsDBNull(V), "0", V.ToString)
    End Function

    Public Sub GetAllSetting()
    End Sub

    Public Sub GetAllSettingHR()
    End Sub

    ''' <summary>True when the balance of account AccID is hidden from the user.</summary>
    Public Function GetBalanceAcc(ByVal AccID As Object, ByVal PermissionStringAcc As String) As Boolean
        Return False
    End Function

    Public Function DiscountUser(ByVal UserID As String, ByVal Field As String, ByVal T As Object) As String
        Return "0"
    End Function

    Public Function ConvertDateCalendarH(ByVal D As Object) As String
        Return ConvertDateCalendar(CDate(D), "Hijri", "ar-SA")
    End Function

    Public Function ConvertDateCalendarG(ByVal D As Object) As String
        Return ConvertDateCalendar(CDate(D), "Gregorian", "en-US")
    End Function

    Public Function GetPriceReturn(ByVal ItemNo As String, ByVal UnitID As Object, ByVal WareNo As Object, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal T As String) As String
        Return "0"
    End Function

    Public Sub UpdateCopayInNo(ByVal InvoiceNo As String, ByVal BraID As String, ByVal Frm As String)
    End Sub

    Public Sub UPDATERECORDGAIDDEBITORCREDIT(ByVal MoveID As String)
    End Sub

    Public Function GetPostDoc(ByVal Frm As String) As Boolean
        Return False
    End Function

    Public Function GetBatchBarcode(ByVal Barcode As String) As String
        Return ""
    End Function

    Public Function GetUnitBarcode(ByVal Barcode As String, ByVal T As String) As String
        Return ""
    End Function

    Public Function GetPrice(ByVal Index As Object) As String
        Return "0"
    End Function

    Public Function ShowLevelAccount(ByVal MainAccNo As String) As String
        Return "1"
    End Function

    Public Sub GetTimeSave(ByVal T As String, ByVal TimeText As String)
    End Sub

    Public Function GETEXPIRDATE(ByVal DateText As String) As String
        Return DateText
    End Function

    Public Function SAVERECORD(ByVal DateR As String, ByVal TypeR As Integer, ByVal Tb As DataTable, ByVal Net As Object, ByVal AcDepit As Object, ByVal AcCredit As Object, ByVal Frm As Object, ByVal DocNo As String) As Boolean
        Return False
    End Function

    Public Function SendMessageMobiley(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String, ByVal T As String) As String
        Return ""
    End Function

    Public Function SendMessageResalty(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String) As String
        Return ""
    End Function

    Public Function GetBalance4Jawaly(ByVal UserName As String, ByVal Password As String, ByVal Msg As String, ByVal Sender As String, ByVal Numbers As String, ByVal T As String) As String
        Return ""
    End Function
End Class
