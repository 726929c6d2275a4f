' Holds the state of the cashier display form: helper-class instances, a special-offer DataTable,
' settings kept as strings such as "True", "0" and "1", fixed-size object arrays and a Crystal
' Reports document, all created per form instance.
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    Private Clsmain As New ClsClasses
    Private ClsPer As New ClsPermissions
    Private ClsTlv As New TLV
    Private ClsItems As New ClsItems
    Private TbD As New DataTable ' Special Offer
    Private WareID As String = ""
    Private BarCodeAdd As String = "" ' Add To Barcode invoice
    Private OfferItems As String = "0" ' Add Offer on invoice
    ''' <summary>
    ''' In Visual Basic the bound is the last index, so this array has four slots, 0 to 3.
    ''' </summary>
    Private objDis(3) As Object
    Private ObInformation(4) As Object
    Private PrintAuto As String = ""
    Private SelectMobile As String = ""
    Private DeleteROW As String = ""
    Private ShowPa As String = "True"
    Private PK As Int16 = 0
    Private ProTax As String = "1"
    Private NameComPrint As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#Region "Print"

    Private Report As New ReportDocument
    Private ObItemsData(4) As Object

#End Region

#Region "Offer"

    Private ObOffer(2) As Object

#End Region

End Class
