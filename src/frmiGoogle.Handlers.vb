' Handles the main form's events: buttons, links, key presses, mouse clicks and timers drive web,
' news and desktop searches, mail checks, help pages and rotating tips and ads. Form fields carry
' state from one handler to the next. These include the current queries GoogleSearch, NewsSearch
' and sTerm, the bCtrl flag that key-down handlers set and rtbGoogleSearch_MouseDown clears, and
' the row cursors that Live_NextRow moves through grdNewsSearch, grdTips and grdAds, whose bound
' data also holds the results. Start-up runs in steps: the Load handler prepares the screen and
' enables tmrInitialization, and each of its ticks runs the next step. Most handlers use On Error
' Resume Next, so a failing step is skipped and later steps, such as Skin_Ready and the cursor
' reset, still run.
Imports System.Windows.Forms.MenuItem
Imports System.Diagnostics.Process
Imports System.ComponentModel
Imports Microsoft.Win32

Imports ReadMail = Johnvey.GmailAgent.Mail
Imports Folders = Johnvey.GmailAgent.Folders
Imports Gmail = Johnvey.GmailAgent.Gmail
Imports Folder = Johnvey.GmailAgent.Folder


Partial Public Class frmiGoogle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches the RSS search results for NewsSearch into grdNewsSearch and writes the first items
    ''' into rtbNewsSearch. An error while fetching or binding clears the box and returns. There is
    ''' no handler after the Try, so an error while rendering goes back to the caller, whose On
    ''' Error Resume Next carries on with its next statement.
    ''' </summary>
    Private Sub NewsSearch_Search()
        Try

            Dim xml As New DataSet
            Dim settings As New System.Xml.XmlReaderSettings
            ' Ignoring DTDs and leaving no resolver keeps the reader from processing document type
            ' declarations or loading outside resources that the feed names.
            settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
            settings.XmlResolver = Nothing
            ' EscapeDataString keeps spaces and symbols in the query from breaking the URL; for
            ' example "c# & net" is sent as "c%23%20%26%20net".
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create("http://search.wired.com/wnews/default.asp?format=rss&query=" & Uri.EscapeDataString(NewsSearch), settings)
                xml.ReadXml(reader)
            End Using

            ' DataSet.ReadXml turns the repeated item elements into a table named "item", which
            ' DataMember selects. This sub, tmrNewsSearch_Tick and Live_NextRow then read its
            ' cells from the grid by (row, column).
            grdNewsSearch.DataSource = xml
            grdNewsSearch.DataMember = "item"

            Microsoft.VisualBasic.Left(grdNewsSearch(0, 1), 50)


        Catch e As Exception
            rtbNewsSearch.Clear()


            Exit Sub

        End Try

        ' Renders the first ten items, rows 0 to 9, or as many as the feed holds, each as Title,
        ' Description and URL lines followed by a blank line. The blank line is omitted after the
        ' last item.
        Dim items As Integer = Me.BindingContext(grdNewsSearch.DataSource, grdNewsSearch.DataMember).Count
        ' Column 1 is shown as the title, 2 as the description and 3 as the URL;
        ' rtbNewsSearch_LinkClicked handles clicks on links in these lines.
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Title: ")
        ' The colour is set just before the title text is appended so that text takes it.
        rtbNewsSearch.SelectionColor = Color.Green
        ' Left caps the title at 50 characters: an 80-character title shows only its first 50, and
        ' a shorter one is shown whole.
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(0, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(0, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(0, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        ' Each block returns when items equals its one-based position. For example, a two-item
        ' feed renders rows 0 and 1 and returns before the blank line and the third block.
        If items = 1 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(1, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(1, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(1, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 2 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(2, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(2, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(2, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 3 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(3, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(3, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(3, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 4 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(4, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(4, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(4, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 5 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(5, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(5, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(5, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 6 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(6, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(6, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(6, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 7 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(7, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(7, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(7, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 8 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(8, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(8, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(8, 3))
        rtbNewsSearch.AppendText(vbCrLf)
        If items = 9 Then Exit Sub
        rtbNewsSearch.AppendText(vbCrLf)

        rtbNewsSearch.AppendText("Title: ")
        rtbNewsSearch.SelectionColor = Color.Green
        rtbNewsSearch.AppendText(Microsoft.VisualBasic.Left(grdNewsSearch(9, 1), 50))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("Description: " & grdNewsSearch(9, 2))
        rtbNewsSearch.AppendText(vbCrLf)
        rtbNewsSearch.AppendText("URL: " & grdNewsSearch(9, 3))
        rtbNewsSearch.AppendText(vbCrLf)
    End Sub

    ''' <summary>
    ''' Adds one to the stored count of news searches. Under On Error Resume Next, a missing
    ''' settings file or column makes the read fail and be skipped, so NewsSearches keeps its
    ''' current value and is still incremented.
    ''' </summary>
    Private Sub NewsSearch_NewsSearches()
        On Error Resume Next

        ' The count is always read from the first row of the settings table.
        Dim xml As New DataSet
        xml.ReadXml(Application.StartupPath & "\data\settings.xml")

        NewsSearches = xml.Tables(0).Rows(0).Item("newssearches")
        NewsSearches = NewsSearches + 1

        ' Calls the same Termination_WriteXML that the Closing handler runs, rather than waiting
        ' for the form to close.
        Termination_WriteXML()

    End Sub

    Private Sub lblAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAbout.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\about.htm")


    End Sub

    Private Sub lblSystemRequirements_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSystemRequirements.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\systemrequirements.htm")


    End Sub

    Private Sub lblInstallation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblInstallation.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\installation.htm")


    End Sub

    Private Sub lblDownloadableSetup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDownloadableSetup.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\downloadablesetup.htm")


    End Sub

    Private Sub lblWebSetup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebSetup.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\websetup.htm")


    End Sub

    Private Sub lblFirstTimeUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblFirstTimeUser.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\firsttimeuser.htm")


    End Sub

    Private Sub lblGoogleSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGoogleSearch.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\googlesearch.htm")


    End Sub

    Private Sub lblGoogleMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGoogleMail.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\googlemail.htm")


    End Sub

    Private Sub lblDesktopSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDesktopSearch.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\desktopsearch.htm")


    End Sub

    Private Sub lblNewsSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblNewsSearch.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\newssearch.htm")


    End Sub

    Private Sub lblSettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSettings.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\settings.htm")


    End Sub

    Private Sub lblSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSupport.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\support.htm")


    End Sub

    Private Sub lblLiveModel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLiveModel.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\livemodel.htm")


    End Sub

    Private Sub lblSystemTray_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSystemTray.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\systemtray.htm")


    End Sub

    Private Sub lblLinkPreview_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkPreview.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\linkpreview.htm")


    End Sub

    Private Sub lblRefIllegalCopy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRefIllegalCopy.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\refillegalcopy.htm")


    End Sub

    Private Sub lblRefUnexpectedError_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRefUnexpectedError.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\refunexpectederror.htm")


    End Sub

    ''' <summary>
    ''' The Handles clause ties this to lblIxdaTraIncForum, whatever the sub's name; the team
    ''' handler below is tied the same way to lblIxdaTraIncTeam.
    ''' </summary>
    Private Sub lblTaltatoWebIncForum_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblIxdaTraIncForum.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\yazaawebincforum.htm")


    End Sub

    Private Sub lblTaltatoWebIncTeam_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblIxdaTraIncTeam.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\yazaawebincteam.htm")


    End Sub

    Private Sub lblCredits_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCredits.LinkClicked

        On Error Resume Next

        webUserManual.Navigate(Application.StartupPath & "\documentation\usermanual\credits.htm")


    End Sub

    ''' <summary>
    ''' Skin_General runs before Show, so the form reappears already on the General page.
    ''' </summary>
    Private Sub icoiGoogle_DoubleClick(ByVal Sender As Object, ByVal e As EventArgs) Handles icoiGoogle.DoubleClick

        On Error Resume Next

        Skin_General()
        Me.Show()

    End Sub

    ''' <summary>
    ''' Each picture handler below switches to its page with a Skin_ routine and then calls
    ''' Skin_Ready; the menu handlers further down reuse these handlers.
    ''' </summary>
    Private Sub picGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picGeneral.Click

        On Error Resume Next


        Skin_General()
        Skin_Ready()


    End Sub

    Private Sub picGoogleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picGoogleSearch.Click

        On Error Resume Next


        Skin_GoogleSearch()
        Skin_Ready()


    End Sub

    Private Sub picGoogleMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picGoogleMail.Click

        On Error Resume Next

        Skin_GoogleMail()
        Skin_Ready()


    End Sub

    Private Sub picDesktopSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDesktopSearch.Click

        On Error Resume Next

        Skin_DesktopSearch()
        Skin_Ready()


    End Sub

    Private Sub picNewsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNewsSearch.Click

        On Error Resume Next

        Skin_NewsSearch()
        Skin_Ready()


    End Sub

    Private Sub picSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSettings.Click

        On Error Resume Next

        Skin_Settings()
        Skin_Ready()


    End Sub

    Private Sub picSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSupport.Click

        On Error Resume Next

        Skin_Support()
        Skin_Ready()


    End Sub

    ''' <summary>
    ''' Start is Process.Start, usable without qualification through the Imports of
    ''' System.Diagnostics.Process, so the label's text is handed to the shell to open.
    ''' </summary>
    Private Sub lbliGoogleURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbliGoogleURL.LinkClicked

        On Error Resume Next

        Start(lbliGoogleURL.Text)

    End Sub

    ''' <summary>
    ''' Shows the Support page as picSupport_Click does, but without the Skin_Ready call.
    ''' </summary>
    Private Sub cmdSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSupport.Click

        On Error Resume Next

        Skin_Support()


    End Sub

    ''' <summary>
    ''' bCtrl is set on any key-down with Ctrl held and stays set until rtbGoogleSearch_MouseDown
    ''' clears it. While set, the next click on a result link previews it instead of opening it.
    ''' </summary>
    Private Sub frmiGoogle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.Control = True Then
            bCtrl = True
        End If


    End Sub

    ''' <summary>
    ''' Only absolute http or https addresses are opened; a story URL of any other kind is left
    ''' alone.
    ''' </summary>
    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked

        On Error Resume Next

        If IsWebLink(lblURL.Text) Then Start(lblURL.Text)

    End Sub

    ''' <summary>
    ''' The query is copied into the quick box so both search boxes show the same text. Old results
    ''' are cleared before GoogleSearch_Search writes new ones, and the search counter is updated
    ''' after it.
    ''' </summary>
    Private Sub cmdGoogleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGoogleSearch.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor

        Skin_Searching()

        GoogleSearch = txtGoogleSearch.Text

        txtQuickGoogleSearch.Text = GoogleSearch

        rtbGoogleSearch.Clear()

        GoogleSearch_Search(0, 10)

        GoogleSearch_GoogleSearches()

        Skin_Ready()

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Enter in the main search box runs the same steps as cmdGoogleSearch_Click.
    ''' </summary>
    Private Sub txtGoogleSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGoogleSearch.KeyPress

        On Error Resume Next

        If e.KeyChar = ControlChars.Cr Then


            Cursor = Cursors.WaitCursor

            Skin_Searching()

            GoogleSearch = txtGoogleSearch.Text

            txtQuickGoogleSearch.Text = GoogleSearch

            rtbGoogleSearch.Clear()

            GoogleSearch_Search(0, 10)

            ' Marking the key handled stops the text box from processing the Enter character
            ' itself.
            e.Handled = True

            GoogleSearch_GoogleSearches()

            Skin_Ready()

            Cursor = Cursors.Arrow


        End If

    End Sub

    ''' <summary>
    ''' Runs a search from the quick box: the text is copied into GoogleSearch and the main box, and
    ''' Skin_GoogleSearch switches to the results page before the search writes to it.
    ''' </summary>
    Private Sub cmdQuickGoogleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickGoogleSearch.Click

        On Error Resume Next


        Cursor = Cursors.WaitCursor

        Skin_Searching()

        GoogleSearch = txtQuickGoogleSearch.Text

        txtGoogleSearch.Text = GoogleSearch

        rtbGoogleSearch.Clear()

        Skin_GoogleSearch()
        GoogleSearch_Search(0, 10)

        GoogleSearch_GoogleSearches()

        Skin_Ready()

        Cursor = Cursors.Arrow


    End Sub


    ''' <summary>
    ''' Enter in the quick box runs the same steps as cmdQuickGoogleSearch_Click.
    ''' </summary>
    Private Sub txtQuickGoogleSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuickGoogleSearch.KeyPress

        On Error Resume Next

        If e.KeyChar = ControlChars.Cr Then


            Cursor = Cursors.WaitCursor

            Skin_Searching()

            GoogleSearch = txtQuickGoogleSearch.Text

            txtGoogleSearch.Text = GoogleSearch

            rtbGoogleSearch.Clear()

            Skin_GoogleSearch()
            GoogleSearch_Search(0, 10)

            e.Handled = True

            GoogleSearch_GoogleSearches()

            Skin_Ready()

            Cursor = Cursors.Arrow


        End If

    End Sub

    ''' <summary>
    ''' Ctrl held in the main search box also sets bCtrl, which the result box's click handlers
    ''' read.
    ''' </summary>
    Private Sub txtGoogleSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGoogleSearch.KeyDown

        On Error Resume Next

        If e.Control = True Then
            bCtrl = True
        End If

    End Sub

    Private Sub lblSpellingSuggestion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSpellingSuggestion.LinkClicked

        On Error Resume Next

        Cursor = Cursors.WaitCursor

        Skin_Searching()

        ' GoogleSearch takes the suggestion, so the suggestion is what is searched. The quick box
        ' keeps the previous query, and the search counter is not called.
        GoogleSearch = spellsuggestion
        txtGoogleSearch.Text = spellsuggestion

        rtbGoogleSearch.Clear()

        GoogleSearch_Search(0, 10)

        ' Cleared only after the search, which has already taken the suggestion through
        ' GoogleSearch.
        spellsuggestion = ""

        Skin_Ready()

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Opens a define: query for the label's text, where %3A is the escaped colon; for example "ice
    ''' cream" becomes "define%3Aice%20cream".
    ''' </summary>
    Private Sub lblDefinitionSuggestion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDefinitionSuggestion.LinkClicked

        On Error Resume Next

        Start("http://www.google.com/search?hl=en&lr=&q=define%3A" & Uri.EscapeDataString(lblDefinitionSuggestion.Text))


    End Sub

    ''' <summary>
    ''' The related: query is built from the last query, GoogleSearch, not from the label's text.
    ''' </summary>
    Private Sub lblRelatedSuggestion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRelatedSuggestion.LinkClicked

        On Error Resume Next

        Start("http://www.google.com/search?hl=en&q=related:" & Uri.EscapeDataString(GoogleSearch))


    End Sub

    ''' <summary>
    ''' Opens the full web results page for the last query held in GoogleSearch.
    ''' </summary>
    Private Sub lblMoreResults_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMoreResults.LinkClicked

        On Error Resume Next

        Start("http://www.google.com/search?hl=en&q=" & Uri.EscapeDataString(GoogleSearch))


    End Sub

    ''' <summary>
    ''' With Ctrl held, the link is not opened. Find selects "URL: " plus the link text, and setting
    ''' the length to zero leaves the caret at the start of that line. rtbGoogleSearch_MouseDown
    ''' reads that position through SelectionStart to pick the line to preview.
    ''' </summary>
    Private Sub rtbGoogleSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbGoogleSearch.LinkClicked

        On Error Resume Next

        If bCtrl = True Then

            rtbGoogleSearch.Find("URL: " & e.LinkText)

            rtbGoogleSearch.SelectionLength = 0


        ElseIf IsWebLink(e.LinkText) Then

            Start(e.LinkText)

        End If

    End Sub

    ''' <summary>
    ''' Returns true only for an absolute URI with the http or https scheme. A bare host name with
    ''' no scheme is not absolute, and a file address has another scheme, so both give false.
    ''' </summary>
    Private Shared Function IsWebLink(ByVal link As String) As Boolean
        Dim target As Uri = Nothing
        Return Uri.TryCreate(link, UriKind.Absolute, target) AndAlso _
            (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps)
    End Function

    ''' <summary>
    ''' With Ctrl held, a left click on a "URL: " line of the results opens that address in a
    ''' frmLinkPreview window kept on top.
    ''' </summary>
    Private Sub rtbGoogleSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbGoogleSearch.MouseDown

        On Error Resume Next

        'chr(10) = line break
        'chr(13) = return to the left margin
        'vbCrLf = both



        Dim RTB As New RichTextBox
        RTB.Text = rtbGoogleSearch.Text
        ' With WordWrap off, the copy counts lines only at line breaks, so GetLineFromCharIndex
        ' gives an index into the Lines array rather than into the wrapped lines seen on screen.
        RTB.WordWrap = False

        Dim charpos As Integer
        Dim charline As Integer

        ' SelectionStart is the caret position, which rtbGoogleSearch_LinkClicked places at the
        ' start of a link's URL line.
        charpos = rtbGoogleSearch.SelectionStart
        charline = RTB.GetLineFromCharIndex(charpos)
        RTB.Dispose()

        If e.Button = Windows.Forms.MouseButtons.Left And bCtrl = True Then

            ' Left with 5 matches the "URL: " prefix, and Mid from position 6 drops it, so a line
            ' of "URL: " followed by an address yields the address alone.
            If Microsoft.VisualBasic.Left(rtbGoogleSearch.Lines(charline), 5) = "URL: " Then

                sLink = Microsoft.VisualBasic.Mid(rtbGoogleSearch.Lines(charline), 6)

                Dim frmLinkPreview As New frmLinkPreview
                frmLinkPreview.sURL = sLink
                frmLinkPreview.TopMost = True
                frmLinkPreview.Show()

            End If

        End If

        ' Cleared on every mouse-down, whatever the button, so one Ctrl press affects only one
        ' click.
        bCtrl = False

    End Sub


    Private Sub rtbGoogleSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbGoogleSearch.KeyDown

        On Error Resume Next

        If e.Control = True Then
            bCtrl = True
        End If


    End Sub

    ''' <summary>
    ''' Shows the checking state, logs in and runs GoogleMail_CheckedMail. Skin_Ready and the cursor
    ''' reset still run if a step fails, through On Error Resume Next.
    ''' </summary>
    Private Sub cmdCheckGmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckGmail.Click

        On Error Resume Next


        Cursor = Cursors.WaitCursor

        Skin_CheckingMail()
        GoogleMail_Login()
        GoogleMail_CheckedMail()

        Skin_Ready()

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Works as cmdCheckGmail_Click does, but first switches to the mail page, since it is also
    ''' reached from the menu handler for mail checks.
    ''' </summary>
    Private Sub cmdQuickCheckGmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickCheckGmail.Click

        On Error Resume Next


        Cursor = Cursors.WaitCursor

        Skin_GoogleMail()

        Skin_CheckingMail()
        GoogleMail_Login()
        GoogleMail_CheckedMail()

        Skin_Ready()

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Load only sets up the pre-start screen; the slower steps run on tmrInitialization ticks, so
    ''' Load returns and the form can paint between steps.
    ''' </summary>
    Private Sub frmiGoogle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Skin_PreInitialization()
        tmrInitialization.Enabled = True

    End Sub

    ''' <summary>
    ''' The progress bar also counts the steps. The values 0, 10, 20, 30 and 40 each run one step,
    ''' and every tick adds 10. With a Maximum of 50, the fifth tick lifts the value to 50, stops
    ''' the timer and runs the post-start routines.
    ''' </summary>
    Private Sub tmrInitialization_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrInitialization.Tick

        On Error Resume Next

        ' Each tick runs the step of the next label on the splash panel and moves the bar on
        Select Case CProgressBar.Value
            Case 0
                Validation_LastModified()
            Case 10
                Initialization_Tooltips()
            Case 20
                Initialization_ReadXML()
                ' Once the settings are read, the checked category button is clicked in code, so
                ' the news ticker starts on the saved category.
                For Each rbnNewsStories As RadioButton In GroupBox14.Controls
                    If rbnNewsStories.Checked Then rbnNewsStories_Click(rbnNewsStories, e)
                Next
            Case 30
                ' The update, tips and ads are all fetched in one step, after the
                ' checking-for-updates screen is shown.
                Skin_CheckingForUpdates()
                LiveUpdate_GetUpdate()
                LiveTips_GetTips()
                LiveAds_GetAds()
            Case 40
                Skin_CheckingMail()
                GoogleMail_Login()
        End Select

        CProgressBar.Value = CProgressBar.Value + 10

        ' Using >= rather than = also ends start-up when Maximum is not a multiple of 10.
        If CProgressBar.Value >= CProgressBar.Maximum Then
            tmrInitialization.Enabled = False
            Skin_PostInitialization()
            Skin_General()
            Skin_Ready()
        End If

    End Sub

    ''' <summary>
    ''' Settings are saved first because End then stops the program at once, without the form's
    ''' normal shutdown; icoiGoogle is hidden before that happens.
    ''' </summary>
    Private Sub frmiGoogle_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        On Error Resume Next

        Termination_WriteXML()
        icoiGoogle.Visible = False
        End

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where it is attached with AddHandler;
    ''' the same holds for every mnuItem handler below.
    ''' </summary>
    Private Sub mnuItemUpgrade_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Start("http://igoogle.vendor.example/uniqueid.php")

    End Sub

    Private Sub mnuItemCheckGmail_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        cmdQuickCheckGmail_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Clipboard.GetText gives an empty string when the clipboard holds no text. The text then
    ''' follows the same path as a quick search, and Show brings the form up.
    ''' </summary>
    Private Sub mnuItemSearchClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        txtQuickGoogleSearch.Text = Clipboard.GetText()
        cmdQuickGoogleSearch_Click(sender, e)
        Me.Show()

    End Sub

    ''' <summary>
    ''' Each menu handler below opens its page through the matching picture handler and then shows
    ''' the form, in case it is hidden.
    ''' </summary>
    Private Sub mnuItemGoogleSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picGoogleSearch_Click(sender, e)
        Me.Show()

    End Sub

    Private Sub mnuItemGoogleMail_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picGoogleMail_Click(sender, e)
        Me.Show()

    End Sub

    Private Sub mnuItemDesktopSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picDesktopSearch_Click(sender, e)
        Me.Show()

    End Sub

    Private Sub mnuItemNewsSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picNewsSearch_Click(sender, e)
        Me.Show()

    End Sub

    Private Sub mnuItemSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picSettings_Click(sender, e)
        Me.Show()

    End Sub

    Private Sub mnuItemSupport_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        picSupport_Click(sender, e)
        Me.Show()

    End Sub

    ''' <summary>
    ''' Close raises the Closing handler, which saves the settings and ends the program.
    ''' </summary>
    Private Sub mnuItemExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Me.Close()

    End Sub

    ''' <summary>
    ''' The selected row's index is also the index into Session.UnreadThreads, so the list must hold
    ''' the threads in that collection's order. With nothing selected, SelectedItems(0) fails and
    ''' the line is skipped.
    ''' </summary>
    Private Sub lstMail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMail.DoubleClick

        On Error Resume Next

        lblMessageSnippet.Text = Session.UnreadThreads(lstMail.SelectedItems(0).Index).Snippet

    End Sub

    ''' <summary>
    ''' Logs in on each tick to refresh Session, then shows a notice only when the unread count
    ''' exceeds sNew.
    ''' </summary>
    Private Sub tmrGoogleMail_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrGoogleMail.Tick

        On Error Resume Next

        GoogleMail_Login()

        ' sNew holds the unread count of the last notice, or of the first login
        If Session.UnreadThreads.Count > CInt(sNew) Then
            ' For example, sNew "3" with five unread threads shows "You have 2 new message(s)."
            ' and sNew becomes "5".
            GoogleMailNotifier.Show("Google Mail", "You have " & CStr(Session.UnreadThreads.Count - CInt(sNew)) & " new message(s).", 500, 3000, 500)
            sNew = CStr(Session.UnreadThreads.Count)
        End If

    End Sub

    ''' <summary>
    ''' The query is mirrored into the quick box, the box is cleared before NewsSearch_Search writes
    ''' into it, and the stored search count is raised afterwards.
    ''' </summary>
    Private Sub cmdNewsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewsSearch.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor

        Skin_Searching()

        NewsSearch = txtNewsSearch.Text

        txtQuickNewsSearch.Text = NewsSearch

        rtbNewsSearch.Clear()

        NewsSearch_Search()

        NewsSearch_NewsSearches()

        Skin_Ready()

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The text must be copied first, because cmdNewsSearch_Click reads the query from
    ''' txtNewsSearch.
    ''' </summary>
    Private Sub cmdQuickNewsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickNewsSearch.Click

        On Error Resume Next

        txtNewsSearch.Text = txtQuickNewsSearch.Text

        Skin_NewsSearch()

        cmdNewsSearch_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Only http or https links in the news results are opened.
    ''' </summary>
    Private Sub rtbNewsSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbNewsSearch.LinkClicked

        On Error Resume Next

        If IsWebLink(e.LinkText) Then

            Start(e.LinkText)

        End If

    End Sub

    ''' <summary>
    ''' Shared by every category button and also called from tmrInitialization_Tick. sender is typed
    ''' Object, so sender.Text is read through late binding, and the button's caption becomes the
    ''' query.
    ''' </summary>
    Private Sub rbnNewsStories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnDailyTopStories.Click, rbnGadgetsGizmos.Click, rbnISITInfrastructure.Click, rbnMedicalTechnologyNews.Click, rbnAutosTransportation.Click, rbnGamesGaming.Click, rbnDigitalEntertainmentNews.Click, rbnMacintoshNews.Click, rbnWirelessNews.Click, rbneBusiness.Click, rbnPrivacySecurityIssues.Click

        On Error Resume Next

        ' The News Stories box shows the stories of the chosen category, from the first
        NewsSearch = sender.Text

        rtbNewsSearch.Clear()

        NewsSearch_Search()

        iNewsStory = 0

        ' Calling the tick handler directly shows the first story at once instead of after one
        ' interval. It leaves iNewsStory at 1, or at 0 for a one-row feed.
        tmrNewsSearch_Tick(sender, e)

        tmrNewsSearch.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows the story at iNewsStory in the three labels and then moves the cursor on, so each tick
    ''' shows the next row, starting over after the last.
    ''' </summary>
    Private Sub tmrNewsSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrNewsSearch.Tick

        On Error Resume Next

        lblTitle.Text = grdNewsSearch(iNewsStory, 1)
        lblDescription.Text = grdNewsSearch(iNewsStory, 2)
        lblURL.Text = grdNewsSearch(iNewsStory, 3)

        iNewsStory = Live_NextRow(grdNewsSearch, iNewsStory)

    End Sub

    ''' <summary>
    ''' The row count comes from the grid's binding manager. With three rows, 0 gives 1, 1 gives 2
    ''' and 2 gives 0; with no rows, 0 gives 0.
    ''' </summary>
    Private Function Live_NextRow(ByVal grdLive As DataGrid, ByVal iRow As Integer) As Integer

        ' The row after iRow, from the first again after the last
        Live_NextRow = iRow + 1
        If Live_NextRow >= Me.BindingContext(grdLive.DataSource, grdLive.DataMember).Count Then Live_NextRow = 0

    End Function

    ''' <summary>
    ''' Repeats the update check on every tick of tmrLiveUpdate.
    ''' </summary>
    Private Sub tmrLiveUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLiveUpdate.Tick

        On Error Resume Next

        LiveUpdate_GetUpdate()

    End Sub

    ''' <summary>
    ''' The cursor moves before the tip is shown, so with more than one row the first tick after a
    ''' start at 0 shows row 1. The text is capped at 200 characters.
    ''' </summary>
    Private Sub tmrTips_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTips.Tick

        On Error Resume Next

        iTip = Live_NextRow(grdTips, iTip)
        lblTips.Text = Strings.Left(grdTips.Item(iTip, 0), 200)

    End Sub

    ''' <summary>
    ''' Unlike the tips, the ad at the current row is shown before the cursor moves, so row 0 comes
    ''' first. Columns 0 and 1 of that row go to the notifier.
    ''' </summary>
    Private Sub tmrAds_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAds.Tick

        On Error Resume Next

        LiveAdsNotifier.Show(grdAds.Item(Ads, 0), grdAds.Item(Ads, 1), 500, 3000, 500)
        Ads = Live_NextRow(grdAds, Ads)

    End Sub

    ''' <summary>
    ''' Click is raised after the check state has changed, so the dialog opens only when the box has
    ''' just been ticked; unticking does nothing here.
    ''' </summary>
    Private Sub chkRunStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRunStartup.Click

        On Error Resume Next

        If chkRunStartup.Checked Then
            Dim RunStartup As New frmRunStartup
            RunStartup.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Setting Checked in code raises no Click, so neither the news category handler nor the
    ''' run-at-startup dialog runs; the new values are saved at once.
    ''' </summary>
    Private Sub cmdRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaults.Click

        On Error Resume Next

        ' The preferences a new user starts with
        rbnDailyTopStories.Checked = True
        chkRunStartup.Checked = False

        Termination_WriteXML()

    End Sub

    ''' <summary>
    ''' Searches file names under the profile folder for the text in txtDesktopSearch, mirrors it
    ''' into the quick box, and updates the stored desktop search count.
    ''' </summary>
    Private Sub cmdDesktopSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDesktopSearch.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor

        Skin_Searching()

        sTerm = txtDesktopSearch.Text

        txtQuickDesktopSearch.Text = sTerm

        DesktopSearch_Search()

        ' Val reads the leading number of the label: "12" gives 12, "12 searches" gives 12 and an
        ' empty label gives 0, so the new count is 13, 13 or 1.
        DesktopSearches = Val(lblDesktopSearches.Text) + 1
        Termination_WriteXML()

        Skin_Ready()

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Shared by four boxes. e.Handled is set before dispatch, and sender is compared by reference,
    ''' so exactly one matching button handler runs.
    ''' </summary>
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewsSearch.KeyPress, txtQuickNewsSearch.KeyPress, txtDesktopSearch.KeyPress, txtQuickDesktopSearch.KeyPress

        On Error Resume Next

        ' Enter in a News or Desktop Search box does what the Search button beside it does
        If e.KeyChar = ControlChars.Cr Then

            e.Handled = True

            If sender Is txtNewsSearch Then cmdNewsSearch_Click(sender, e)
            If sender Is txtQuickNewsSearch Then cmdQuickNewsSearch_Click(sender, e)
            If sender Is txtDesktopSearch Then cmdDesktopSearch_Click(sender, e)
            If sender Is txtQuickDesktopSearch Then cmdQuickDesktopSearch_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' The text is copied into txtDesktopSearch before cmdDesktopSearch_Click runs, because that
    ''' handler reads its query from that box.
    ''' </summary>
    Private Sub cmdQuickDesktopSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickDesktopSearch.Click

        On Error Resume Next

        txtDesktopSearch.Text = txtQuickDesktopSearch.Text

        Skin_DesktopSearch()

        cmdDesktopSearch_Click(sender, e)

    End Sub

    ''' <summary>
    ''' GetFiles with AllDirectories gathers every file path under the profile before the loop
    ''' starts, so the time taken grows with the whole profile, not with the number of matches.
    ''' </summary>
    Private Sub DesktopSearch_Search()

        On Error Resume Next

        ' Lists, counts and shows in the Desktop Browser the files under the user's profile folder
        ' whose names hold sTerm
        Dim FoundFiles As Integer
        Dim Folder As TreeNode

        rtbDesktopSearch.Clear()
        tvwRoot.Nodes.Clear()

        For Each FoundFile As String In System.IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "*", System.IO.SearchOption.AllDirectories)

            ' CompareMethod.Text ignores case, so "rep" matches "Report.docx". An empty sTerm is
            ' found at position 1 in every name, so every file is listed.
            If InStr(System.IO.Path.GetFileName(FoundFile), sTerm, CompareMethod.Text) > 0 Then

                FoundFiles = FoundFiles + 1

                rtbDesktopSearch.AppendText("Name: " & System.IO.Path.GetFileName(FoundFile) & vbNewLine)
                rtbDesktopSearch.AppendText("Folder: " & System.IO.Path.GetDirectoryName(FoundFile) & vbNewLine & vbNewLine)

                ' Nodes are keyed by folder path. The lookup gives Nothing for a new folder, so
                ' each folder gets one top-level node, and its matching files are added as
                ' children.
                Folder = tvwRoot.Nodes(System.IO.Path.GetDirectoryName(FoundFile))
                If Folder Is Nothing Then Folder = tvwRoot.Nodes.Add(System.IO.Path.GetDirectoryName(FoundFile), System.IO.Path.GetDirectoryName(FoundFile))
                Folder.Nodes.Add(System.IO.Path.GetFileName(FoundFile))

            End If

        Next

        ' Expands every folder node so the matched files show without further clicks.
        tvwRoot.ExpandAll()

        lblDesktopSearchResults.Text = CStr(FoundFiles) & " file(s) found."

    End Sub

    ''' <summary>
    ''' Unlike the web results box, this takes the line from the mouse position rather than from the
    ''' caret.
    ''' </summary>
    Private Sub rtbDesktopSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbDesktopSearch.MouseDown

        On Error Resume Next

        ' A click on a found file's Name line previews the file named there, in the folder below it
        Dim charline As Integer = rtbDesktopSearch.GetLineFromCharIndex(rtbDesktopSearch.GetCharIndexFromPosition(e.Location))

        ' "Name: " is six characters, so Mid from 7 drops it. Mid from 9 drops "Folder: " on the
        ' next line, which DesktopSearch_Search always writes right after each Name line. For
        ' example, "Name: a.txt" and "Folder: C:\Data" combine to "C:\Data\a.txt".
        If e.Button = Windows.Forms.MouseButtons.Left And Microsoft.VisualBasic.Left(rtbDesktopSearch.Lines(charline), 6) = "Name: " Then

            Dim frmLinkPreview As New frmLinkPreview
            frmLinkPreview.sURL = System.IO.Path.Combine(Microsoft.VisualBasic.Mid(rtbDesktopSearch.Lines(charline + 1), 9), Microsoft.VisualBasic.Mid(rtbDesktopSearch.Lines(charline), 7))
            frmLinkPreview.TopMost = True
            frmLinkPreview.Show()

        End If

    End Sub

End Class
