Option Strict On
Option Explicit On

Imports System

Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class ShellStrings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ShellStrings", GetType(ShellStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_AutoDetectNetworkLicenseServer() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_AutoDetectNetworkLicenseServer", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_Cancel() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_Cancel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_DaysRemaining() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_DaysRemaining", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_DownloadDemoKey() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_DownloadDemoKey", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_DownloadDemoKeyOption() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_DownloadDemoKeyOption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_NetworkLicenseServer() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_NetworkLicenseServer", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_NetworkLicenseServerInfo() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_NetworkLicenseServerInfo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_NetworkLicenseSettings() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_NetworkLicenseSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_OK() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_OK", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_PurchaseOption() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_PurchaseOption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_PurchaseTheProduct() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_PurchaseTheProduct", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_RunOption() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_RunOption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_RunOption1() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_RunOption1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_RunTheProduct() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_RunTheProduct", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_TimeRestricted() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_TimeRestricted", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_Title() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProductActivationView_WhatWouldYouLikeToDo() As String
            Get
                Return ResourceManager.GetString("ProductActivationView_WhatWouldYouLikeToDo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_About() As String
            Get
                Return ResourceManager.GetString("ShellWindow_About", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddCase_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddCase_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddCase_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddCase_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddCase_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddCase_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLine_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLine_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLine_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLine_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLine_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLine_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLineSection_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLineSection_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLineSection_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLineSection_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddLineSection_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddLineSection_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddStructure_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddStructure_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddStructure_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddStructure_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddStructure_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddStructure_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddZone_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddZone_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddZone_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddZone_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_AddZone_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_AddZone_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Case() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Case", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Close() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Close", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ContactUs() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ContactUs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_CountryMap() As String
            Get
                Return ResourceManager.GetString("ShellWindow_CountryMap", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_CountryMap_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_CountryMap_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_CountryMap_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_CountryMap_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_CountryMap_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_CountryMap_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Duplicate() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Duplicate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_DuplicateCase_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_DuplicateCase_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_DuplicateCase_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_DuplicateCase_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_DuplicateCase_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_DuplicateCase_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ExcessiveRisk() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ExcessiveRisk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Exit() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Exit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_France() As String
            Get
                Return ResourceManager.GetString("ShellWindow_France", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Help() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Help", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpAbout_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpAbout_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpAbout_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpAbout_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpAbout_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpAbout_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpContactUs_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpContactUs_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpContactUs_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpContactUs_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpContactUs_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpContactUs_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpHelp_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpHelp_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpHelp_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpHelp_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HelpHelp_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HelpHelp_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Highlight() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Highlight", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightAcceptableRisk_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightAcceptableRisk_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightAcceptableRisk_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightAcceptableRisk_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightAcceptableRisk_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightAcceptableRisk_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightExcessiveRisk_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightExcessiveRisk_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightExcessiveRisk_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightExcessiveRisk_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_HighlightExcessiveRisk_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_HighlightExcessiveRisk_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Home() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Home", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Info() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Info", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Insert() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Insert", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_InsertSection() As String
            Get
                Return ResourceManager.GetString("ShellWindow_InsertSection", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Line() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Line", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Malaysia() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Malaysia", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Maps() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Maps", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_MapsWorld_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_MapsWorld_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_MapsWorld_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_MapsWorld_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_MapsWorld_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_MapsWorld_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_New() As String
            Get
                Return ResourceManager.GetString("ShellWindow_New", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Open() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Open", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Options() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Options", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Redo() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Redo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Remove() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Remove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveCase_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveCase_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveCase_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveCase_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveCase_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveCase_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLine_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLine_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLine_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLine_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLine_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLine_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLineSection_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLineSection_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLineSection_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLineSection_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveLineSection_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveLineSection_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveSection() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveSection", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveStructure_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveStructure_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveStructure_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveStructure_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveStructure_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveStructure_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveZone_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveZone_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveZone_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveZone_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_RemoveZone_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_RemoveZone_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Report1() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Report1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Report2() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Report2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Reports() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Reports", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport1_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport1_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport1_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport1_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport1_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport1_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport2_ScreenTip_DisableReason() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport2_ScreenTip_DisableReason", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport2_ScreenTip_Text() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport2_ScreenTip_Text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_ReportsReport2_ScreenTip_Title() As String
            Get
                Return ResourceManager.GetString("ShellWindow_ReportsReport2_ScreenTip_Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Save() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Save", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_SaveAs() As String
            Get
                Return ResourceManager.GetString("ShellWindow_SaveAs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Singapore() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Singapore", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_StrikeRiskHelp() As String
            Get
                Return ResourceManager.GetString("ShellWindow_StrikeRiskHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Structure() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Structure", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_TolerableRisk() As String
            Get
                Return ResourceManager.GetString("ShellWindow_TolerableRisk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Undo() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Undo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_UnitedKingdom() As String
            Get
                Return ResourceManager.GetString("ShellWindow_UnitedKingdom", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_UnitedKingdom2() As String
            Get
                Return ResourceManager.GetString("ShellWindow_UnitedKingdom2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_View() As String
            Get
                Return ResourceManager.GetString("ShellWindow_View", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_World() As String
            Get
                Return ResourceManager.GetString("ShellWindow_World", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindow_Zone() As String
            Get
                Return ResourceManager.GetString("ShellWindow_Zone", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShellWindowViewModel_StrikeRisk() As String
            Get
                Return ResourceManager.GetString("ShellWindowViewModel_StrikeRisk", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
