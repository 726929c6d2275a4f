Module ModPointOfSales
    Public Demo As String = ""
    Public UserNameEnter As String = ""
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = ""
    Public CmdR As String = ""
    Public QuotNo As String = ""
    Public ProdNo As String = ""
    Public PurchNo As String = ""
    Public PreparNo As String = ""
    Public DayR As String = "0"
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public FYear As Boolean = False
    Public SalesmanID As String = ""
    Public FromDateSalesman As String = ""
    Public TODateSalesman As String = ""
    Public CuID As String = ""
    Public currentLanguage As String = ""
    Public ItemsNo As String = ""
    Public Undo As String = ""
    ''' <summary>
    ''' Untyped array of Object with indices 0 to 20, so 21 slots.
    ''' </summary>
    Public ObIn(20)
    Public G As String = ""
    Public NewCardNo As String = "", NewMobieCu As String = "", NewAddreCu As String = "", NewCusName As String = ""

    Public DeriveNo As String = "0"
    Public WaybillNo As String = "0"
    Public EmailCust As String = ""
    Public DeleteDone As String = ""
    Public DeliveryID As String = ""
    Public EmpID As String = ""
    Public SerialNoR As String = ""
    Public NotesItemR As String = ""
    Public SalPerNo As String = ""
    Public PriceSalesman As Integer = 2

    ''' <summary>
    ''' One table is created for the whole process, so every screen shares it and its rows stay
    ''' until something clears them.
    ''' </summary>
    Public TbAddItems As New DataTable

    Public BranchCodeNo As String
    Public UserLoginID As String
    Public BranchID As String
    Public SqlConstring As String
    Public BookNo As String = ""
    Public BooKDate As String = ""
    Public BookTime As String = ""
    Public CurrName As String = ""
    Public CurrCode As String = ""
    Public PartCurr As String = ""
    Public AccNoR As String
    Public BounsTax As String = "False"
    Public SalesmanPosID As Integer = 0
    Public CostCenterPosID As Integer = 0
    Public WarehousePosID As Integer = 0
    Public CashierPosID As Integer = 0
    Public TaxNoCu As String = ""
    Public QtyNo As String = "0"
    Public Price3 As String = "0.00"
    Public FinancialID As String
    Public paramFields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions

    Public Price3D As Integer = 2
    Public DateBefer As String = ""
    Public AmountBefer As String = ""
    Public RecordBefer As Integer = 0
    ''' <summary>
    ''' Sets the keyboard language.
    ''' </summary>
    ''' <param name="culName">Name of the cul.</param>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        ' An unrecognised culture name throws here, before the input language is touched.
        Dim cInfo As New System.Globalization.CultureInfo(culName)
        ' FromCulture returns Nothing when no installed keyboard layout matches the culture.
        Dim inLang As System.Windows.Forms.InputLanguage = _
                    System.Windows.Forms.InputLanguage.FromCulture(cInfo)
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = inLang
    End Sub
    ''' <summary>
    ''' Sets the parameter.
    ''' </summary>
    ''' <param name="paramDef">The param def.</param>
    ''' <param name="paramName">Name of the param.</param>
    ''' <param name="paramValue">The param value.</param>
    Public Sub SetParameter(ByVal paramDef As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions, _
     ByVal paramName As String, ByVal paramValue As Object)
        Dim paramFieldDef As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = paramDef(paramName)
        Dim paramVals As CrystalDecisions.Shared.ParameterValues = paramFieldDef.CurrentValues

        ' Create a new parameter DiscreteValue object and add it to 
        ' the parameter Values object.
        Dim paramDiscValue As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        paramDiscValue.Value = paramValue
        ' Add appends to the values already in CurrentValues rather than replacing them, so each
        ' call leaves any earlier values in place beside the new one.
        paramVals.Add(paramDiscValue)

        ' Apply the current values to the parameter field
        paramFieldDef.ApplyCurrentValues(paramVals)
    End Sub

    ''' <summary>
    ''' The database the session is connected to, for names written as DATABASEN.dbo.Table.
    ''' </summary>
    Public ReadOnly Property DATABASEN As String
        Get
            Return New System.Data.SqlClient.SqlConnectionStringBuilder(SqlConstring).InitialCatalog
        End Get
    End Property

    ''' <summary>
    ''' After an invoice line is deleted, removes the lines that belonged to it: the components of a
    ''' joined item (ProductItem = ItemID) and the offer lines of the same item and batch.
    ''' </summary>
    Public Sub DeleteMulteRows(ByVal Grid As DataGridView, ByVal ItemID As String, ByVal BatchNo As String)
        For i As Integer = Grid.Rows.Count - 1 To 0 Step -1
            Dim R As DataGridViewRow = Grid.Rows(i)
            If R.IsNewRow Then Continue For
            If Convert.ToString(R.Cells("ProductItem").Value) = ItemID Or
               (Convert.ToString(R.Cells("OfferItem").Value) <> "0" And Convert.ToString(R.Cells("ItemID").Value) = ItemID And Convert.ToString(R.Cells("BatchNo").Value) = BatchNo) Then
                Grid.Rows.RemoveAt(i)
            End If
        Next
    End Sub
End Module
