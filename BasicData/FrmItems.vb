' Declares part of a Windows Forms class. Its fields hold text boxes, combo boxes, panels and the
' columns of several data grids, plus one SqlDataAdapter and SqlCommandBuilder pair per grid
' region. In ADO.NET, a command builder constructed over an adapter derives that adapter's insert,
' update and delete commands from its select command, so such a pair can write a grid's edited
' table back to the database. A GDI BitBlt import and its copy raster code sit beside a bitmap
' field and a print document field whose events the class can handle.
Imports System.Data.SqlClient
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields let methods in this class subscribe through Handles clauses, and
    ''' they keep the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents TxtNotesNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CmbNotes As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As ComboBox
    ''' <summary>
    ''' A MaskedTextBox holds the raw typed text, so any date taken from it has to be parsed and
    ''' checked before use.
    ''' </summary>
    Friend WithEvents DtExpireData As MaskedTextBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Each numbered column is a separate DataGridViewTextBoxColumn instance, and a column object
    ''' can belong to only one grid at a time.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PBFav As PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ChFav As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These columns describe one warehouse row: an ID text column next to a display text column,
    ''' quantity and request values, and batch and expiry fields.
    ''' </summary>
    Friend WithEvents WareHouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbWarehouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityInW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityAvW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RequestPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RequestQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Combo box columns show a choice list in each cell, while the ColorID and SizeID text columns
    ''' below can carry the matching keys.
    ''' </summary>
    Friend WithEvents SizeName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColorName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpireDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpireDayNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SizeID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Image columns draw a picture in every cell, and clicks on them arrive through the grid's
    ''' cell events rather than as button clicks.
    ''' </summary>
    Friend WithEvents DeleteW As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewImageColumn4 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents HidePriceJoin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HidePriceMain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameAlter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlterNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteAlter As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCostOpen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitMinSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitWholePrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitDefaut As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DeleteU As System.Windows.Forms.DataGridViewImageColumn

#Region "Report Define"
#End Region

#Region "Main Define"
#End Region

#Region "barcode"
#End Region

#Region "Var"

#Region "Grid Unit"
    ''' <summary>
    ''' The command builder only generates update and delete commands when the adapter's select
    ''' returns a primary key or unique column. Without one, saving edited or removed rows fails.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
#End Region

#Region "Grid Components"
    ''' <summary>
    ''' This pair has the same arrangement, kept separate so this grid's table is saved through its
    ''' own select command.
    ''' </summary>
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
#End Region

#Region "Grid Warehouse"
    ''' <summary>
    ''' The warehouse grid's table needs a keyed select of its own for the builder to derive write
    ''' commands.
    ''' </summary>
    Dim AdW As SqlDataAdapter
    Dim cmdW As SqlCommandBuilder
#End Region

#Region "Grid Warehouse B"
    Dim AdWB As SqlDataAdapter
    Dim cmdWB As SqlCommandBuilder
#End Region

#Region "Grid Barcode"
    Dim AdBR As SqlDataAdapter
    Dim cmdBR As SqlCommandBuilder
#End Region

#Region "Grid Revise"
    ''' <summary>
    ''' Changes in one grid's table go only through its own adapter, so each grid must be updated on
    ''' its own.
    ''' </summary>
    Dim AdJ As SqlDataAdapter
    Dim cmdJ As SqlCommandBuilder
#End Region

#Region "Grid Alter"
    Dim AdA As SqlDataAdapter
    Dim cmdA As SqlCommandBuilder
#End Region


#End Region

    ''' <summary>
    ''' BitBlt copies a rectangle of pixels from one device context to another and returns False on
    ''' failure. SetLastError lets Marshal.GetLastWin32Error report the cause.
    ''' </summary>
    <Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt", CharSet:=Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, _
        ByVal nYDest As Integer, ByVal nWidth As Integer, _
        ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
        ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
        ByVal dwRop As Integer) As Boolean
    End Function
    ''' <summary>
    ''' SRCCOPY is the GDI raster operation that copies source pixels to the destination unchanged.
    ''' </summary>
    Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' A Bitmap holds GDI resources, so an image that is replaced or no longer needed should be
    ''' disposed.
    ''' </summary>
    Private m_PrintBitmap As Bitmap
    ''' <summary>
    ''' WithEvents lets the PrintPage and related events of this document be handled with Handles
    ''' clauses in the class.
    ''' </summary>
    Private WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument


End Class
