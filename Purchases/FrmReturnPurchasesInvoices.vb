' Declares form-level state shared across the partial form class, and a constructor that builds
' the designer-generated controls.
#Region "Option Statements"

Option Strict On
Option Explicit On
Option Infer Off
Imports Accounting.ClsMain.Temp
Imports Inventory_Stocks.ClsMain.Temp
Imports System.Net.Mail
Imports System.Data
Imports System.Data.SqlClient
Imports Classes.ClsMain.ChangeLanguage
Imports Classes.ClsMain
Imports Classes.ClsMain.Temp
Imports Classes.ClsMain.RecordPosition
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Partial Public Class FrmReturnPurchasesInvoices
#Region "Filed"
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Dim ProTax As String = "1"
#End Region
    ''' <summary>
    ''' WithEvents lets this class handle the SMTP client's events through Handles clauses.
    ''' </summary>
    Private WithEvents SmtpServer As New SmtpClient
    Dim TbD As New DataTable
#Region "Declare Functions and Procedures"
    Dim DeleteROW As String = ""
    Dim WareID As String = ""

#Region "Sub New Form"
    ''' <summary>
    ''' InitializeComponent must run before any control is used, because it creates the controls
    ''' declared in the designer part of the class.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
#End Region
End Class
