Partial Public Class frmiGoogle
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Notifier popups declared WithEvents, so their events can be handled by methods that name
	''' these fields in Handles clauses; assigning a new instance to a field moves those handlers to
	''' the new instance.
	''' </summary>
	Private WithEvents GoogleMailNotifier As TaskBarNotifier
	Private WithEvents LiveUpdateNotifier As TaskBarNotifier
	Private WithEvents LiveAdsNotifier As TaskBarNotifier
	
#Region "Initialization"
	
#Region "Declarations"
	
#End Region
	
	''' <summary>
	''' Delays are in milliseconds: a tip appears after 1000 ms, stays for 5000 ms, and takes 500 ms
	''' to switch between icons. ShowAlways lets tips appear even when the form is not the active
	''' window.
	''' </summary>
	Private Sub Initialization_Tooltips()
		On Error Resume Next 'INITIALIZES ToolTips
		Dim ToolTip As New ToolTip
		ToolTip.AutoPopDelay = 5000
		ToolTip.InitialDelay = 1000
		ToolTip.ReshowDelay = 500
		ToolTip.ShowAlways = True
		ToolTip.SetToolTip(picGeneral, "General")
		ToolTip.SetToolTip(picGoogleSearch, "Google Search")
		ToolTip.SetToolTip(picGoogleMail, "Google Mail")
		ToolTip.SetToolTip(picDesktopSearch, "Desktop Search")
		ToolTip.SetToolTip(picNewsSearch, "News Search")
		ToolTip.SetToolTip(picSettings, "Settings")
		ToolTip.SetToolTip(picSupport, "Support")
	End Sub
	
	''' <summary>
	''' Reads the first row of the first table in data\settings.xml, the same element layout that
	''' Termination_WriteXML writes. With On Error Resume Next, a missing file or field skips only
	''' that one assignment and the rest still load.
	''' </summary>
	Private Sub Initialization_ReadXML()
		On Error Resume Next 'INITIALIZES pulling Data from XML
		Dim iGoogleData = New DataSet
		iGoogleData.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)
		' Only the exact string "No" counts as a returning user and loads the saved values into
		' the form. Any other value, including a file never written by Termination_WriteXML, hides
		' the form and opens a blank welcome window.
		If iGoogleData.Tables(0).Rows(0).Item("firsttimeuser") = "No" Then
			Me.Show()
			lblVersion.Text = iGoogleData.Tables(0).Rows(0).Item("version")
			lblDistribution.Text = iGoogleData.Tables(0).Rows(0).Item("distribution")
			lblGoogleSearches.Text = iGoogleData.Tables(0).Rows(0).Item("googlesearches")
			lblCheckedMail.Text = iGoogleData.Tables(0).Rows(0).Item("checkedmail")
			lblDesktopSearches.Text = iGoogleData.Tables(0).Rows(0).Item("desktopsearches")
			lblNewsSearches.Text = iGoogleData.Tables(0).Rows(0).Item("newssearches")
			' An empty stored id falls back to DUMMY, so the id box is never left blank when the
			' field is present.
			If iGoogleData.Tables(0).Rows(0).Item("uniqueid") <> "" Then
				txtUniqueID.Text = iGoogleData.Tables(0).Rows(0).Item("uniqueid")
			Else
				txtUniqueID.Text = DUMMY
			End If
			txtLicenceKey.Text = iGoogleData.Tables(0).Rows(0).Item("licencekey")
			txtUser.Text = iGoogleData.Tables(0).Rows(0).Item("gmailusername")
			txtPass.Text = iGoogleData.Tables(0).Rows(0).Item("gmailpassword")
			' The password is stored encrypted for this Windows user; one that does not decrypt, as in a
			' settings file written before it was encrypted, is kept as it was read
			txtPass.Text = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(txtPass.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
			' Each flag is stored as the text CStr gives a Boolean, "True" or "False", and
			' converts back here when assigned to Checked.
			rbnDailyTopStories.Checked = iGoogleData.Tables(0).Rows(0).Item("dailytopstories")
			rbnGadgetsGizmos.Checked = iGoogleData.Tables(0).Rows(0).Item("gadgetsgizmos")
			rbnISITInfrastructure.Checked = iGoogleData.Tables(0).Rows(0).Item("isitinfrastructure")
			rbnMedicalTechnologyNews.Checked = iGoogleData.Tables(0).Rows(0).Item("medicaltechnologynews")
			rbnAutosTransportation.Checked = iGoogleData.Tables(0).Rows(0).Item("autostransportation")
			rbnGamesGaming.Checked = iGoogleData.Tables(0).Rows(0).Item("gamesgaming")
			rbnDigitalEntertainmentNews.Checked = iGoogleData.Tables(0).Rows(0).Item("digitalentertainmentnews")
			rbnMacintoshNews.Checked = iGoogleData.Tables(0).Rows(0).Item("macintoshnews")
			rbnWirelessNews.Checked = iGoogleData.Tables(0).Rows(0).Item("wirelessnews")
			rbneBusiness.Checked = iGoogleData.Tables(0).Rows(0).Item("ebusiness")
			rbnPrivacySecurityIssues.Checked = iGoogleData.Tables(0).Rows(0).Item("privacysecurityissues")
			chkRunStartup.Checked = iGoogleData.Tables(0).Rows(0).Item("runstartup")
		Else
			Me.Hide()
			Dim ActivationWelcome As New Form
			ActivationWelcome.Show()
		End If
	End Sub
	
#End Region
	
#Region "Skin"
	
#Region "Declarations"
	
#End Region
	
	''' <summary>
	''' Runs before initialization: the title shows the distribution and "Initializing...", and
	''' every panel group box is hidden until a Skin_ panel routine shows one.
	''' </summary>
	Private Sub Skin_PreInitialization()
		On Error Resume Next 'SKINS the form before initialization takes place
		Me.Text = "iGoogle " & Distribution & " - Initializing..."
		grbiGoogleFeatures.Visible = False
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = False
	End Sub
	
	''' <summary>
	''' Hides the splash panel and its progress and status labels once initialization has finished.
	''' </summary>
	Private Sub Skin_PostInitialization()
		On Error Resume Next 'SKINS the form after initialization is complete
		Panel.Visible = False
		piciGoogle.Visible = False
		lbliGoogle.Visible = False
		lblInitialization.Visible = False
		CProgressBar.Visible = False
		lblValidation.Visible = False
		lblGUI.Visible = False
		lblDatabase.Visible = False
		lblUpdates.Visible = False
		lblEmail.Visible = False
	End Sub
	
	''' <summary>
	''' The "Lite" distribution returns at once and "Plus" has an empty branch, so at present this
	''' routine changes nothing on the form.
	''' </summary>
	Private Sub Skin_Distribution()
		On Error Resume Next 'SKINS the form based on current distribution being used
		If Distribution = "Lite" Then Exit Sub
		If Distribution = "Plus" Then
		End If
	End Sub
	
	''' <summary>
	''' Only this routine sets grbiGoogleFeatures visible. The other panel routines leave it as it
	''' is, so it stays shown once the general panel has been opened.
	''' </summary>
	Private Sub Skin_General()
		On Error Resume Next 'SKINS the form for general panel
		grbiGoogleFeatures.Visible = True
		grbGeneral.Visible = True
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = False
		Skin_Distribution() 'SKINS the form for general panel based on current distribution being used
	End Sub
	
	Private Sub Skin_GoogleSearch()
		On Error Resume Next 'SKINS the form for google search panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = True
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = False
		Skin_Distribution() 'SKINS the form for google search panel based on current distribution being used
	End Sub
	
	Private Sub Skin_GoogleMail()
		On Error Resume Next 'SKINS the form for google mail panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = True
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = False
		Skin_Distribution() 'SKINS the form for google mail panel based on current distribution being used
	End Sub
	
	Private Sub Skin_DesktopSearch()
		On Error Resume Next 'SKINS the form for desktop search panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = True
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = False
		Skin_Distribution() 'SKINS the form for desktop search panel based on current distribution being used
	End Sub
	
	''' <summary>
	''' Unlike the other panel routines, this one does not call Skin_Distribution.
	''' </summary>
	Private Sub Skin_NewsSearch()
		On Error Resume Next 'SKINS the form for news search panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = True
		grbSettings.Visible = False
		grbSupport.Visible = False
		'This feature is in development and will be made available in the next realease
	End Sub
	
	Private Sub Skin_Settings()
		On Error Resume Next 'SKINS the form for settings panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = True
		grbSupport.Visible = False
		Skin_Distribution() 'SKINS the form for settings panel based on current distribution being used
	End Sub
	
	Private Sub Skin_Support()
		On Error Resume Next 'SKINS the form for support panel
		grbGeneral.Visible = False
		grbGoogleSearch.Visible = False
		grbGoogleMail.Visible = False
		grbDesktopSearch.Visible = False
		grbNewsSearch.Visible = False
		grbSettings.Visible = False
		grbSupport.Visible = True
		Skin_Distribution() 'SKINS the form for support panel based on current distribution being used
	End Sub
	
	''' <summary>
	''' Sets the idle title and gives the form keyboard focus. The other title routines below differ
	''' only in the status word after the distribution name.
	''' </summary>
	Private Sub Skin_Ready()
		On Error Resume Next 'SKINS the form for ready title
		Me.Text = "iGoogle " & Distribution & " - Ready..."
		Me.Focus()
	End Sub
	
	Private Sub Skin_CheckingMail()
		On Error Resume Next 'SKINS the form for checking mail title
		Me.Text = "iGoogle " & Distribution & " - Checking Mail..."
	End Sub
	
	Private Sub Skin_CheckingForUpdates()
		On Error Resume Next 'SKINS the form for checking for updates title
		Me.Text = "iGoogle " & Distribution & " - Checking For Updates..."
	End Sub
	
	Private Sub Skin_Searching()
		On Error Resume Next 'SKINS the form for searching title
		Me.Text = "iGoogle " & Distribution & " - Searching..."
	End Sub
	
#End Region
	
#Region "Validation"
	
	''' <summary>
	''' Has no On Error Resume Next, so a missing or unreadable settings file, or a failure in des,
	''' raises an error to the caller. loop1 is never assigned and keeps its default of 0, so row 0
	''' is read.
	''' </summary>
	Private Sub Validation_LastModified()
		'This function is used to determine if the settings.xml file has been modified
		'if the file is modified outside of the iGoogle environment the copy is reported as illegal
		Dim loop1 As Integer
		Dim MD5Identification = New DataSet
		Dim lastmodified As String
		Dim lastwritetime As String
		MD5Identification.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)
		lastmodified = MD5Identification.Tables(0).Rows(loop1).Item("lastmodified")
		' The file's current write time is encrypted and then decrypted with the same des object,
		' so both strings pass through the same Encrypt and Decrypt steps before they are
		' compared.
		lastwritetime = des.Encrypt(CStr(System.IO.File.GetLastWriteTime(Application.StartupPath & "\data\settings.xml")))
		lastmodified = des.Decrypt(lastmodified)
		lastwritetime = des.Decrypt(lastwritetime)
		' Compares only the six characters that begin at position 12 of each decrypted time
		' string. Characters outside that range may differ without the copy being flagged.
		If Mid(lastmodified, 12, 6) <> Mid(lastwritetime, 12, 6) Then
			Me.Hide()
			' Hides the form, stops the initialization timer and clears the tray icon before the
			' modal dialog opens, so initialization does not continue while the dialog is shown.
			tmrInitialization.Enabled = False
			icoiGoogle.Icon = Nothing
			IllegalCopyMessage = "Your  iGoogle  copy  appears  to  be  illegal.  Ref  Illegal  Copy.  See  the  iGoogle  User  Manual  for  more  information."
			Dim IllegalCopy As New frmIllegalCopy
			IllegalCopy.ShowDialog()
		End If
	End Sub
	
#End Region
	
#Region "Live"
	
#Region "Live Update"
	
	''' <summary>
	''' Reads the remote update feed and the local settings. When the feed lists a higher version,
	''' this shows a notifier popup and opens the download address. The update timer is re-enabled
	''' in every case.
	''' </summary>
	Private Sub LiveUpdate_GetUpdate()
		On Error Resume Next 'LIVE check for updates
		Dim iGoogleData As DataSet
		Dim UpdateData = New DataSet
		UpdateData.ReadXml("http://updates.vendor.example/webservice/live/update.xml", XmlReadMode.Auto)
		iGoogleData = New DataSet
		iGoogleData.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)
		' The versions compare as numbers, part by part, so 1.0.10 is newer than 1.0.9. When the feed or
		' the settings can't be read, bNewer stays False and no update is offered.
		Dim bNewer As Boolean = New Version(UpdateData.Tables(0).Rows(0).Item("version")) > New Version(iGoogleData.Tables(0).Rows(0).Item("version"))
		If bNewer Then
			With LiveUpdateNotifier
				LiveUpdateNotifier = New TaskBarNotifier
				.SetBackgroundBitmap("10_livenotify.bmp", Color.FromArgb(255, 0, 255))
				.SetCloseBitmap("11_closenotify.bmp", Color.FromArgb(255, 0, 255), New Point(127, 8))
				.TitleRectangle = New Rectangle(60, 20, 120, 25)
				.TextRectangle = New Rectangle(5, 65, 175, 75)
				.NormalTitleFont = New Font("Tahoma", 8)
				.NormalContentFont = New Font("Tahoma", 8)
				.NormalTitleColor = Color.Green
				.NormalContentColor = Color.Black
				.CloseButtonClickEnabled = True
				.TitleClickEnabled = False
				.TextClickEnabled = False
				.DrawTextFocusRect = True
				.KeepVisibleOnMouseOver = True
				.ReShowOnMouseOver = False
				' The popup title comes from the feed's "title" field. The body text is fixed.
				.Show(UpdateData.Tables(0).Rows(0).Item("title"), "A newer version of iGoogle is available!" & vbNewLine & vbNewLine & "You will automatically be directed to the download.", 500, 3000, 500)
				' Only an http or https address from the feed is opened
				If IsWebLink(UpdateData.Tables(0).Rows(0).Item("url")) Then System.Diagnostics.Process.Start(UpdateData.Tables(0).Rows(0).Item("url"))
			End With
		End If
		' Runs even after an error, because On Error Resume Next continues past any failed step,
		' so update checks keep being scheduled.
		tmrLiveUpdate.Enabled = True
	End Sub
	
#End Region
	
#Region "Live Tips"
	
	''' <summary>
	''' Binds the tips grid to the feed's "tip" table. The label shows column 0 of row iTip, cut to
	''' at most 200 characters by Strings.Left. The tips timer is then enabled.
	''' </summary>
	Private Sub LiveTips_GetTips()
		On Error Resume Next 'LIVE load tips
		Dim LiveTips = New DataSet
		LiveTips.ReadXml("http://updates.vendor.example/webservice/live/tips.xml")
		grdTips.DataMember = "tip"
		grdTips.DataSource = LiveTips
		lblTips.Text = Strings.Left(grdTips.Item(iTip, 0), 200)
		tmrTips.Enabled = True
	End Sub
	
#End Region
	
#Region "Live Ads"
	
	''' <summary>
	''' Only the "Lite" distribution loads the ads feed and starts the ads timer. Other
	''' distributions leave grdAds and tmrAds as they are.
	''' </summary>
	Private Sub LiveAds_GetAds()
		On Error Resume Next 'LIVE load ads
		If Distribution = "Lite" Then
			Dim LiveAds = New DataSet
			LiveAds.ReadXml("http://updates.vendor.example/webservice/live/ads.xml")
			grdAds.DataMember = "ad"
			grdAds.DataSource = LiveAds
			tmrAds.Enabled = True
		End If
	End Sub
	
#End Region
	
#End Region
	
#Region "Search"
	
#Region "Google Search"
	
	''' <summary>
	''' startvalue and endvalue have no declared type and are converted with CInt when passed to
	''' doGoogleSearch. Results are appended to rtbGoogleSearch, which this method does not clear,
	''' so a second search adds its results below the first.
	''' </summary>
	Private Sub GoogleSearch_Search(ByVal startvalue, ByVal endvalue)
		On Error Resume Next 'SEARCH GoogleSearch
		' Clears every status label first, so an error later in the search does not leave the
		' previous search's text on screen.
		lblTotalResults.Text = ""
		lblSearchTime.Text = ""
		lblSpellingStatus.Text = ""
		lblSpellingSuggestion.Text = ""
		lblDefinitionStatus.Text = ""
		lblDefinitionSuggestion.Text = ""
		lblRelatedStatus.Text = ""
		lblRelatedSuggestion.Text = ""
		lblMoreResults.Text = ""
		Dim service = New iGoogle.com.google.api.GoogleSearchService
		Dim result As iGoogle.com.google.api.GoogleSearchResult
		Dim i As Integer
		Dim LicenceKey As String = txtLicenceKey.Text
		' The licence key comes from the text box, so a key edited in the settings panel takes
		' effect on the next search without being saved first.
		result = service.doGoogleSearch(LicenceKey, GoogleSearch, CInt(startvalue), CInt(endvalue), False, "", False, "", "", "")
		spellsuggestion = service.doSpellingSuggestion(LicenceKey, GoogleSearch)
		' Both branches set the same labels. They differ only in whether the spelling label is
		' enabled and shows the suggestion, or is disabled with a fixed message.
		If spellsuggestion <> "" Then
			lblTotalResults.Text = "Total Results Found : " & CStr(result.estimatedTotalResultsCount)
			lblSearchTime.Text = "Searched In: " & result.searchTime & " seconds"
			lblSpellingStatus.Text = "Did you mean:"
			lblSpellingSuggestion.Enabled = True
			lblSpellingSuggestion.Text = spellsuggestion
			lblDefinitionStatus.Text = "Google's definition for:"
			lblDefinitionSuggestion.Text = txtGoogleSearch.Text
			lblRelatedStatus.Text = "Related:"
			lblRelatedSuggestion.Text = "Similar Pages"
			lblMoreResults.Text = "More Results"
		Else
			lblTotalResults.Text = "Total Results Found : " & CStr(result.estimatedTotalResultsCount)
			lblSearchTime.Text = "Searched In: " & result.searchTime & " seconds"
			lblSpellingStatus.Text = "Did you mean:"
			lblSpellingSuggestion.Enabled = False
			lblSpellingSuggestion.Text = "No spelling suggestions available!"
			lblDefinitionStatus.Text = "Google's definition for:"
			lblDefinitionSuggestion.Text = txtGoogleSearch.Text
			lblRelatedStatus.Text = "Related:"
			lblRelatedSuggestion.Text = "Similar Pages"
			lblMoreResults.Text = "More Results"
		End If
		' GetUpperBound(0) is the last index, so the loop covers every returned element.
		For i = 0 To result.resultElements.GetUpperBound(0)
			'Cleaning the title by suppressing the <b> and </b>
			result.resultElements(i).title = Replace(Replace(result.resultElements(i).title, "<b>", "", 1, -1, CompareMethod.Binary), "&#39;", "'", 1, -1, CompareMethod.Binary)
			result.resultElements(i).title = Replace(Replace(result.resultElements(i).title, "</b>", "", 1, -1, CompareMethod.Binary), "&#39;", "'", 1, -1, CompareMethod.Binary)
			rtbGoogleSearch.AppendText(vbNewLine)
			rtbGoogleSearch.AppendText("Title: ")
			' The colour is set before the title is appended, so the title text is the part given
			' green.
			rtbGoogleSearch.SelectionColor = System.Drawing.Color.Green
			rtbGoogleSearch.AppendText(result.resultElements(i).title)
			rtbGoogleSearch.AppendText(vbNewLine)
			'Cleaning the snippet by suppressing the <b>, </b> and <br>
			result.resultElements(i).snippet = Replace(Replace(result.resultElements(i).snippet, "<b>", "", 1, -1, CompareMethod.Binary), "&#39;", "'", 1, -1, CompareMethod.Binary)
			result.resultElements(i).snippet = Replace(Replace(result.resultElements(i).snippet, "</b>", "", 1, -1, CompareMethod.Binary), "&#39;", "'", 1, -1, CompareMethod.Binary)
			result.resultElements(i).snippet = Replace(Replace(result.resultElements(i).snippet, "<br>", " ", 1, -1, CompareMethod.Binary), "&#39;", "'", 1, -1, CompareMethod.Binary)
			rtbGoogleSearch.AppendText("Description: " & result.resultElements(i).snippet)
			rtbGoogleSearch.AppendText(vbNewLine)
			rtbGoogleSearch.AppendText("URL: " & result.resultElements(i).URL)
			rtbGoogleSearch.AppendText(vbNewLine)
			rtbGoogleSearch.AppendText("Cache: " & result.resultElements(i).cachedSize)
			rtbGoogleSearch.AppendText(vbNewLine)
		Next i
	End Sub
	
#End Region
	
#End Region
	
#Region "Termination"
	
	''' <summary>
	''' Reads the stored search count from the settings file, adds one, and rewrites the whole file
	''' through Termination_WriteXML.
	''' </summary>
	Private Sub GoogleSearch_GoogleSearches()
		On Error Resume Next 'TERMINATION increment the googlesearches by 1
		Dim GoogleSearchesDS = New DataSet
		GoogleSearchesDS.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)
		GoogleSearches = GoogleSearchesDS.Tables(0).Rows(0).Item("googlesearches")
		GoogleSearches = GoogleSearches + 1
		Termination_WriteXML()
	End Sub
	
	''' <summary>
	''' Each in-memory count is first raised to at least the number shown in its label. For example,
	''' a count of 0 and a label of "7" give 7, so rewriting the file never lowers a count the user
	''' has already seen.
	''' </summary>
	Private Sub Termination_WriteXML()
		On Error Resume Next 'TERMINATION write the settings.xml anew, keeping the higher of each count and its label
		GoogleSearches = Math.Max(GoogleSearches, Val(lblGoogleSearches.Text))
		CheckedMail = Math.Max(CheckedMail, Val(lblCheckedMail.Text))
		DesktopSearches = Math.Max(DesktopSearches, Val(lblDesktopSearches.Text))
		NewsSearches = Math.Max(NewsSearches, Val(lblNewsSearches.Text))
		' XmlTextWriter creates or overwrites settings.xml with UTF-16 (UnicodeEncoding), and the
		' field order below is the layout that Initialization_ReadXML reads back by name.
		Dim writer As New System.Xml.XmlTextWriter(Application.StartupPath & "\data\settings.xml", New System.Text.UnicodeEncoding)
		With writer
			.Formatting = System.Xml.Formatting.Indented
			.Indentation = 3
			.WriteStartDocument()
			.WriteComment(":: :: :: :: :: :: :: :: :: :: :: ::")
			.WriteComment("Do Not Alter These Settings")
			.WriteComment(":: :: :: :: :: :: :: :: :: :: :: ::")
			.WriteStartElement("data")
			.WriteStartElement("settings")
			.WriteElementString("distribution", Distribution)
			.WriteElementString("uniqueid", txtUniqueID.Text)
			.WriteElementString("paypal", PayPal)
			' Stores the encrypted current time as lastmodified, which Validation_LastModified
			' later compares with the file's write time.
			.WriteElementString("lastmodified", des.Encrypt(CStr(Date.Now)))
			' Always writes "No", so Initialization_ReadXML treats the next start as a returning
			' user.
			.WriteElementString("firsttimeuser", "No")
			.WriteElementString("version", lblVersion.Text)
			.WriteElementString("googlesearches", CStr(GoogleSearches))
			.WriteElementString("checkedmail", CStr(CheckedMail))
			.WriteElementString("desktopsearches", CStr(DesktopSearches))
			.WriteElementString("newssearches", CStr(NewsSearches))
			.WriteElementString("licencekey", txtLicenceKey.Text)
			.WriteElementString("gmailusername", txtUser.Text)
			' The password is encrypted for the current Windows user and stored as Base64, the
			' form that Initialization_ReadXML decodes and decrypts.
			.WriteElementString("gmailpassword", Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtPass.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))
			.WriteElementString("dailytopstories", CStr(rbnDailyTopStories.Checked))
			.WriteElementString("gadgetsgizmos", CStr(rbnGadgetsGizmos.Checked))
			.WriteElementString("isitinfrastructure", CStr(rbnISITInfrastructure.Checked))
			.WriteElementString("medicaltechnologynews", CStr(rbnMedicalTechnologyNews.Checked))
			.WriteElementString("autostransportation", CStr(rbnAutosTransportation.Checked))
			.WriteElementString("gamesgaming", CStr(rbnGamesGaming.Checked))
			.WriteElementString("digitalentertainmentnews", CStr(rbnDigitalEntertainmentNews.Checked))
			.WriteElementString("macintoshnews", CStr(rbnMacintoshNews.Checked))
			.WriteElementString("wirelessnews", CStr(rbnWirelessNews.Checked))
			.WriteElementString("ebusiness", CStr(rbneBusiness.Checked))
			.WriteElementString("privacysecurityissues", CStr(rbnPrivacySecurityIssues.Checked))
			.WriteElementString("runstartup", CStr(chkRunStartup.Checked))
			.WriteEndElement()
			.Close()
		End With
		' The labels get the counts just written, so the Math.Max step above starts from the saved
		' values next time.
		lblGoogleSearches.Text = CStr(GoogleSearches)
		lblCheckedMail.Text = CStr(CheckedMail)
		lblDesktopSearches.Text = CStr(DesktopSearches)
		lblNewsSearches.Text = CStr(NewsSearches)
	End Sub
	
	''' <summary>
	''' Same pattern as GoogleSearch_GoogleSearches, for the checked-mail count.
	''' </summary>
	Private Sub GoogleMail_CheckedMail()
		On Error Resume Next 'TERMINATION increment the checkedmail by 1
		Dim CheckedMailDS = New DataSet
		CheckedMailDS.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)
		CheckedMail = CheckedMailDS.Tables(0).Rows(0).Item("checkedmail")
		CheckedMail = CheckedMail + 1
		Termination_WriteXML()
	End Sub
	
#End Region
	
#Region "Google Mail"
	
	''' <summary>
	''' The text box holds only the account name, and the gmail.com domain is appended here. The
	''' mail timer is re-enabled at the end whether or not the login succeeded.
	''' </summary>
	Private Sub GoogleMail_Login()
		On Error Resume Next 'LOGIN to google mail and check for unread messages
		Session.Username = txtUser.Text & "@gmail.com"
		Session.Password = txtPass.Text
		Dim Response As Object = Gmail.Refresh(Session)
		' iCount starts the gate: sNew records the unread count only on the first call. Later
		' calls leave it unchanged because iCount is then above 0.
		If iCount = 0 Then
			sNew = CStr(Session.UnreadThreads.Count)
			iCount = iCount + 1
		End If
		' Only a Success response lists the unread threads. Any other response shows the
		' invalid-login text in both status labels and leaves the mail list as it was.
		If Response = Johnvey.GmailAgent.GmailAdapter.RequestResponseType.Success Then
			lblAccountStatus.Text = "You have " & CStr(Session.UnreadThreads.Count) & " unread message(s)."
			GoogleMail_AddEmails()
		Else
			lblQuickAccountStatus.Text = "Invalid Gmail username and/or password."
			lblAccountStatus.Text = lblQuickAccountStatus.Text
		End If
		' Copies the full status into the quick label, so both labels show the same text after
		' either branch.
		lblQuickAccountStatus.Text = lblAccountStatus.Text
		tmrGoogleMail.Enabled = True
	End Sub
	
	''' <summary>
	''' Rebuilds the list from scratch, with one row per unread thread holding its subject, sender
	''' and date columns.
	''' </summary>
	Private Sub GoogleMail_AddEmails()
		On Error Resume Next 'LIST the unread messages
		lstMail.Items.Clear()
		For Each Thread As Johnvey.GmailAgent.GmailThread In Session.UnreadThreads
			lstMail.Items.Add(New ListViewItem(New String() {Thread.Subject, Thread.Sender, Thread.Date}))
		Next
	End Sub
	
#End Region
	
End Class
