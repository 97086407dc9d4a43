' Builds the tray icon's context menu from the distribution value in the settings file, then
' attaches click handlers and creates three popup notifiers that share one skin. The constructor
' reads settings.xml, picks one of two menu layouts, wires the shared handlers, and only then
' prepares the notifiers. The Gmail agent objects at the end are field initializers, so they exist
' before any of this constructor code runs.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32


Partial Public Class frmiGoogle
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' In VB, field initializers such as Gmail, Session and Util run right after MyBase.New() and
	''' before InitializeComponent. InitializeComponent must precede the menu setup, because it is
	''' what supplies icoiGoogle.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		' Setup Context Menu
		Dim dSet As DataSet = New DataSet()

		' These items are created before the branch so that the AddHandler calls after it can
		' refer to them in either layout. If neither branch matches, the handlers are still
		' attached, to items that sit on no menu.
		Dim objMail As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objClipboardSearch As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objGoogleSearch As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objGoogleMail As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objDesktopSearch As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objNewsSearch As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objSettings As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objSupport As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objClose As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objSeparator1 As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
		Dim objSeparator2 As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem

		' The path is built from the startup folder, not the working directory. If the file or its
		' first table or row is missing, an exception escapes the constructor and the form is
		' never created.
		dSet.ReadXml(Application.StartupPath & "\data\settings.xml", XmlReadMode.Auto)

		' Only the first row of settings.xml is consulted. The value must be exactly "Lite" or
		' "Plus". Any other value leaves the tray icon with no context menu.
		If dSet.Tables(0).Rows(0)("distribution") = "Lite" Then
			Me.icoiGoogle.Text = "iGoogle Lite"
			' Lite menu order: Upgrade, separator, Gmail and Clipboard, separator, five items from
			' Google Search to Support, separator, Exit, 13 items in all.
			Dim cmMenu As ContextMenu = New ContextMenu
			Me.icoiGoogle.ContextMenu = cmMenu
			Dim objUpgrade As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem
			Dim objSeparator As System.Windows.Forms.MenuItem = New System.Windows.Forms.MenuItem

			objUpgrade.Text = "Upgrade"
			objMail.Text = "Check &Gmail"
			objClipboardSearch.Text = "Search &Clipboard"
			objGoogleSearch.Text = "Google &Search"
			objGoogleMail.Text = "Google &Mail"
			objDesktopSearch.Text = "&Desktop Search"
			objNewsSearch.Text = "&News Search"
			objSettings.Text = "S&ettings"
			objSupport.Text = "S&upport"
			objClose.Text = "&Exit"
			' A MenuItem whose Text is "-" is drawn as a separator.
			objSeparator1.Text = "-"
			objSeparator2.Text = "-"
			objSeparator.Text = "-"

			cmMenu.MenuItems.Add(objUpgrade)
			cmMenu.MenuItems.Add(objSeparator1)
			cmMenu.MenuItems.Add(objMail)
			cmMenu.MenuItems.Add(objClipboardSearch)
			cmMenu.MenuItems.Add(objSeparator2)
			cmMenu.MenuItems.Add(objGoogleSearch)
			cmMenu.MenuItems.Add(objGoogleMail)
			cmMenu.MenuItems.Add(objDesktopSearch)
			cmMenu.MenuItems.Add(objNewsSearch)
			cmMenu.MenuItems.Add(objSettings)
			cmMenu.MenuItems.Add(objSupport)
			cmMenu.MenuItems.Add(objSeparator)
			cmMenu.MenuItems.Add(objClose)

			' Upgrade gets its handler here because that item exists only in the Lite layout.
			AddHandler objUpgrade.Click, AddressOf Me.mnuItemUpgrade_Click

		ElseIf dSet.Tables(0).Rows(0)("distribution") = "Plus" Then
			Me.icoiGoogle.Text = "iGoogle Plus"
			Dim cmMenu As ContextMenu = New ContextMenu
			Me.icoiGoogle.ContextMenu = cmMenu

			objMail.Text = "Check &Gmail"
			objClipboardSearch.Text = "Search &Clipboard"
			objGoogleSearch.Text = "Google &Search"
			objGoogleMail.Text = "Google &Mail"
			objDesktopSearch.Text = "&Desktop Search"
			objNewsSearch.Text = "&News Search"
			objSettings.Text = "S&ettings"
			objSupport.Text = "S&upport"
			objClose.Text = "&Exit"
			objSeparator1.Text = "-"
			objSeparator2.Text = "-"

			cmMenu.MenuItems.Add(objMail)
			cmMenu.MenuItems.Add(objClipboardSearch)
			cmMenu.MenuItems.Add(objSeparator1)
			cmMenu.MenuItems.Add(objGoogleSearch)
			cmMenu.MenuItems.Add(objGoogleMail)
			cmMenu.MenuItems.Add(objDesktopSearch)
			cmMenu.MenuItems.Add(objNewsSearch)
			cmMenu.MenuItems.Add(objSettings)
			cmMenu.MenuItems.Add(objSupport)
			cmMenu.MenuItems.Add(objSeparator2)
			cmMenu.MenuItems.Add(objClose)
		End If

		' These handlers serve both layouts, since each item object is shared by both branches.
		AddHandler objMail.Click, AddressOf Me.mnuItemCheckGmail_Click
		AddHandler objClipboardSearch.Click, AddressOf Me.mnuItemSearchClipboard_Click
		AddHandler objGoogleSearch.Click, AddressOf Me.mnuItemGoogleSearch_Click
		AddHandler objGoogleMail.Click, AddressOf Me.mnuItemGoogleMail_Click
		AddHandler objDesktopSearch.Click, AddressOf Me.mnuItemDesktopSearch_Click
		AddHandler objNewsSearch.Click, AddressOf Me.mnuItemNewsSearch_Click
		AddHandler objSettings.Click, AddressOf Me.mnuItemSettings_Click
		AddHandler objSupport.Click, AddressOf Me.mnuItemSupport_Click
		AddHandler objClose.Click, AddressOf Me.mnuItemExit_Click

		' Setup Google Mail row
		GoogleMailNotifier = New TaskBarNotifier()
		' Each bitmap loads as an embedded resource resolved from the form's type. Every notifier
		' gets the same two bitmaps, the same colour argument and the same Point, so a change to
		' the skin must be made in all three blocks.
		GoogleMailNotifier.SetBackgroundBitmap(New Bitmap(Me.GetType(), "10_livenotify.bmp"), Color.FromArgb(255, 0, 255))
		GoogleMailNotifier.SetCloseBitmap(New Bitmap(Me.GetType(), "11_closenotify.bmp"), Color.FromArgb(255, 0, 255), New Point(127, 8))

		' Setup Live Update row
		LiveUpdateNotifier = New TaskBarNotifier()
		LiveUpdateNotifier.SetBackgroundBitmap(New Bitmap(Me.GetType(), "10_livenotify.bmp"), Color.FromArgb(255, 0, 255))
		LiveUpdateNotifier.SetCloseBitmap(New Bitmap(Me.GetType(), "11_closenotify.bmp"), Color.FromArgb(255, 0, 255), New Point(127, 8))

		' Setup Live Ads row
		LiveAdsNotifier = New TaskBarNotifier()
		LiveAdsNotifier.SetBackgroundBitmap(New Bitmap(Me.GetType(), "10_livenotify.bmp"), Color.FromArgb(255, 0, 255))
		LiveAdsNotifier.SetCloseBitmap(New Bitmap(Me.GetType(), "11_closenotify.bmp"), Color.FromArgb(255, 0, 255), New Point(127, 8))

	End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' disposing is True only on an explicit Dispose call, and components is released only
		' then. The base Dispose runs in both cases.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

#End Region

	' Declare variables to connect to Gmail - DO NOT STORE PASSWORD IN CODE
	Public Gmail As New Johnvey.GmailAgent.GmailAdapter()
	''' <summary>
	''' Session and Util are private to the form, while Gmail is public. All three are created with
	''' the form whether or not a menu is built.
	''' </summary>
	Dim Session As New Johnvey.GmailAgent.GmailSession()
	Dim Util As New Johnvey.GmailAgent.Utilities()

End Class
