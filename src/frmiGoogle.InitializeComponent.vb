Partial Public Class frmiGoogle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblIxdaTraIncTeam As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Declared WithEvents so a Handles clause can receive its click events; InitializeComponent
    ''' places this link in the support index as entry 5.1, just above the 5.2 link.
    ''' </summary>
    Friend WithEvents lblIxdaTraIncForum As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmiGoogle))
        Me.tmrGoogleMail = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLiveUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrNewsSearch = New System.Windows.Forms.Timer(Me.components)
        Me.grbSettings = New System.Windows.Forms.GroupBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.rbnPrivacySecurityIssues = New System.Windows.Forms.RadioButton
        Me.rbnGadgetsGizmos = New System.Windows.Forms.RadioButton
        Me.rbnMedicalTechnologyNews = New System.Windows.Forms.RadioButton
        Me.rbnISITInfrastructure = New System.Windows.Forms.RadioButton
        Me.rbnGamesGaming = New System.Windows.Forms.RadioButton
        Me.rbneBusiness = New System.Windows.Forms.RadioButton
        Me.rbnWirelessNews = New System.Windows.Forms.RadioButton
        Me.rbnMacintoshNews = New System.Windows.Forms.RadioButton
        Me.rbnDigitalEntertainmentNews = New System.Windows.Forms.RadioButton
        Me.rbnAutosTransportation = New System.Windows.Forms.RadioButton
        Me.rbnDailyTopStories = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLicenceKey = New System.Windows.Forms.TextBox
        Me.txtUniqueID = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.cmdRestoreDefaults = New System.Windows.Forms.Button
        Me.chkRunStartup = New System.Windows.Forms.CheckBox
        Me.grbGoogleSearch = New System.Windows.Forms.GroupBox
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.lblMoreResults = New System.Windows.Forms.LinkLabel
        Me.lblRelatedSuggestion = New System.Windows.Forms.LinkLabel
        Me.lblSpellingSuggestion = New System.Windows.Forms.LinkLabel
        Me.lblSpellingStatus = New System.Windows.Forms.Label
        Me.lblDefinitionStatus = New System.Windows.Forms.Label
        Me.lblDefinitionSuggestion = New System.Windows.Forms.LinkLabel
        Me.lblRelatedStatus = New System.Windows.Forms.Label
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.lblTotalResults = New System.Windows.Forms.Label
        Me.lblSearchTime = New System.Windows.Forms.Label
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.rtbGoogleSearch = New System.Windows.Forms.RichTextBox
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.cmdGoogleSearch = New System.Windows.Forms.Button
        Me.txtGoogleSearch = New System.Windows.Forms.TextBox
        Me.grbGoogleMail = New System.Windows.Forms.GroupBox
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.lstMail = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox36 = New System.Windows.Forms.GroupBox
        Me.lblAccountStatus = New System.Windows.Forms.Label
        Me.cmdCheckGmail = New System.Windows.Forms.Button
        Me.GroupBox38 = New System.Windows.Forms.GroupBox
        Me.lblMessageSnippet = New System.Windows.Forms.Label
        Me.grbDesktopSearch = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDesktopSearchResults = New System.Windows.Forms.Label
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.rtbDesktopSearch = New System.Windows.Forms.RichTextBox
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.cmdDesktopSearch = New System.Windows.Forms.Button
        Me.txtDesktopSearch = New System.Windows.Forms.TextBox
        Me.GroupBox39 = New System.Windows.Forms.GroupBox
        Me.tvwRoot = New System.Windows.Forms.TreeView
        Me.grdNewsSearch = New System.Windows.Forms.DataGrid
        Me.grdInfo = New System.Windows.Forms.DataGrid
        Me.GroupBox41 = New System.Windows.Forms.GroupBox
        Me.rtbNewsSearch = New System.Windows.Forms.RichTextBox
        Me.grbNewsStories = New System.Windows.Forms.GroupBox
        Me.lblURL = New System.Windows.Forms.LinkLabel
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.GroupBox43 = New System.Windows.Forms.GroupBox
        Me.cmdNewsSearch = New System.Windows.Forms.Button
        Me.txtNewsSearch = New System.Windows.Forms.TextBox
        Me.grbNewsSearch = New System.Windows.Forms.GroupBox
        Me.grbiGoogleFeatures = New System.Windows.Forms.GroupBox
        Me.picSupport = New System.Windows.Forms.PictureBox
        Me.picSettings = New System.Windows.Forms.PictureBox
        Me.picNewsSearch = New System.Windows.Forms.PictureBox
        Me.picDesktopSearch = New System.Windows.Forms.PictureBox
        Me.picGoogleMail = New System.Windows.Forms.PictureBox
        Me.picGoogleSearch = New System.Windows.Forms.PictureBox
        Me.picGeneral = New System.Windows.Forms.PictureBox
        Me.Panel = New System.Windows.Forms.Panel
        Me.piciGoogle = New System.Windows.Forms.PictureBox
        Me.lblValidation = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblUpdates = New System.Windows.Forms.Label
        Me.lblDatabase = New System.Windows.Forms.Label
        Me.lblGUI = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.CProgressBar = New cProgressBar
        Me.lblInitialization = New System.Windows.Forms.Label
        Me.lbliGoogle = New System.Windows.Forms.Label
        Me.tmrInitialization = New System.Windows.Forms.Timer(Me.components)
        Me.grbGeneral = New System.Windows.Forms.GroupBox
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.grdAds = New System.Windows.Forms.DataGrid
        Me.grdTips = New System.Windows.Forms.DataGrid
        Me.cmdSupport = New System.Windows.Forms.Button
        Me.lblTips = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDistribution = New System.Windows.Forms.Label
        Me.lblCheckedMail = New System.Windows.Forms.Label
        Me.lblDesktopSearches = New System.Windows.Forms.Label
        Me.lblNewsSearches = New System.Windows.Forms.Label
        Me.lblGoogleSearches = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbliGoogleURL = New System.Windows.Forms.LinkLabel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.cmdQuickNewsSearch = New System.Windows.Forms.Button
        Me.txtQuickNewsSearch = New System.Windows.Forms.TextBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.cmdQuickCheckGmail = New System.Windows.Forms.Button
        Me.lblQuickAccountStatus = New System.Windows.Forms.Label
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.cmdQuickDesktopSearch = New System.Windows.Forms.Button
        Me.txtQuickDesktopSearch = New System.Windows.Forms.TextBox
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.txtQuickGoogleSearch = New System.Windows.Forms.TextBox
        Me.cmdQuickGoogleSearch = New System.Windows.Forms.Button
        Me.tmrTips = New System.Windows.Forms.Timer(Me.components)
        Me.icoiGoogle = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmrAds = New System.Windows.Forms.Timer(Me.components)
        Me.grbSupport = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.webUserManual = New AxSHDocVw.AxWebBrowser
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblWebSetup = New System.Windows.Forms.LinkLabel
        Me.lblDownloadableSetup = New System.Windows.Forms.LinkLabel
        Me.lblCredits = New System.Windows.Forms.LinkLabel
        Me.lblIxdaTraIncTeam = New System.Windows.Forms.LinkLabel
        Me.lblIxdaTraIncForum = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblRefUnexpectedError = New System.Windows.Forms.LinkLabel
        Me.lblRefIllegalCopy = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSystemTray = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblLiveModel = New System.Windows.Forms.LinkLabel
        Me.lblSupport = New System.Windows.Forms.LinkLabel
        Me.lblSettings = New System.Windows.Forms.LinkLabel
        Me.lblNewsSearch = New System.Windows.Forms.LinkLabel
        Me.lblDesktopSearch = New System.Windows.Forms.LinkLabel
        Me.lblGoogleMail = New System.Windows.Forms.LinkLabel
        Me.lblGoogleSearch = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblFirstTimeUser = New System.Windows.Forms.LinkLabel
        Me.lblInstallation = New System.Windows.Forms.LinkLabel
        Me.lblSystemRequirements = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblAbout = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblLinkPreview = New System.Windows.Forms.LinkLabel
        Me.grbSettings.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.grbGoogleSearch.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.grbGoogleMail.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.grbDesktopSearch.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        CType(Me.grdNewsSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox41.SuspendLayout()
        Me.grbNewsStories.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.grbNewsSearch.SuspendLayout()
        Me.grbiGoogleFeatures.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.grbGeneral.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.grdAds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTips, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.grbSupport.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.webUserManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrGoogleMail
        '
        Me.tmrGoogleMail.Interval = 300000
        '
        'tmrLiveUpdate
        '
        Me.tmrLiveUpdate.Interval = 900000
        '
        'tmrNewsSearch
        '
        Me.tmrNewsSearch.Interval = 7000
        '
        'grbSettings
        '
        Me.grbSettings.Controls.Add(Me.GroupBox14)
        Me.grbSettings.Controls.Add(Me.GroupBox11)
        Me.grbSettings.Controls.Add(Me.GroupBox12)
        Me.grbSettings.Location = New System.Drawing.Point(8, 112)
        Me.grbSettings.Name = "grbSettings"
        Me.grbSettings.Size = New System.Drawing.Size(504, 576)
        Me.grbSettings.TabIndex = 18
        Me.grbSettings.TabStop = False
        Me.grbSettings.Text = "Settings"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.rbnPrivacySecurityIssues)
        Me.GroupBox14.Controls.Add(Me.rbnGadgetsGizmos)
        Me.GroupBox14.Controls.Add(Me.rbnMedicalTechnologyNews)
        Me.GroupBox14.Controls.Add(Me.rbnISITInfrastructure)
        Me.GroupBox14.Controls.Add(Me.rbnGamesGaming)
        Me.GroupBox14.Controls.Add(Me.rbneBusiness)
        Me.GroupBox14.Controls.Add(Me.rbnWirelessNews)
        Me.GroupBox14.Controls.Add(Me.rbnMacintoshNews)
        Me.GroupBox14.Controls.Add(Me.rbnDigitalEntertainmentNews)
        Me.GroupBox14.Controls.Add(Me.rbnAutosTransportation)
        Me.GroupBox14.Controls.Add(Me.rbnDailyTopStories)
        Me.GroupBox14.Location = New System.Drawing.Point(16, 216)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(472, 208)
        Me.GroupBox14.TabIndex = 16
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "News Stories"
        '
        'rbnPrivacySecurityIssues
        '
        Me.rbnPrivacySecurityIssues.Location = New System.Drawing.Point(8, 184)
        Me.rbnPrivacySecurityIssues.Name = "rbnPrivacySecurityIssues"
        Me.rbnPrivacySecurityIssues.Size = New System.Drawing.Size(160, 16)
        Me.rbnPrivacySecurityIssues.TabIndex = 23
        Me.rbnPrivacySecurityIssues.Text = "Privacy and Security Issues"
        '
        'rbnGadgetsGizmos
        '
        Me.rbnGadgetsGizmos.Location = New System.Drawing.Point(8, 56)
        Me.rbnGadgetsGizmos.Name = "rbnGadgetsGizmos"
        Me.rbnGadgetsGizmos.Size = New System.Drawing.Size(128, 16)
        Me.rbnGadgetsGizmos.TabIndex = 22
        Me.rbnGadgetsGizmos.Text = "Gadgets and Gizmos"
        '
        'rbnMedicalTechnologyNews
        '
        Me.rbnMedicalTechnologyNews.Location = New System.Drawing.Point(8, 72)
        Me.rbnMedicalTechnologyNews.Name = "rbnMedicalTechnologyNews"
        Me.rbnMedicalTechnologyNews.Size = New System.Drawing.Size(152, 16)
        Me.rbnMedicalTechnologyNews.TabIndex = 21
        Me.rbnMedicalTechnologyNews.Text = "Medical Technology News"
        '
        'rbnISITInfrastructure
        '
        Me.rbnISITInfrastructure.Location = New System.Drawing.Point(304, 56)
        Me.rbnISITInfrastructure.Name = "rbnISITInfrastructure"
        Me.rbnISITInfrastructure.Size = New System.Drawing.Size(120, 16)
        Me.rbnISITInfrastructure.TabIndex = 20
        Me.rbnISITInfrastructure.Text = "IS/IT Infrastructure"
        '
        'rbnGamesGaming
        '
        Me.rbnGamesGaming.Location = New System.Drawing.Point(8, 104)
        Me.rbnGamesGaming.Name = "rbnGamesGaming"
        Me.rbnGamesGaming.Size = New System.Drawing.Size(120, 16)
        Me.rbnGamesGaming.TabIndex = 19
        Me.rbnGamesGaming.Text = "Games and Gaming"
        '
        'rbneBusiness
        '
        Me.rbneBusiness.Location = New System.Drawing.Point(304, 152)
        Me.rbneBusiness.Name = "rbneBusiness"
        Me.rbneBusiness.Size = New System.Drawing.Size(100, 16)
        Me.rbneBusiness.TabIndex = 18
        Me.rbneBusiness.Text = "e-Business"
        '
        'rbnWirelessNews
        '
        Me.rbnWirelessNews.Location = New System.Drawing.Point(8, 152)
        Me.rbnWirelessNews.Name = "rbnWirelessNews"
        Me.rbnWirelessNews.Size = New System.Drawing.Size(96, 16)
        Me.rbnWirelessNews.TabIndex = 17
        Me.rbnWirelessNews.Text = "Wireless News"
        '
        'rbnMacintoshNews
        '
        Me.rbnMacintoshNews.Location = New System.Drawing.Point(8, 120)
        Me.rbnMacintoshNews.Name = "rbnMacintoshNews"
        Me.rbnMacintoshNews.Size = New System.Drawing.Size(104, 16)
        Me.rbnMacintoshNews.TabIndex = 16
        Me.rbnMacintoshNews.Text = "Macintosh News"
        '
        'rbnDigitalEntertainmentNews
        '
        Me.rbnDigitalEntertainmentNews.Location = New System.Drawing.Point(304, 104)
        Me.rbnDigitalEntertainmentNews.Name = "rbnDigitalEntertainmentNews"
        Me.rbnDigitalEntertainmentNews.Size = New System.Drawing.Size(160, 16)
        Me.rbnDigitalEntertainmentNews.TabIndex = 15
        Me.rbnDigitalEntertainmentNews.Text = "Digital Entertainment News"
        '
        'rbnAutosTransportation
        '
        Me.rbnAutosTransportation.Location = New System.Drawing.Point(304, 72)
        Me.rbnAutosTransportation.Name = "rbnAutosTransportation"
        Me.rbnAutosTransportation.Size = New System.Drawing.Size(152, 16)
        Me.rbnAutosTransportation.TabIndex = 14
        Me.rbnAutosTransportation.Text = "Autos and Transportation"
        '
        'rbnDailyTopStories
        '
        Me.rbnDailyTopStories.Location = New System.Drawing.Point(8, 24)
        Me.rbnDailyTopStories.Name = "rbnDailyTopStories"
        Me.rbnDailyTopStories.Size = New System.Drawing.Size(112, 16)
        Me.rbnDailyTopStories.TabIndex = 13
        Me.rbnDailyTopStories.Text = "Daily Top Stories"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label24)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.txtPass)
        Me.GroupBox11.Controls.Add(Me.txtUser)
        Me.GroupBox11.Controls.Add(Me.Label1)
        Me.GroupBox11.Controls.Add(Me.txtLicenceKey)
        Me.GroupBox11.Controls.Add(Me.txtUniqueID)
        Me.GroupBox11.Controls.Add(Me.Label21)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(472, 184)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Product Keys"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(392, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 24)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "@Gmail.com"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 24)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Google  Mail  Password:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPass
        '
        Me.txtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass.Location = New System.Drawing.Point(144, 152)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = "*"c
        Me.txtPass.Size = New System.Drawing.Size(320, 21)
        Me.txtPass.TabIndex = 13
        Me.txtPass.Text = ""
        Me.txtPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Location = New System.Drawing.Point(144, 120)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(240, 21)
        Me.txtUser.TabIndex = 12
        Me.txtUser.Text = ""
        Me.txtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(456, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Google  Developer  Key:"
        '
        'txtLicenceKey
        '
        Me.txtLicenceKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLicenceKey.Location = New System.Drawing.Point(8, 88)
        Me.txtLicenceKey.Name = "txtLicenceKey"
        Me.txtLicenceKey.Size = New System.Drawing.Size(456, 21)
        Me.txtLicenceKey.TabIndex = 0
        Me.txtLicenceKey.Text = ""
        Me.txtLicenceKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUniqueID
        '
        Me.txtUniqueID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUniqueID.Location = New System.Drawing.Point(8, 40)
        Me.txtUniqueID.Name = "txtUniqueID"
        Me.txtUniqueID.Size = New System.Drawing.Size(456, 21)
        Me.txtUniqueID.TabIndex = 9
        Me.txtUniqueID.Text = ""
        Me.txtUniqueID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(456, 16)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "IxdaTra  Unique  ID:"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 24)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Google  Mail  Username:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.cmdRestoreDefaults)
        Me.GroupBox12.Controls.Add(Me.chkRunStartup)
        Me.GroupBox12.Location = New System.Drawing.Point(16, 432)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(472, 80)
        Me.GroupBox12.TabIndex = 14
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Preferences"
        '
        'cmdRestoreDefaults
        '
        Me.cmdRestoreDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRestoreDefaults.Location = New System.Drawing.Point(360, 48)
        Me.cmdRestoreDefaults.Name = "cmdRestoreDefaults"
        Me.cmdRestoreDefaults.Size = New System.Drawing.Size(104, 21)
        Me.cmdRestoreDefaults.TabIndex = 15
        Me.cmdRestoreDefaults.Text = "Restore Defaults"
        '
        'chkRunStartup
        '
        Me.chkRunStartup.Location = New System.Drawing.Point(8, 24)
        Me.chkRunStartup.Name = "chkRunStartup"
        Me.chkRunStartup.Size = New System.Drawing.Size(152, 16)
        Me.chkRunStartup.TabIndex = 13
        Me.chkRunStartup.Text = "Run  iGoogle  on  startup"
        '
        'grbGoogleSearch
        '
        Me.grbGoogleSearch.Controls.Add(Me.GroupBox31)
        Me.grbGoogleSearch.Controls.Add(Me.GroupBox32)
        Me.grbGoogleSearch.Controls.Add(Me.GroupBox33)
        Me.grbGoogleSearch.Controls.Add(Me.GroupBox34)
        Me.grbGoogleSearch.Location = New System.Drawing.Point(8, 112)
        Me.grbGoogleSearch.Name = "grbGoogleSearch"
        Me.grbGoogleSearch.Size = New System.Drawing.Size(504, 576)
        Me.grbGoogleSearch.TabIndex = 14
        Me.grbGoogleSearch.TabStop = False
        Me.grbGoogleSearch.Text = "Google  Search"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.lblMoreResults)
        Me.GroupBox31.Controls.Add(Me.lblRelatedSuggestion)
        Me.GroupBox31.Controls.Add(Me.lblSpellingSuggestion)
        Me.GroupBox31.Controls.Add(Me.lblSpellingStatus)
        Me.GroupBox31.Controls.Add(Me.lblDefinitionStatus)
        Me.GroupBox31.Controls.Add(Me.lblDefinitionSuggestion)
        Me.GroupBox31.Controls.Add(Me.lblRelatedStatus)
        Me.GroupBox31.Location = New System.Drawing.Point(16, 160)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(472, 80)
        Me.GroupBox31.TabIndex = 23
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Search Suggestions"
        '
        'lblMoreResults
        '
        Me.lblMoreResults.Location = New System.Drawing.Point(392, 56)
        Me.lblMoreResults.Name = "lblMoreResults"
        Me.lblMoreResults.Size = New System.Drawing.Size(72, 16)
        Me.lblMoreResults.TabIndex = 16
        '
        'lblRelatedSuggestion
        '
        Me.lblRelatedSuggestion.Location = New System.Drawing.Point(56, 56)
        Me.lblRelatedSuggestion.Name = "lblRelatedSuggestion"
        Me.lblRelatedSuggestion.Size = New System.Drawing.Size(336, 16)
        Me.lblRelatedSuggestion.TabIndex = 15
        '
        'lblSpellingSuggestion
        '
        Me.lblSpellingSuggestion.Location = New System.Drawing.Point(88, 24)
        Me.lblSpellingSuggestion.Name = "lblSpellingSuggestion"
        Me.lblSpellingSuggestion.Size = New System.Drawing.Size(376, 16)
        Me.lblSpellingSuggestion.TabIndex = 1
        '
        'lblSpellingStatus
        '
        Me.lblSpellingStatus.Location = New System.Drawing.Point(8, 24)
        Me.lblSpellingStatus.Name = "lblSpellingStatus"
        Me.lblSpellingStatus.Size = New System.Drawing.Size(80, 16)
        Me.lblSpellingStatus.TabIndex = 0
        '
        'lblDefinitionStatus
        '
        Me.lblDefinitionStatus.Location = New System.Drawing.Point(8, 40)
        Me.lblDefinitionStatus.Name = "lblDefinitionStatus"
        Me.lblDefinitionStatus.Size = New System.Drawing.Size(120, 16)
        Me.lblDefinitionStatus.TabIndex = 13
        '
        'lblDefinitionSuggestion
        '
        Me.lblDefinitionSuggestion.Location = New System.Drawing.Point(128, 40)
        Me.lblDefinitionSuggestion.Name = "lblDefinitionSuggestion"
        Me.lblDefinitionSuggestion.Size = New System.Drawing.Size(336, 16)
        Me.lblDefinitionSuggestion.TabIndex = 13
        '
        'lblRelatedStatus
        '
        Me.lblRelatedStatus.Location = New System.Drawing.Point(8, 56)
        Me.lblRelatedStatus.Name = "lblRelatedStatus"
        Me.lblRelatedStatus.Size = New System.Drawing.Size(48, 16)
        Me.lblRelatedStatus.TabIndex = 14
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.lblTotalResults)
        Me.GroupBox32.Controls.Add(Me.lblSearchTime)
        Me.GroupBox32.Location = New System.Drawing.Point(16, 88)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(472, 64)
        Me.GroupBox32.TabIndex = 22
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Search Statistics"
        '
        'lblTotalResults
        '
        Me.lblTotalResults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalResults.Location = New System.Drawing.Point(8, 24)
        Me.lblTotalResults.Name = "lblTotalResults"
        Me.lblTotalResults.Size = New System.Drawing.Size(456, 16)
        Me.lblTotalResults.TabIndex = 11
        '
        'lblSearchTime
        '
        Me.lblSearchTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchTime.Location = New System.Drawing.Point(8, 40)
        Me.lblSearchTime.Name = "lblSearchTime"
        Me.lblSearchTime.Size = New System.Drawing.Size(456, 16)
        Me.lblSearchTime.TabIndex = 14
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.rtbGoogleSearch)
        Me.GroupBox33.Location = New System.Drawing.Point(16, 248)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(472, 312)
        Me.GroupBox33.TabIndex = 20
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Search Results"
        '
        'rtbGoogleSearch
        '
        Me.rtbGoogleSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbGoogleSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbGoogleSearch.Location = New System.Drawing.Point(8, 24)
        Me.rtbGoogleSearch.Name = "rtbGoogleSearch"
        Me.rtbGoogleSearch.ReadOnly = True
        Me.rtbGoogleSearch.Size = New System.Drawing.Size(456, 280)
        Me.rtbGoogleSearch.TabIndex = 15
        Me.rtbGoogleSearch.Text = ""
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.cmdGoogleSearch)
        Me.GroupBox34.Controls.Add(Me.txtGoogleSearch)
        Me.GroupBox34.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(472, 56)
        Me.GroupBox34.TabIndex = 21
        Me.GroupBox34.TabStop = False
        '
        'cmdGoogleSearch
        '
        Me.cmdGoogleSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGoogleSearch.Location = New System.Drawing.Point(408, 24)
        Me.cmdGoogleSearch.Name = "cmdGoogleSearch"
        Me.cmdGoogleSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdGoogleSearch.TabIndex = 11
        Me.cmdGoogleSearch.Text = "Search"
        '
        'txtGoogleSearch
        '
        Me.txtGoogleSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoogleSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoogleSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtGoogleSearch.Name = "txtGoogleSearch"
        Me.txtGoogleSearch.Size = New System.Drawing.Size(392, 21)
        Me.txtGoogleSearch.TabIndex = 10
        Me.txtGoogleSearch.Text = ""
        Me.txtGoogleSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grbGoogleMail
        '
        Me.grbGoogleMail.Controls.Add(Me.GroupBox37)
        Me.grbGoogleMail.Controls.Add(Me.GroupBox36)
        Me.grbGoogleMail.Controls.Add(Me.GroupBox38)
        Me.grbGoogleMail.Location = New System.Drawing.Point(8, 112)
        Me.grbGoogleMail.Name = "grbGoogleMail"
        Me.grbGoogleMail.Size = New System.Drawing.Size(504, 576)
        Me.grbGoogleMail.TabIndex = 15
        Me.grbGoogleMail.TabStop = False
        Me.grbGoogleMail.Text = "Google  Mail"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.lstMail)
        Me.GroupBox37.Location = New System.Drawing.Point(16, 144)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(472, 416)
        Me.GroupBox37.TabIndex = 14
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "New Messages"
        '
        'lstMail
        '
        Me.lstMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstMail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstMail.Location = New System.Drawing.Point(8, 24)
        Me.lstMail.MultiSelect = False
        Me.lstMail.Name = "lstMail"
        Me.lstMail.Size = New System.Drawing.Size(456, 384)
        Me.lstMail.TabIndex = 10
        Me.lstMail.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Subject"
        Me.ColumnHeader1.Width = 152
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "From"
        Me.ColumnHeader2.Width = 151
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Received"
        Me.ColumnHeader3.Width = 152
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.lblAccountStatus)
        Me.GroupBox36.Controls.Add(Me.cmdCheckGmail)
        Me.GroupBox36.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(472, 48)
        Me.GroupBox36.TabIndex = 16
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Account Status"
        '
        'lblAccountStatus
        '
        Me.lblAccountStatus.Location = New System.Drawing.Point(8, 24)
        Me.lblAccountStatus.Name = "lblAccountStatus"
        Me.lblAccountStatus.Size = New System.Drawing.Size(368, 16)
        Me.lblAccountStatus.TabIndex = 0
        Me.lblAccountStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCheckGmail
        '
        Me.cmdCheckGmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCheckGmail.Location = New System.Drawing.Point(384, 16)
        Me.cmdCheckGmail.Name = "cmdCheckGmail"
        Me.cmdCheckGmail.Size = New System.Drawing.Size(80, 21)
        Me.cmdCheckGmail.TabIndex = 17
        Me.cmdCheckGmail.Text = "Check Gmail"
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.lblMessageSnippet)
        Me.GroupBox38.Location = New System.Drawing.Point(16, 80)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(472, 56)
        Me.GroupBox38.TabIndex = 15
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Message Snippet"
        '
        'lblMessageSnippet
        '
        Me.lblMessageSnippet.Location = New System.Drawing.Point(8, 24)
        Me.lblMessageSnippet.Name = "lblMessageSnippet"
        Me.lblMessageSnippet.Size = New System.Drawing.Size(456, 24)
        Me.lblMessageSnippet.TabIndex = 11
        '
        'grbDesktopSearch
        '
        Me.grbDesktopSearch.Controls.Add(Me.GroupBox1)
        Me.grbDesktopSearch.Controls.Add(Me.GroupBox30)
        Me.grbDesktopSearch.Controls.Add(Me.GroupBox35)
        Me.grbDesktopSearch.Controls.Add(Me.GroupBox39)
        Me.grbDesktopSearch.Location = New System.Drawing.Point(8, 112)
        Me.grbDesktopSearch.Name = "grbDesktopSearch"
        Me.grbDesktopSearch.Size = New System.Drawing.Size(504, 576)
        Me.grbDesktopSearch.TabIndex = 16
        Me.grbDesktopSearch.TabStop = False
        Me.grbDesktopSearch.Text = "Desktop  Search"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDesktopSearchResults)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 48)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Statistics"
        '
        'lblDesktopSearchResults
        '
        Me.lblDesktopSearchResults.Location = New System.Drawing.Point(8, 24)
        Me.lblDesktopSearchResults.Name = "lblDesktopSearchResults"
        Me.lblDesktopSearchResults.Size = New System.Drawing.Size(456, 16)
        Me.lblDesktopSearchResults.TabIndex = 9
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.rtbDesktopSearch)
        Me.GroupBox30.Location = New System.Drawing.Point(16, 352)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(472, 208)
        Me.GroupBox30.TabIndex = 23
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Search Results"
        '
        'rtbDesktopSearch
        '
        Me.rtbDesktopSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbDesktopSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDesktopSearch.Location = New System.Drawing.Point(8, 24)
        Me.rtbDesktopSearch.Name = "rtbDesktopSearch"
        Me.rtbDesktopSearch.ReadOnly = True
        Me.rtbDesktopSearch.Size = New System.Drawing.Size(456, 176)
        Me.rtbDesktopSearch.TabIndex = 15
        Me.rtbDesktopSearch.Text = ""
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.cmdDesktopSearch)
        Me.GroupBox35.Controls.Add(Me.txtDesktopSearch)
        Me.GroupBox35.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(472, 56)
        Me.GroupBox35.TabIndex = 24
        Me.GroupBox35.TabStop = False
        '
        'cmdDesktopSearch
        '
        Me.cmdDesktopSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDesktopSearch.Location = New System.Drawing.Point(408, 24)
        Me.cmdDesktopSearch.Name = "cmdDesktopSearch"
        Me.cmdDesktopSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdDesktopSearch.TabIndex = 13
        Me.cmdDesktopSearch.Text = "Search"
        '
        'txtDesktopSearch
        '
        Me.txtDesktopSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesktopSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesktopSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtDesktopSearch.Name = "txtDesktopSearch"
        Me.txtDesktopSearch.Size = New System.Drawing.Size(392, 21)
        Me.txtDesktopSearch.TabIndex = 13
        Me.txtDesktopSearch.Text = ""
        Me.txtDesktopSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.tvwRoot)
        Me.GroupBox39.Location = New System.Drawing.Point(16, 144)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(472, 200)
        Me.GroupBox39.TabIndex = 25
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Desktop Browser"
        '
        'tvwRoot
        '
        Me.tvwRoot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvwRoot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwRoot.ImageIndex = -1
        Me.tvwRoot.Indent = 19
        Me.tvwRoot.ItemHeight = 16
        Me.tvwRoot.Location = New System.Drawing.Point(8, 47)
        Me.tvwRoot.Name = "tvwRoot"
        Me.tvwRoot.SelectedImageIndex = -1
        Me.tvwRoot.Size = New System.Drawing.Size(456, 145)
        Me.tvwRoot.TabIndex = 68
        '
        'grdNewsSearch
        '
        Me.grdNewsSearch.DataMember = ""
        Me.grdNewsSearch.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdNewsSearch.Location = New System.Drawing.Point(448, 640)
        Me.grdNewsSearch.Name = "grdNewsSearch"
        Me.grdNewsSearch.Size = New System.Drawing.Size(16, 16)
        Me.grdNewsSearch.TabIndex = 23
        Me.grdNewsSearch.Visible = False
        '
        'grdInfo
        '
        Me.grdInfo.DataMember = ""
        Me.grdInfo.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdInfo.Location = New System.Drawing.Point(472, 640)
        Me.grdInfo.Name = "grdInfo"
        Me.grdInfo.Size = New System.Drawing.Size(16, 16)
        Me.grdInfo.TabIndex = 22
        Me.grdInfo.Visible = False
        '
        'GroupBox41
        '
        Me.GroupBox41.BackColor = System.Drawing.Color.White
        Me.GroupBox41.Controls.Add(Me.rtbNewsSearch)
        Me.GroupBox41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox41.Location = New System.Drawing.Point(16, 232)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(472, 328)
        Me.GroupBox41.TabIndex = 23
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Search Results"
        '
        'rtbNewsSearch
        '
        Me.rtbNewsSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbNewsSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbNewsSearch.Location = New System.Drawing.Point(8, 24)
        Me.rtbNewsSearch.Name = "rtbNewsSearch"
        Me.rtbNewsSearch.ReadOnly = True
        Me.rtbNewsSearch.Size = New System.Drawing.Size(456, 296)
        Me.rtbNewsSearch.TabIndex = 15
        Me.rtbNewsSearch.Text = ""
        '
        'grbNewsStories
        '
        Me.grbNewsStories.BackColor = System.Drawing.Color.White
        Me.grbNewsStories.Controls.Add(Me.lblURL)
        Me.grbNewsStories.Controls.Add(Me.lblDescription)
        Me.grbNewsStories.Controls.Add(Me.lblTitle)
        Me.grbNewsStories.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbNewsStories.Location = New System.Drawing.Point(16, 88)
        Me.grbNewsStories.Name = "grbNewsStories"
        Me.grbNewsStories.Size = New System.Drawing.Size(472, 136)
        Me.grbNewsStories.TabIndex = 22
        Me.grbNewsStories.TabStop = False
        '
        'lblURL
        '
        Me.lblURL.Location = New System.Drawing.Point(8, 112)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(456, 16)
        Me.lblURL.TabIndex = 2
        Me.lblURL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 48)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(456, 56)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(8, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(456, 15)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox43
        '
        Me.GroupBox43.BackColor = System.Drawing.Color.White
        Me.GroupBox43.Controls.Add(Me.cmdNewsSearch)
        Me.GroupBox43.Controls.Add(Me.txtNewsSearch)
        Me.GroupBox43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox43.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(472, 56)
        Me.GroupBox43.TabIndex = 21
        Me.GroupBox43.TabStop = False
        '
        'cmdNewsSearch
        '
        Me.cmdNewsSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNewsSearch.Location = New System.Drawing.Point(408, 24)
        Me.cmdNewsSearch.Name = "cmdNewsSearch"
        Me.cmdNewsSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdNewsSearch.TabIndex = 11
        Me.cmdNewsSearch.Text = "Search"
        '
        'txtNewsSearch
        '
        Me.txtNewsSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewsSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewsSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtNewsSearch.Name = "txtNewsSearch"
        Me.txtNewsSearch.Size = New System.Drawing.Size(392, 21)
        Me.txtNewsSearch.TabIndex = 10
        Me.txtNewsSearch.Text = ""
        Me.txtNewsSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grbNewsSearch
        '
        Me.grbNewsSearch.BackColor = System.Drawing.Color.White
        Me.grbNewsSearch.Controls.Add(Me.GroupBox41)
        Me.grbNewsSearch.Controls.Add(Me.grbNewsStories)
        Me.grbNewsSearch.Controls.Add(Me.GroupBox43)
        Me.grbNewsSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbNewsSearch.Location = New System.Drawing.Point(8, 112)
        Me.grbNewsSearch.Name = "grbNewsSearch"
        Me.grbNewsSearch.Size = New System.Drawing.Size(504, 576)
        Me.grbNewsSearch.TabIndex = 17
        Me.grbNewsSearch.TabStop = False
        Me.grbNewsSearch.Text = "News  Search"
        '
        'grbiGoogleFeatures
        '
        Me.grbiGoogleFeatures.Controls.Add(Me.picSupport)
        Me.grbiGoogleFeatures.Controls.Add(Me.picSettings)
        Me.grbiGoogleFeatures.Controls.Add(Me.picNewsSearch)
        Me.grbiGoogleFeatures.Controls.Add(Me.picDesktopSearch)
        Me.grbiGoogleFeatures.Controls.Add(Me.picGoogleMail)
        Me.grbiGoogleFeatures.Controls.Add(Me.picGoogleSearch)
        Me.grbiGoogleFeatures.Controls.Add(Me.picGeneral)
        Me.grbiGoogleFeatures.Location = New System.Drawing.Point(8, 8)
        Me.grbiGoogleFeatures.Name = "grbiGoogleFeatures"
        Me.grbiGoogleFeatures.Size = New System.Drawing.Size(504, 96)
        Me.grbiGoogleFeatures.TabIndex = 24
        Me.grbiGoogleFeatures.TabStop = False
        Me.grbiGoogleFeatures.Text = "iGoogle  Features"
        '
        'picSupport
        '
        Me.picSupport.Image = CType(resources.GetObject("picSupport.Image"), System.Drawing.Image)
        Me.picSupport.Location = New System.Drawing.Point(440, 24)
        Me.picSupport.Name = "picSupport"
        Me.picSupport.Size = New System.Drawing.Size(58, 59)
        Me.picSupport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSupport.TabIndex = 6
        Me.picSupport.TabStop = False
        '
        'picSettings
        '
        Me.picSettings.Image = CType(resources.GetObject("picSettings.Image"), System.Drawing.Image)
        Me.picSettings.Location = New System.Drawing.Point(368, 24)
        Me.picSettings.Name = "picSettings"
        Me.picSettings.Size = New System.Drawing.Size(58, 59)
        Me.picSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSettings.TabIndex = 5
        Me.picSettings.TabStop = False
        '
        'picNewsSearch
        '
        Me.picNewsSearch.Image = CType(resources.GetObject("picNewsSearch.Image"), System.Drawing.Image)
        Me.picNewsSearch.Location = New System.Drawing.Point(296, 24)
        Me.picNewsSearch.Name = "picNewsSearch"
        Me.picNewsSearch.Size = New System.Drawing.Size(58, 59)
        Me.picNewsSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNewsSearch.TabIndex = 4
        Me.picNewsSearch.TabStop = False
        '
        'picDesktopSearch
        '
        Me.picDesktopSearch.Image = CType(resources.GetObject("picDesktopSearch.Image"), System.Drawing.Image)
        Me.picDesktopSearch.Location = New System.Drawing.Point(224, 24)
        Me.picDesktopSearch.Name = "picDesktopSearch"
        Me.picDesktopSearch.Size = New System.Drawing.Size(58, 59)
        Me.picDesktopSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDesktopSearch.TabIndex = 3
        Me.picDesktopSearch.TabStop = False
        '
        'picGoogleMail
        '
        Me.picGoogleMail.Image = CType(resources.GetObject("picGoogleMail.Image"), System.Drawing.Image)
        Me.picGoogleMail.Location = New System.Drawing.Point(152, 24)
        Me.picGoogleMail.Name = "picGoogleMail"
        Me.picGoogleMail.Size = New System.Drawing.Size(58, 59)
        Me.picGoogleMail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGoogleMail.TabIndex = 2
        Me.picGoogleMail.TabStop = False
        '
        'picGoogleSearch
        '
        Me.picGoogleSearch.Image = CType(resources.GetObject("picGoogleSearch.Image"), System.Drawing.Image)
        Me.picGoogleSearch.Location = New System.Drawing.Point(80, 24)
        Me.picGoogleSearch.Name = "picGoogleSearch"
        Me.picGoogleSearch.Size = New System.Drawing.Size(58, 59)
        Me.picGoogleSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGoogleSearch.TabIndex = 1
        Me.picGoogleSearch.TabStop = False
        '
        'picGeneral
        '
        Me.picGeneral.Image = CType(resources.GetObject("picGeneral.Image"), System.Drawing.Image)
        Me.picGeneral.Location = New System.Drawing.Point(8, 24)
        Me.picGeneral.Name = "picGeneral"
        Me.picGeneral.Size = New System.Drawing.Size(58, 59)
        Me.picGeneral.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGeneral.TabIndex = 0
        Me.picGeneral.TabStop = False
        '
        'Panel
        '
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Controls.Add(Me.piciGoogle)
        Me.Panel.Controls.Add(Me.lblValidation)
        Me.Panel.Controls.Add(Me.lblEmail)
        Me.Panel.Controls.Add(Me.lblUpdates)
        Me.Panel.Controls.Add(Me.lblDatabase)
        Me.Panel.Controls.Add(Me.lblGUI)
        Me.Panel.Controls.Add(Me.lblCopyright)
        Me.Panel.Controls.Add(Me.CProgressBar)
        Me.Panel.Controls.Add(Me.lblInitialization)
        Me.Panel.Controls.Add(Me.lbliGoogle)
        Me.Panel.Location = New System.Drawing.Point(116, 220)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(288, 256)
        Me.Panel.TabIndex = 25
        '
        'piciGoogle
        '
        Me.piciGoogle.Image = CType(resources.GetObject("piciGoogle.Image"), System.Drawing.Image)
        Me.piciGoogle.Location = New System.Drawing.Point(112, 8)
        Me.piciGoogle.Name = "piciGoogle"
        Me.piciGoogle.Size = New System.Drawing.Size(58, 59)
        Me.piciGoogle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.piciGoogle.TabIndex = 8
        Me.piciGoogle.TabStop = False
        '
        'lblValidation
        '
        Me.lblValidation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidation.Location = New System.Drawing.Point(8, 144)
        Me.lblValidation.Name = "lblValidation"
        Me.lblValidation.Size = New System.Drawing.Size(272, 16)
        Me.lblValidation.TabIndex = 7
        Me.lblValidation.Text = "Validating..."
        Me.lblValidation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(8, 208)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(272, 16)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "Checking Gmail..."
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUpdates
        '
        Me.lblUpdates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdates.Location = New System.Drawing.Point(8, 192)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(272, 16)
        Me.lblUpdates.TabIndex = 5
        Me.lblUpdates.Text = "Checking For Updates..."
        Me.lblUpdates.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDatabase
        '
        Me.lblDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabase.Location = New System.Drawing.Point(8, 176)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(272, 16)
        Me.lblDatabase.TabIndex = 4
        Me.lblDatabase.Text = "Loading Database..."
        Me.lblDatabase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGUI
        '
        Me.lblGUI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGUI.Location = New System.Drawing.Point(8, 160)
        Me.lblGUI.Name = "lblGUI"
        Me.lblGUI.Size = New System.Drawing.Size(272, 16)
        Me.lblGUI.TabIndex = 2
        Me.lblGUI.Text = "Loading GUI..."
        Me.lblGUI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(8, 232)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(272, 16)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.Text = "Copyright 2002 - 2005 IxdaTra Inc"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CProgressBar
        '
        Me.CProgressBar.BackColor = System.Drawing.Color.White
        Me.CProgressBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CProgressBar.Fill = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.CProgressBar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CProgressBar.Gradient_Fill_1 = System.Drawing.Color.GreenYellow
        Me.CProgressBar.Gradient_Fill_2 = System.Drawing.Color.Green
        Me.CProgressBar.Location = New System.Drawing.Point(8, 120)
        Me.CProgressBar.Maximum = 50
        Me.CProgressBar.Name = "CProgressBar"
        Me.CProgressBar.ShowPercent = True
        Me.CProgressBar.Size = New System.Drawing.Size(272, 16)
        Me.CProgressBar.TabIndex = 0
        Me.CProgressBar.Value = 0
        '
        'lblInitialization
        '
        Me.lblInitialization.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInitialization.Location = New System.Drawing.Point(8, 96)
        Me.lblInitialization.Name = "lblInitialization"
        Me.lblInitialization.Size = New System.Drawing.Size(272, 16)
        Me.lblInitialization.TabIndex = 1
        Me.lblInitialization.Text = "Initializing..."
        Me.lblInitialization.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbliGoogle
        '
        Me.lbliGoogle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbliGoogle.Location = New System.Drawing.Point(8, 72)
        Me.lbliGoogle.Name = "lbliGoogle"
        Me.lbliGoogle.Size = New System.Drawing.Size(272, 16)
        Me.lbliGoogle.TabIndex = 2
        Me.lbliGoogle.Text = "iGoogle v1.0.0"
        Me.lbliGoogle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grbGeneral
        '
        Me.grbGeneral.Controls.Add(Me.GroupBox24)
        Me.grbGeneral.Controls.Add(Me.GroupBox25)
        Me.grbGeneral.Controls.Add(Me.GroupBox26)
        Me.grbGeneral.Controls.Add(Me.GroupBox27)
        Me.grbGeneral.Controls.Add(Me.GroupBox28)
        Me.grbGeneral.Controls.Add(Me.GroupBox29)
        Me.grbGeneral.Location = New System.Drawing.Point(8, 112)
        Me.grbGeneral.Name = "grbGeneral"
        Me.grbGeneral.Size = New System.Drawing.Size(504, 576)
        Me.grbGeneral.TabIndex = 29
        Me.grbGeneral.TabStop = False
        Me.grbGeneral.Text = "General"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.grdAds)
        Me.GroupBox24.Controls.Add(Me.grdTips)
        Me.GroupBox24.Controls.Add(Me.cmdSupport)
        Me.GroupBox24.Controls.Add(Me.lblTips)
        Me.GroupBox24.Location = New System.Drawing.Point(256, 200)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(232, 168)
        Me.GroupBox24.TabIndex = 13
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Did You Know?"
        '
        'grdAds
        '
        Me.grdAds.DataMember = ""
        Me.grdAds.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdAds.Location = New System.Drawing.Point(96, 136)
        Me.grdAds.Name = "grdAds"
        Me.grdAds.Size = New System.Drawing.Size(16, 16)
        Me.grdAds.TabIndex = 24
        Me.grdAds.Visible = False
        '
        'grdTips
        '
        Me.grdTips.DataMember = ""
        Me.grdTips.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdTips.Location = New System.Drawing.Point(120, 136)
        Me.grdTips.Name = "grdTips"
        Me.grdTips.Size = New System.Drawing.Size(16, 16)
        Me.grdTips.TabIndex = 23
        Me.grdTips.Visible = False
        '
        'cmdSupport
        '
        Me.cmdSupport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSupport.Location = New System.Drawing.Point(144, 136)
        Me.cmdSupport.Name = "cmdSupport"
        Me.cmdSupport.Size = New System.Drawing.Size(80, 21)
        Me.cmdSupport.TabIndex = 9
        Me.cmdSupport.Text = "Need Help?"
        '
        'lblTips
        '
        Me.lblTips.Location = New System.Drawing.Point(8, 24)
        Me.lblTips.Name = "lblTips"
        Me.lblTips.Size = New System.Drawing.Size(216, 104)
        Me.lblTips.TabIndex = 8
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.lblVersion)
        Me.GroupBox25.Controls.Add(Me.lblDistribution)
        Me.GroupBox25.Controls.Add(Me.lblCheckedMail)
        Me.GroupBox25.Controls.Add(Me.lblDesktopSearches)
        Me.GroupBox25.Controls.Add(Me.lblNewsSearches)
        Me.GroupBox25.Controls.Add(Me.lblGoogleSearches)
        Me.GroupBox25.Controls.Add(Me.Label16)
        Me.GroupBox25.Controls.Add(Me.lbliGoogleURL)
        Me.GroupBox25.Controls.Add(Me.Label17)
        Me.GroupBox25.Controls.Add(Me.Label18)
        Me.GroupBox25.Controls.Add(Me.Label19)
        Me.GroupBox25.Controls.Add(Me.Label20)
        Me.GroupBox25.Controls.Add(Me.Label25)
        Me.GroupBox25.Controls.Add(Me.Label26)
        Me.GroupBox25.Controls.Add(Me.Label27)
        Me.GroupBox25.Location = New System.Drawing.Point(256, 24)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(232, 168)
        Me.GroupBox25.TabIndex = 12
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "iGoogle Info"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(56, 24)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(168, 16)
        Me.lblVersion.TabIndex = 20
        '
        'lblDistribution
        '
        Me.lblDistribution.Location = New System.Drawing.Point(80, 40)
        Me.lblDistribution.Name = "lblDistribution"
        Me.lblDistribution.Size = New System.Drawing.Size(144, 16)
        Me.lblDistribution.TabIndex = 19
        '
        'lblCheckedMail
        '
        Me.lblCheckedMail.Location = New System.Drawing.Point(88, 72)
        Me.lblCheckedMail.Name = "lblCheckedMail"
        Me.lblCheckedMail.Size = New System.Drawing.Size(136, 16)
        Me.lblCheckedMail.TabIndex = 18
        '
        'lblDesktopSearches
        '
        Me.lblDesktopSearches.Location = New System.Drawing.Point(112, 88)
        Me.lblDesktopSearches.Name = "lblDesktopSearches"
        Me.lblDesktopSearches.Size = New System.Drawing.Size(112, 16)
        Me.lblDesktopSearches.TabIndex = 17
        '
        'lblNewsSearches
        '
        Me.lblNewsSearches.Location = New System.Drawing.Point(96, 104)
        Me.lblNewsSearches.Name = "lblNewsSearches"
        Me.lblNewsSearches.Size = New System.Drawing.Size(128, 16)
        Me.lblNewsSearches.TabIndex = 16
        '
        'lblGoogleSearches
        '
        Me.lblGoogleSearches.Location = New System.Drawing.Point(104, 56)
        Me.lblGoogleSearches.Name = "lblGoogleSearches"
        Me.lblGoogleSearches.Size = New System.Drawing.Size(120, 16)
        Me.lblGoogleSearches.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 16)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "URL:"
        '
        'lbliGoogleURL
        '
        Me.lbliGoogleURL.Location = New System.Drawing.Point(40, 144)
        Me.lbliGoogleURL.Name = "lbliGoogleURL"
        Me.lbliGoogleURL.Size = New System.Drawing.Size(184, 16)
        Me.lbliGoogleURL.TabIndex = 13
        Me.lbliGoogleURL.TabStop = True
        Me.lbliGoogleURL.Text = "http://iGoogle.IxdaTra.com"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 16)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "By: IxdaTra Inc"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "News Searches:"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 16)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Desktop Searches:"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Checked Mail:"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 16)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Google Searches:"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 16)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Distribution:"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 16)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Version:"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.cmdQuickNewsSearch)
        Me.GroupBox26.Controls.Add(Me.txtQuickNewsSearch)
        Me.GroupBox26.Location = New System.Drawing.Point(16, 288)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox26.TabIndex = 11
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "News Search"
        '
        'cmdQuickNewsSearch
        '
        Me.cmdQuickNewsSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuickNewsSearch.Location = New System.Drawing.Point(168, 48)
        Me.cmdQuickNewsSearch.Name = "cmdQuickNewsSearch"
        Me.cmdQuickNewsSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdQuickNewsSearch.TabIndex = 13
        Me.cmdQuickNewsSearch.Text = "Search"
        '
        'txtQuickNewsSearch
        '
        Me.txtQuickNewsSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuickNewsSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtQuickNewsSearch.Name = "txtQuickNewsSearch"
        Me.txtQuickNewsSearch.Size = New System.Drawing.Size(216, 21)
        Me.txtQuickNewsSearch.TabIndex = 3
        Me.txtQuickNewsSearch.Text = ""
        Me.txtQuickNewsSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.cmdQuickCheckGmail)
        Me.GroupBox27.Controls.Add(Me.lblQuickAccountStatus)
        Me.GroupBox27.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox27.TabIndex = 10
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Google Mail"
        '
        'cmdQuickCheckGmail
        '
        Me.cmdQuickCheckGmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuickCheckGmail.Location = New System.Drawing.Point(144, 48)
        Me.cmdQuickCheckGmail.Name = "cmdQuickCheckGmail"
        Me.cmdQuickCheckGmail.Size = New System.Drawing.Size(80, 21)
        Me.cmdQuickCheckGmail.TabIndex = 14
        Me.cmdQuickCheckGmail.Text = "Check Gmail"
        '
        'lblQuickAccountStatus
        '
        Me.lblQuickAccountStatus.Location = New System.Drawing.Point(8, 24)
        Me.lblQuickAccountStatus.Name = "lblQuickAccountStatus"
        Me.lblQuickAccountStatus.Size = New System.Drawing.Size(216, 16)
        Me.lblQuickAccountStatus.TabIndex = 5
        Me.lblQuickAccountStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.cmdQuickDesktopSearch)
        Me.GroupBox28.Controls.Add(Me.txtQuickDesktopSearch)
        Me.GroupBox28.Location = New System.Drawing.Point(16, 200)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox28.TabIndex = 9
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Desktop Search"
        '
        'cmdQuickDesktopSearch
        '
        Me.cmdQuickDesktopSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuickDesktopSearch.Location = New System.Drawing.Point(168, 48)
        Me.cmdQuickDesktopSearch.Name = "cmdQuickDesktopSearch"
        Me.cmdQuickDesktopSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdQuickDesktopSearch.TabIndex = 13
        Me.cmdQuickDesktopSearch.Text = "Search"
        '
        'txtQuickDesktopSearch
        '
        Me.txtQuickDesktopSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuickDesktopSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtQuickDesktopSearch.Name = "txtQuickDesktopSearch"
        Me.txtQuickDesktopSearch.Size = New System.Drawing.Size(216, 21)
        Me.txtQuickDesktopSearch.TabIndex = 3
        Me.txtQuickDesktopSearch.Text = ""
        Me.txtQuickDesktopSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtQuickGoogleSearch)
        Me.GroupBox29.Controls.Add(Me.cmdQuickGoogleSearch)
        Me.GroupBox29.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox29.TabIndex = 8
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Google Search"
        '
        'txtQuickGoogleSearch
        '
        Me.txtQuickGoogleSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuickGoogleSearch.Location = New System.Drawing.Point(8, 24)
        Me.txtQuickGoogleSearch.Name = "txtQuickGoogleSearch"
        Me.txtQuickGoogleSearch.Size = New System.Drawing.Size(216, 21)
        Me.txtQuickGoogleSearch.TabIndex = 2
        Me.txtQuickGoogleSearch.Text = ""
        Me.txtQuickGoogleSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdQuickGoogleSearch
        '
        Me.cmdQuickGoogleSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuickGoogleSearch.Location = New System.Drawing.Point(168, 48)
        Me.cmdQuickGoogleSearch.Name = "cmdQuickGoogleSearch"
        Me.cmdQuickGoogleSearch.Size = New System.Drawing.Size(56, 21)
        Me.cmdQuickGoogleSearch.TabIndex = 12
        Me.cmdQuickGoogleSearch.Text = "Search"
        '
        'tmrTips
        '
        Me.tmrTips.Interval = 5000
        '
        'icoiGoogle
        '
        Me.icoiGoogle.Icon = CType(resources.GetObject("icoiGoogle.Icon"), System.Drawing.Icon)
        Me.icoiGoogle.Text = ""
        Me.icoiGoogle.Visible = True
        '
        'tmrAds
        '
        Me.tmrAds.Interval = 120000
        '
        'grbSupport
        '
        Me.grbSupport.Controls.Add(Me.GroupBox3)
        Me.grbSupport.Controls.Add(Me.GroupBox2)
        Me.grbSupport.Location = New System.Drawing.Point(8, 112)
        Me.grbSupport.Name = "grbSupport"
        Me.grbSupport.Size = New System.Drawing.Size(504, 576)
        Me.grbSupport.TabIndex = 31
        Me.grbSupport.TabStop = False
        Me.grbSupport.Text = "Support"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.webUserManual)
        Me.GroupBox3.Location = New System.Drawing.Point(200, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 504)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "User Manual"
        '
        'webUserManual
        '
        Me.webUserManual.ContainingControl = Me
        Me.webUserManual.Enabled = True
        Me.webUserManual.Location = New System.Drawing.Point(8, 24)
        Me.webUserManual.OcxState = CType(resources.GetObject("webUserManual.OcxState"), System.Windows.Forms.AxHost.State)
        Me.webUserManual.Size = New System.Drawing.Size(272, 472)
        Me.webUserManual.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblLinkPreview)
        Me.GroupBox2.Controls.Add(Me.lblWebSetup)
        Me.GroupBox2.Controls.Add(Me.lblDownloadableSetup)
        Me.GroupBox2.Controls.Add(Me.lblCredits)
        Me.GroupBox2.Controls.Add(Me.lblIxdaTraIncTeam)
        Me.GroupBox2.Controls.Add(Me.lblIxdaTraIncForum)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.lblRefUnexpectedError)
        Me.GroupBox2.Controls.Add(Me.lblRefIllegalCopy)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblSystemTray)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblLiveModel)
        Me.GroupBox2.Controls.Add(Me.lblSupport)
        Me.GroupBox2.Controls.Add(Me.lblSettings)
        Me.GroupBox2.Controls.Add(Me.lblNewsSearch)
        Me.GroupBox2.Controls.Add(Me.lblDesktopSearch)
        Me.GroupBox2.Controls.Add(Me.lblGoogleMail)
        Me.GroupBox2.Controls.Add(Me.lblGoogleSearch)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblFirstTimeUser)
        Me.GroupBox2.Controls.Add(Me.lblInstallation)
        Me.GroupBox2.Controls.Add(Me.lblSystemRequirements)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblAbout)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 504)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Index"
        '
        'lblWebSetup
        '
        Me.lblWebSetup.Location = New System.Drawing.Point(24, 128)
        Me.lblWebSetup.Name = "lblWebSetup"
        Me.lblWebSetup.Size = New System.Drawing.Size(144, 16)
        Me.lblWebSetup.TabIndex = 25
        Me.lblWebSetup.TabStop = True
        Me.lblWebSetup.Text = "2.2.2 Web Setup"
        '
        'lblDownloadableSetup
        '
        Me.lblDownloadableSetup.Location = New System.Drawing.Point(24, 112)
        Me.lblDownloadableSetup.Name = "lblDownloadableSetup"
        Me.lblDownloadableSetup.Size = New System.Drawing.Size(144, 16)
        Me.lblDownloadableSetup.TabIndex = 24
        Me.lblDownloadableSetup.TabStop = True
        Me.lblDownloadableSetup.Text = "2.2.1 Downloadable Setup"
        '
        'lblCredits
        '
        Me.lblCredits.Location = New System.Drawing.Point(8, 480)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(160, 16)
        Me.lblCredits.TabIndex = 23
        Me.lblCredits.TabStop = True
        Me.lblCredits.Text = "6. Credits"
        '
        'lblIxdaTraIncTeam
        '
        Me.lblIxdaTraIncTeam.Location = New System.Drawing.Point(16, 456)
        Me.lblIxdaTraIncTeam.Name = "lblIxdaTraIncTeam"
        Me.lblIxdaTraIncTeam.Size = New System.Drawing.Size(152, 16)
        Me.lblIxdaTraIncTeam.TabIndex = 22
        Me.lblIxdaTraIncTeam.TabStop = True
        Me.lblIxdaTraIncTeam.Text = "5.2 IxdaTra Inc Team"
        '
        'lblIxdaTraIncForum
        '
        Me.lblIxdaTraIncForum.Location = New System.Drawing.Point(16, 440)
        Me.lblIxdaTraIncForum.Name = "lblIxdaTraIncForum"
        Me.lblIxdaTraIncForum.Size = New System.Drawing.Size(152, 16)
        Me.lblIxdaTraIncForum.TabIndex = 21
        Me.lblIxdaTraIncForum.TabStop = True
        Me.lblIxdaTraIncForum.Text = "5.1 IxdaTra Inc Forum"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 424)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 16)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "5. Additional  Resources"
        '
        'lblRefUnexpectedError
        '
        Me.lblRefUnexpectedError.Location = New System.Drawing.Point(24, 400)
        Me.lblRefUnexpectedError.Name = "lblRefUnexpectedError"
        Me.lblRefUnexpectedError.Size = New System.Drawing.Size(144, 16)
        Me.lblRefUnexpectedError.TabIndex = 19
        Me.lblRefUnexpectedError.TabStop = True
        Me.lblRefUnexpectedError.Text = "4.1.2 Ref Unexpected Error"
        '
        'lblRefIllegalCopy
        '
        Me.lblRefIllegalCopy.Location = New System.Drawing.Point(24, 384)
        Me.lblRefIllegalCopy.Name = "lblRefIllegalCopy"
        Me.lblRefIllegalCopy.Size = New System.Drawing.Size(144, 16)
        Me.lblRefIllegalCopy.TabIndex = 18
        Me.lblRefIllegalCopy.TabStop = True
        Me.lblRefIllegalCopy.Text = "4.1.1 Ref Illegal Copy"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 368)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "4.1 Error Message"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 352)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "4. Troubleshooting"
        '
        'lblSystemTray
        '
        Me.lblSystemTray.Location = New System.Drawing.Point(24, 312)
        Me.lblSystemTray.Name = "lblSystemTray"
        Me.lblSystemTray.Size = New System.Drawing.Size(144, 16)
        Me.lblSystemTray.TabIndex = 15
        Me.lblSystemTray.TabStop = True
        Me.lblSystemTray.Text = "3.7.2 System Tray"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "3.7 Other"
        '
        'lblLiveModel
        '
        Me.lblLiveModel.Location = New System.Drawing.Point(24, 296)
        Me.lblLiveModel.Name = "lblLiveModel"
        Me.lblLiveModel.Size = New System.Drawing.Size(144, 16)
        Me.lblLiveModel.TabIndex = 13
        Me.lblLiveModel.TabStop = True
        Me.lblLiveModel.Text = "3.7.1 LiveModel"
        '
        'lblSupport
        '
        Me.lblSupport.Location = New System.Drawing.Point(16, 264)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(152, 16)
        Me.lblSupport.TabIndex = 12
        Me.lblSupport.TabStop = True
        Me.lblSupport.Text = "3.6 Support"
        '
        'lblSettings
        '
        Me.lblSettings.Location = New System.Drawing.Point(16, 248)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(152, 16)
        Me.lblSettings.TabIndex = 11
        Me.lblSettings.TabStop = True
        Me.lblSettings.Text = "3.5 Settings"
        '
        'lblNewsSearch
        '
        Me.lblNewsSearch.Location = New System.Drawing.Point(16, 232)
        Me.lblNewsSearch.Name = "lblNewsSearch"
        Me.lblNewsSearch.Size = New System.Drawing.Size(152, 16)
        Me.lblNewsSearch.TabIndex = 10
        Me.lblNewsSearch.TabStop = True
        Me.lblNewsSearch.Text = "3.4 News Search"
        '
        'lblDesktopSearch
        '
        Me.lblDesktopSearch.Location = New System.Drawing.Point(16, 216)
        Me.lblDesktopSearch.Name = "lblDesktopSearch"
        Me.lblDesktopSearch.Size = New System.Drawing.Size(152, 16)
        Me.lblDesktopSearch.TabIndex = 9
        Me.lblDesktopSearch.TabStop = True
        Me.lblDesktopSearch.Text = "3.3 Desktop Search"
        '
        'lblGoogleMail
        '
        Me.lblGoogleMail.Location = New System.Drawing.Point(16, 200)
        Me.lblGoogleMail.Name = "lblGoogleMail"
        Me.lblGoogleMail.Size = New System.Drawing.Size(152, 16)
        Me.lblGoogleMail.TabIndex = 8
        Me.lblGoogleMail.TabStop = True
        Me.lblGoogleMail.Text = "3.2 Google Mail"
        '
        'lblGoogleSearch
        '
        Me.lblGoogleSearch.Location = New System.Drawing.Point(16, 184)
        Me.lblGoogleSearch.Name = "lblGoogleSearch"
        Me.lblGoogleSearch.Size = New System.Drawing.Size(152, 16)
        Me.lblGoogleSearch.TabIndex = 7
        Me.lblGoogleSearch.TabStop = True
        Me.lblGoogleSearch.Text = "3.1 Google Search"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "3. Everything  iGoogle"
        '
        'lblFirstTimeUser
        '
        Me.lblFirstTimeUser.Location = New System.Drawing.Point(16, 144)
        Me.lblFirstTimeUser.Name = "lblFirstTimeUser"
        Me.lblFirstTimeUser.Size = New System.Drawing.Size(152, 16)
        Me.lblFirstTimeUser.TabIndex = 5
        Me.lblFirstTimeUser.TabStop = True
        Me.lblFirstTimeUser.Text = "2.3 First Time User"
        '
        'lblInstallation
        '
        Me.lblInstallation.Location = New System.Drawing.Point(16, 96)
        Me.lblInstallation.Name = "lblInstallation"
        Me.lblInstallation.Size = New System.Drawing.Size(152, 16)
        Me.lblInstallation.TabIndex = 4
        Me.lblInstallation.TabStop = True
        Me.lblInstallation.Text = "2.2 Installation"
        '
        'lblSystemRequirements
        '
        Me.lblSystemRequirements.Location = New System.Drawing.Point(16, 80)
        Me.lblSystemRequirements.Name = "lblSystemRequirements"
        Me.lblSystemRequirements.Size = New System.Drawing.Size(152, 16)
        Me.lblSystemRequirements.TabIndex = 3
        Me.lblSystemRequirements.TabStop = True
        Me.lblSystemRequirements.Text = "2.1 System Requirements"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "2. Getting Started"
        '
        'lblAbout
        '
        Me.lblAbout.Location = New System.Drawing.Point(16, 40)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(152, 16)
        Me.lblAbout.TabIndex = 1
        Me.lblAbout.TabStop = True
        Me.lblAbout.Text = "1.1 About"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "1. Introduction"
        '
        'lblLinkPreview
        '
        Me.lblLinkPreview.Location = New System.Drawing.Point(24, 328)
        Me.lblLinkPreview.Name = "lblLinkPreview"
        Me.lblLinkPreview.Size = New System.Drawing.Size(144, 16)
        Me.lblLinkPreview.TabIndex = 26
        Me.lblLinkPreview.TabStop = True
        Me.lblLinkPreview.Text = "3.7.3 Link Preview"
        '
        'frmiGoogle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 696)
        Me.Controls.Add(Me.grbSupport)
        Me.Controls.Add(Me.grbGeneral)
        Me.Controls.Add(Me.grbGoogleMail)
        Me.Controls.Add(Me.grbGoogleSearch)
        Me.Controls.Add(Me.grbNewsSearch)
        Me.Controls.Add(Me.grbiGoogleFeatures)
        Me.Controls.Add(Me.grdNewsSearch)
        Me.Controls.Add(Me.grdInfo)
        Me.Controls.Add(Me.grbDesktopSearch)
        Me.Controls.Add(Me.grbSettings)
        Me.Controls.Add(Me.Panel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmiGoogle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iGoogle - Search & Mail"
        Me.grbSettings.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.grbGoogleSearch.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.grbGoogleMail.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.grbDesktopSearch.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox39.ResumeLayout(False)
        CType(Me.grdNewsSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox41.ResumeLayout(False)
        Me.grbNewsStories.ResumeLayout(False)
        Me.GroupBox43.ResumeLayout(False)
        Me.grbNewsSearch.ResumeLayout(False)
        Me.grbiGoogleFeatures.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.grbGeneral.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        CType(Me.grdAds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTips, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.grbSupport.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.webUserManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
