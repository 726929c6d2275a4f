Imports System.Configuration
''' <summary>
''' The program's main window: an MDI parent that starts the session from the settings file and
''' whose menu opens the job forms of the parts.
''' </summary>
Public Class FrmPrintes
    Inherits Form

    Private ReadOnly MainMenu As New MenuStrip

    ''' <summary>The job forms of each part, by the menu that lists them.</summary>
    Friend Shared ReadOnly Jobs As New Dictionary(Of String, Type()) From {
        {"Settings", {GetType(FrmChangeBackGround), GetType(FrmDiscountCards), GetType(FrmDisplayCustomer), GetType(FrmSettingEmail)}}
    }

    Public Sub New()
        StartSession()
        Text = "ERP"
        IsMdiContainer = True
        WindowState = FormWindowState.Maximized
        For Each Part In Jobs
            Dim Menu As New ToolStripMenuItem(Part.Key)
            For Each T As Type In Part.Value
                Dim FormType As Type = T
                Menu.DropDownItems.Add(FormType.Name, Nothing, Sub() OpenJob(FormType))
            Next
            MainMenu.Items.Add(Menu)
        Next
        MainMenuStrip = MainMenu
        Controls.Add(MainMenu)
    End Sub

    ''' <summary>Opens a job form as a child of this window.</summary>
    Friend Function OpenJob(ByVal FormType As Type) As Form
        Dim F As Form = CType(Activator.CreateInstance(FormType), Form)
        F.MdiParent = Me
        F.Show()
        Return F
    End Function

    ''' <summary>
    ''' Reads the connection and the session from the settings file and hands them to every part.
    ''' </summary>
    Friend Shared Sub StartSession()
        Dim Settings As KeyValueConfigurationCollection = ConfigurationManager.OpenExeConfiguration(GetType(FrmPrintes).Assembly.Location).AppSettings.Settings
        Dim S As Func(Of String, String) = Function(Key) Settings(Key).Value
        Dim ConString As String = "Data Source=" & S("Server") & "," & S("Port") & ";Initial Catalog=" & S("Database") &
            ";User ID=" & S("User") & ";Password=" & S("Password") & ";"
        Dim UserID As String = S("UserID"), Branch As String = S("BranchID"), Financial As String = S("FinancialID")
        Dim FYear As Boolean = CBool(S("FYear")), Language As String = S("Language")
        Dim Clsmain As New Classes.ClsClasses
        Clsmain.Setvalues(ConString, UserID, Branch, Financial, S("FYear"), Language, S("BeginDate"), S("EndDate"))
        ModSetting.SqlConstring = ConString : ModSetting.UserLoginID = UserID : ModSetting.BranchID = Branch
        ModSetting.FinancialID = Financial : ModSetting.currentLanguage = Language
        Reports.ModReports.SqlConstring = ConString
    End Sub
End Class
