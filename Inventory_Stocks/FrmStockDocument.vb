Imports System.Data.SqlClient
''' <summary>
''' Shows one stock document of AllInvoices (header and lines) of this branch and year.
''' </summary>
Public Class FrmStockDocument
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Each derived form sets this in its constructor (3, 4 or 6 above), and it picks which kind of
    ''' AllInvoices document is looked up.
    ''' </summary>
    Protected DocFrmValue As Integer
    ''' <summary>
    ''' InvoiceID of the document to show, set through GetTypeAddj before the form is shown.
    ''' </summary>
    Protected DocNoR As String = ""
    ''' <summary>
    ''' When non-empty, the header is found by InvoiceCode alone, without type, number, branch or
    ''' year.
    ''' </summary>
    Protected OrderNoR As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only DocNo is kept, and Addj is not read.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        DocNoR = DocNo
        Return Nothing
    End Function

    Private Sub FrmStockDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim ItemName As String = If(currentLanguage = "en-Us", "ItemNameEng", "ItemName")
        Dim Code As String = ""
        Using Cn As New SqlConnection(SqlConstring)
            Cn.Open()
            Dim Cm As New SqlCommand("Select InvoiceCode,InvoiceID,DateGr,NetInv,Note from AllInvoices where FrmValue=@FrmValue and InvoiceID=@InvoiceID and BranchID=@BranchID and FinancialID=@FinancialID", Cn)
            If OrderNoR <> "" Then
                Cm.CommandText = "Select InvoiceCode,InvoiceID,DateGr,NetInv,Note from AllInvoices where InvoiceCode=@InvoiceCode"
                Cm.Parameters.AddWithValue("@InvoiceCode", OrderNoR)
            End If
            Cm.Parameters.AddWithValue("@FrmValue", DocFrmValue)
            Cm.Parameters.AddWithValue("@InvoiceID", DocNoR)
            Cm.Parameters.AddWithValue("@BranchID", BranchID)
            Cm.Parameters.AddWithValue("@FinancialID", FinancialID)
            Using dr As SqlDataReader = Cm.ExecuteReader
                ' Only the first matching header is read, and its InvoiceCode is what ties the
                ' lines to it.
                If dr.Read Then
                    Code = dr("InvoiceCode").ToString
                    LblDoc.Text = dr("InvoiceID").ToString & " | " & dr("DateGr").ToString & " | " & dr("NetInv").ToString & vbCrLf & dr("Note").ToString
                End If
            End Using
        End Using
        ' An empty Code means no header matched, so a message is shown and the grid is left
        ' unfilled.
        If Code = "" Then
            MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
            Return
        End If
        ' The item name column comes from one of two fixed names chosen by language. Lines are
        ' listed in ID order.
        Dim Ad As New SqlDataAdapter("Select ItemID,(Select " & ItemName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) as ItemName,UnitID,WarehouseID,BatchNo,Quantity,Price,NetDetails from AllInvoicesDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", Code)
        Dim Tb As New DataTable
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
End Class
