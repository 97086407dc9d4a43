''' <summary>
''' Checks web search: from the search page and from General, by button and by Enter, the spelling
''' suggestion and its link, the counters, Ctrl-click preview of a result's URL, the tray menu
''' items, and a run with an empty developer key. AssertVisualBasicResults holds what the single
''' result for "visual basic" must look like. Titles records every window title from the moment it
''' is called, so that assert can check the last two titles a search went through.
''' </summary>
Public Class GoogleSearchTests

    ' What a search for "visual basic" shows, with the titles the window took on the way
    Private Shared Sub AssertVisualBasicResults(ByVal Main As frmiGoogle, ByVal Titles As List(Of String))
        Dim Results As String = Main.rtbGoogleSearch.Text
        Assert.Contains("Title: Visual Basic Programming Guide" & vbCrLf & "Description: Visual Basic is a programming language", Results)
        Assert.Contains("URL: http://www.vbguide.example/basics.html" & vbCrLf & "Cache: 1k", Results)
        ' Raw bold tags from the result text must not be left in the box.
        Assert.DoesNotContain("<b>", Results)
        ' The first six characters of the title are selected; their colour is checked to show that
        ' titles are drawn in green.
        Main.rtbGoogleSearch.Select(Results.IndexOf("Visual Basic Programming Guide"), 6)
        Assert.Equal(Color.Green.ToArgb(), Main.rtbGoogleSearch.SelectionColor.ToArgb())
        Assert.Equal("Total Results Found : 1", Main.lblTotalResults.Text)
        Assert.StartsWith("Searched In: ", Main.lblSearchTime.Text)
        Assert.Equal("visual basic", Main.txtGoogleSearch.Text)
        Assert.Equal("visual basic", Main.txtQuickGoogleSearch.Text)
        ' Only the last two titles are compared, so earlier title changes do not matter; each
        ' search must go to Searching and then to Ready.
        Assert.Equal({"iGoogle Lite - Searching...", "iGoogle Lite - Ready..."}, Titles.Skip(Titles.Count - 2))
        Assert.True(Main.grbGoogleSearch.Visible)
    End Sub

    Private Shared Function Titles(ByVal Main As frmiGoogle) As List(Of String)
        Dim Taken As New List(Of String)
        ' The lambda closes over Taken, so the list the caller holds keeps filling for as long as
        ' the window raises TextChanged.
        AddHandler Main.TextChanged, Sub() Taken.Add(Main.Text)
        Return Taken
    End Function

    <Fact>
    Public Sub SearchFromThePageByButtonAndByEnter()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Dim Taken As List(Of String) = Titles(Main)
            Raise(Main.picGoogleSearch, "OnClick", EventArgs.Empty)
            Main.txtGoogleSearch.Text = "visual basic"
            Main.cmdGoogleSearch.PerformClick()
            AssertVisualBasicResults(Main, Taken)
            ' Clearing the box makes the second assert prove that Enter ran a new search rather
            ' than leaving the first one's output.
            Main.rtbGoogleSearch.Clear()
            PressEnter(Main.txtGoogleSearch)
            AssertVisualBasicResults(Main, Taken)
        End Using
    End Sub

    <Fact>
    Public Sub QuickSearchOnGeneralByButtonAndByEnterOpensTheResults()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Dim Taken As List(Of String) = Titles(Main)
            ' The quick search on General is expected to copy its text into the page box and to
            ' show the search page.
            Main.txtQuickGoogleSearch.Text = "visual basic"
            Main.cmdQuickGoogleSearch.PerformClick()
            AssertVisualBasicResults(Main, Taken)
            ' The test returns to General so the Enter search also starts from there.
            Raise(Main.picGeneral, "OnClick", EventArgs.Empty)
            Main.rtbGoogleSearch.Clear()
            PressEnter(Main.txtQuickGoogleSearch)
            AssertVisualBasicResults(Main, Taken)
        End Using
    End Sub

    <Fact>
    Public Sub MisspeltWordSuggestsTheNearestAndItsLinkSearchesIt()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Raise(Main.picGoogleSearch, "OnClick", EventArgs.Empty)
            ' A misspelt query gives no results and offers the nearest spelling as an enabled
            ' link.
            Main.txtGoogleSearch.Text = "visaul basic"
            Main.cmdGoogleSearch.PerformClick()
            Assert.Equal("Did you mean:", Main.lblSpellingStatus.Text)
            Assert.Equal("visual basic", Main.lblSpellingSuggestion.Text)
            Assert.True(Main.lblSpellingSuggestion.Enabled)
            Assert.Equal("Total Results Found : 0", Main.lblTotalResults.Text)
            ' Clicking the link's first Link must run the suggested search, then disable the label
            ' and set its no-suggestion text.
            Raise(Main.lblSpellingSuggestion, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.lblSpellingSuggestion.Links(0)))
            Assert.Contains("Title: Visual Basic Programming Guide", Main.rtbGoogleSearch.Text)
            Assert.Equal("Total Results Found : 1", Main.lblTotalResults.Text)
            Assert.False(Main.lblSpellingSuggestion.Enabled)
            Assert.Equal("No spelling suggestions available!", Main.lblSpellingSuggestion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EachSearchCountsOnceAndKeepsTheOtherCounts()
        ' Worked example: googlesearches starts at 3, the quick button makes 4, and Enter in the
        ' page box, which holds the copied text, makes 5; the other counters stay 2, 1 and 4.
        WriteSettings("googlesearches=3", "checkedmail=2", "desktopsearches=1", "newssearches=4")
        Using Main As frmiGoogle = OpenMain()
            Main.txtQuickGoogleSearch.Text = "email"
            Main.cmdQuickGoogleSearch.PerformClick()
            PressEnter(Main.txtGoogleSearch)
            Assert.Equal("5 2 1 4", String.Join(" ", Setting("googlesearches"), Setting("checkedmail"), Setting("desktopsearches"), Setting("newssearches")))
            ' The General labels must show the saved counts once that page is shown again.
            Raise(Main.picGeneral, "OnClick", EventArgs.Empty)
            Assert.Equal("5 2 1 4", String.Join(" ", Main.lblGoogleSearches.Text, Main.lblCheckedMail.Text, Main.lblDesktopSearches.Text, Main.lblNewsSearches.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CtrlClickOnAResultsUrlLinePreviewsThePage()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Main.txtQuickGoogleSearch.Text = "news feed"
            Main.cmdQuickGoogleSearch.PerformClick()
            ' Ctrl is reported as held before the mouse press; Control plus ControlKey is what a
            ' real Ctrl key-down carries.
            Raise(Main.rtbGoogleSearch, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.ControlKey))
            ' Two characters into the URL line, plus two pixels down, keeps the click inside that
            ' line.
            Dim UrlLine As Point = Main.rtbGoogleSearch.GetPositionFromCharIndex(Main.rtbGoogleSearch.Text.IndexOf("URL: ") + 2)
            Raise(Main.rtbGoogleSearch, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, UrlLine.X, UrlLine.Y + 2, 0))
            ' Single fails if no preview window or more than one is open; Using disposes the one
            ' found.
            Using Preview As frmLinkPreview = Application.OpenForms.OfType(Of frmLinkPreview).Single()
                Assert.Equal("http://www.feeds.example/rss.html", Preview.Text)
                Assert.Contains("An RSS feed lists the latest stories of a news site", Preview.webLinkPreview.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TrayMenuOpensTheSearchPageAndSearchesTheClipboard()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            ClickMenu(Main, "Google &Search")
            Assert.True(Main.grbGoogleSearch.Visible)
            Raise(Main.picGeneral, "OnClick", EventArgs.Empty)
            ' The clipboard text is also a query with its own result, so the title checked below
            ' can only come from searching the clipboard.
            Clipboard.SetText("desktop search")
            ClickMenu(Main, "Search &Clipboard")
            Assert.True(Main.grbGoogleSearch.Visible)
            Assert.Equal("desktop search", Main.txtGoogleSearch.Text)
            Assert.Contains("Title: Desktop Search Tools", Main.rtbGoogleSearch.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchWithoutADeveloperKeyShowsNothingAndGoesOn()
        ' With an empty licencekey a search shows no result URLs and leaves the total empty, yet
        ' the title must still return to Ready.
        WriteSettings("licencekey=")
        Using Main As frmiGoogle = OpenMain()
            Main.txtQuickGoogleSearch.Text = "visual basic"
            Main.cmdQuickGoogleSearch.PerformClick()
            Assert.DoesNotContain("URL: http", Main.rtbGoogleSearch.Text)
            Assert.Equal("", Main.lblTotalResults.Text)
            Assert.Equal("iGoogle Lite - Ready...", Main.Text)
        End Using
    End Sub

End Class
