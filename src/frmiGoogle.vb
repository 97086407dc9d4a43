' Declares the controls and the class-level state of the frmiGoogle window, a Windows Form whose
' group boxes, picture boxes and labels cover web search, mail, desktop search, news, settings and
' support. Each control field is Friend WithEvents, so any method in the class with a matching
' Handles clause receives that control's events. Plain Dim fields hold search text, counters and
' flags that start at their type defaults and persist for the form's lifetime. The imports bring
' the System.Threading, Microsoft.Win32 and Johnvey.GmailAgent namespaces into scope for the
' class.
Imports System.Threading
Imports Microsoft.Win32
Imports Johnvey.GmailAgent

Partial Public Class frmiGoogle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents fields must sit at class level; assigning a new control to one detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one, so replacing
    ''' a control at runtime keeps its event wiring.
    ''' </summary>
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so a Tick handler can touch controls
    ''' directly without Invoke; a timer only ticks while Enabled is True, and a long handler blocks
    ''' the whole window.
    ''' </summary>
    Friend WithEvents tmrNewsSearch As System.Windows.Forms.Timer
    Friend WithEvents tmrLiveUpdate As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' tmrGoogleMail is a UI-thread timer like the others, so any work done in its Tick handler
    ''' runs on the same thread that paints the window.
    ''' </summary>
    Friend WithEvents tmrGoogleMail As System.Windows.Forms.Timer
    Friend WithEvents grbGoogleMail As System.Windows.Forms.GroupBox
    Friend WithEvents grbGoogleSearch As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share one container are mutually exclusive, so checking any of these
    ''' news-category buttons unchecks the other buttons inside the same group box.
    ''' </summary>
    Friend WithEvents rbnPrivacySecurityIssues As System.Windows.Forms.RadioButton
    Friend WithEvents rbnGadgetsGizmos As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMedicalTechnologyNews As System.Windows.Forms.RadioButton
    Friend WithEvents rbnISITInfrastructure As System.Windows.Forms.RadioButton
    Friend WithEvents rbnGamesGaming As System.Windows.Forms.RadioButton
    Friend WithEvents rbneBusiness As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWirelessNews As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMacintoshNews As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDigitalEntertainmentNews As System.Windows.Forms.RadioButton
    Friend WithEvents rbnAutosTransportation As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDailyTopStories As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents chkRunStartup As System.Windows.Forms.CheckBox
    Friend WithEvents grbDesktopSearch As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DataGrid shows whatever DataSource and DataMember point to, such as a DataTable or DataSet;
    ''' changing the bound data refreshes the grid without touching the field itself.
    ''' </summary>
    Friend WithEvents grdNewsSearch As System.Windows.Forms.DataGrid
    Friend WithEvents grdInfo As System.Windows.Forms.DataGrid
    Friend WithEvents tvwRoot As System.Windows.Forms.TreeView
    Friend WithEvents rtbDesktopSearch As System.Windows.Forms.RichTextBox
    Friend WithEvents lblAccountStatus As System.Windows.Forms.Label
    Friend WithEvents lblMessageSnippet As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListView shows its ColumnHeader entries only in Details view; each ListViewItem's subitems
    ''' fill the columns in order, so item text goes under the first header.
    ''' </summary>
    Friend WithEvents lstMail As System.Windows.Forms.ListView
    Friend WithEvents txtGoogleSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdGoogleSearch As System.Windows.Forms.Button
    Friend WithEvents lblTotalResults As System.Windows.Forms.Label
    Friend WithEvents lblSearchTime As System.Windows.Forms.Label
    Friend WithEvents lblSpellingStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkLabel raises LinkClicked rather than Click for the link area, so handlers for these
    ''' suggestion labels must handle LinkClicked to react when a link is followed.
    ''' </summary>
    Friend WithEvents lblSpellingSuggestion As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDefinitionStatus As System.Windows.Forms.Label
    Friend WithEvents lblDefinitionSuggestion As System.Windows.Forms.LinkLabel
    Friend WithEvents rtbGoogleSearch As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents rtbNewsSearch As System.Windows.Forms.RichTextBox
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdNewsSearch As System.Windows.Forms.Button
    Friend WithEvents txtNewsSearch As System.Windows.Forms.TextBox
    Friend WithEvents grbNewsSearch As System.Windows.Forms.GroupBox
    Friend WithEvents lblRelatedSuggestion As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRelatedStatus As System.Windows.Forms.Label
    Friend WithEvents grbNewsStories As System.Windows.Forms.GroupBox
    Friend WithEvents grbSettings As System.Windows.Forms.GroupBox
    Friend WithEvents picGeneral As System.Windows.Forms.PictureBox
    Friend WithEvents picGoogleSearch As System.Windows.Forms.PictureBox
    Friend WithEvents picGoogleMail As System.Windows.Forms.PictureBox
    Friend WithEvents picDesktopSearch As System.Windows.Forms.PictureBox
    Friend WithEvents picNewsSearch As System.Windows.Forms.PictureBox
    Friend WithEvents picSettings As System.Windows.Forms.PictureBox
    Friend WithEvents picSupport As System.Windows.Forms.PictureBox
    Friend WithEvents lblValidation As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblUpdates As System.Windows.Forms.Label
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblGUI As System.Windows.Forms.Label
    Friend WithEvents CProgressBar As cProgressBar
    Friend WithEvents lblInitialization As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other timers, tmrInitialization ticks on the UI thread, so updating labels and the
    ''' progress bar from its handler needs no cross-thread marshalling.
    ''' </summary>
    Friend WithEvents tmrInitialization As System.Windows.Forms.Timer
    Friend WithEvents piciGoogle As System.Windows.Forms.PictureBox
    Friend WithEvents grbiGoogleFeatures As System.Windows.Forms.GroupBox
    Friend WithEvents lbliGoogle As System.Windows.Forms.Label
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents txtDesktopSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdDesktopSearch As System.Windows.Forms.Button
    Friend WithEvents lblDesktopSearchResults As System.Windows.Forms.Label
    Friend WithEvents grbGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSupport As System.Windows.Forms.Button
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCheckedMail As System.Windows.Forms.Label
    Friend WithEvents lblDesktopSearches As System.Windows.Forms.Label
    Friend WithEvents lblNewsSearches As System.Windows.Forms.Label
    Friend WithEvents lblGoogleSearches As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbliGoogleURL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdQuickNewsSearch As System.Windows.Forms.Button
    Friend WithEvents txtQuickNewsSearch As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents lblQuickAccountStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdQuickDesktopSearch As System.Windows.Forms.Button
    Friend WithEvents txtQuickDesktopSearch As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuickGoogleSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdQuickGoogleSearch As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDistribution As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents tmrTips As System.Windows.Forms.Timer
    Friend WithEvents lblTips As System.Windows.Forms.Label
    Friend WithEvents grdTips As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' A NotifyIcon appears in the notification area only while Visible is True and an Icon is set;
    ''' it stays there until hidden or disposed, even after the window itself is hidden.
    ''' </summary>
    Friend WithEvents icoiGoogle As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmrAds As System.Windows.Forms.Timer
    Friend WithEvents grdAds As System.Windows.Forms.DataGrid
    Friend WithEvents grbSupport As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' AxWebBrowser is the interop wrapper around the ActiveX web browser control, so it needs its
    ''' interop assembly present and must be created on a single-threaded apartment thread.
    ''' </summary>
    Friend WithEvents webUserManual As AxSHDocVw.AxWebBrowser
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCredits As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTaltatoWebIncTeam As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    ''' <summary>
    ''' cmdQuickCheckGmail and cmdCheckGmail are separate Button instances, so each needs its own
    ''' Handles entry (or one handler listing both) to react to clicks.
    ''' </summary>
    Friend WithEvents cmdQuickCheckGmail As System.Windows.Forms.Button
    Friend WithEvents cmdCheckGmail As System.Windows.Forms.Button
    Friend WithEvents lblMoreResults As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLicenceKey As System.Windows.Forms.TextBox
    Friend WithEvents lblSystemRequirements As System.Windows.Forms.LinkLabel
    Friend WithEvents txtUniqueID As System.Windows.Forms.TextBox
    Friend WithEvents lblInstallation As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFirstTimeUser As System.Windows.Forms.LinkLabel
    Friend WithEvents lblGoogleSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents lblGoogleMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDesktopSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNewsSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSettings As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblLiveModel As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemTray As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRefIllegalCopy As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRefUnexpectedError As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTaltatoWebIncForum As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
#End Region

#Region " Dimension "
    ''' <summary>
    ''' Class-level Dim is Private; String fields start as Nothing, not an empty string, so code
    ''' that reads spellsuggestion or sLink before assigning must handle Nothing.
    ''' </summary>
    Dim spellsuggestion As String
    Dim sLink As String
    ''' <summary>
    ''' Int32 and Integer are the same 32-bit type in VB, so iTip mixes freely with the Integer
    ''' counters below.
    ''' </summary>
    Dim iTip As Int32
    Dim GoogleSearch As String
    Dim NewsSearch As String
    ''' <summary>
    ''' These Integer counters start at 0; with VB's default overflow checking, incrementing one
    ''' past 2,147,483,647 throws OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Dim GoogleSearches As Integer
    Dim CheckedMail As Integer
    Dim DesktopSearches As Integer
    Dim NewsSearches As Integer
    ''' <summary>
    ''' bCtrl starts False, so any logic keyed on it sees the unset state until code assigns True.
    ''' </summary>
    Dim bCtrl As Boolean
    Dim sTerm As String
    ''' <summary>
    ''' Ads and iNewsStory start at 0, so the first index read from either is 0 unless code sets it
    ''' earlier.
    ''' </summary>
    Dim Ads As Integer
    Dim iNewsStory As Integer
    ''' <summary>
    ''' components starts as Nothing; components added to an IContainer are disposed together when
    ''' the container is disposed, so disposal must check it for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region
#Region " Gmail Init "
#End Region
#Region " Util Gmail "
#End Region
#Region " Todas las variables y metodos para usar Google API "

    ''' <summary>
    ''' sNew starts as Nothing and iCount as 0, the same defaults as the fields in the Dimension
    ''' region.
    ''' </summary>
    Dim sNew As String
    Dim iCount As Integer

    ''' <summary>
    ''' A Const is implicitly Shared and its value is copied into each place it is used, so changing
    ''' this text requires recompiling every use; being a literal, it can serve as a fallback label
    ''' wherever a value is missing.
    ''' </summary>
    Private Const DUMMY As String = "Not Available"

#End Region

End Class
