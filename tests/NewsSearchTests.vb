''' <summary>
''' Checks news search and the rotating news stories. The first test runs the same query four ways
''' and resets both boxes and the results before each pass, so every pass must search again. The
''' second test checks a query with no match. The third steps the story timer by hand through one
''' category, then switches category on the Settings page.
''' </summary>
Public Class NewsSearchTests

    <Fact>
    Public Sub NewsSearchByButtonAndByEnterOnThePageAndOnGeneral()
        ' The seeded counts are checked on every pass: newssearches must rise and googlesearches
        ' must not.
        WriteSettings("newssearches=2", "googlesearches=6")
        Using Main As frmiGoogle = OpenMain()
            Dim Searches As New List(Of Action) From {
                Sub() Main.cmdNewsSearch.PerformClick(), Sub() PressEnter(Main.txtNewsSearch),
                Sub() Main.cmdQuickNewsSearch.PerformClick(), Sub() PressEnter(Main.txtQuickNewsSearch)}
            For Each Search As Action In Searches
                ' The first two actions belong to the news page and the last two to General, so
                ' the page shown matches the box being used.
                Raise(If(Searches.IndexOf(Search) < 2, Main.picNewsSearch, Main.picGeneral), "OnClick", EventArgs.Empty)
                Main.txtNewsSearch.Text = "lunar"
                Main.txtQuickNewsSearch.Text = "lunar"
                ' The assert below compares the whole text, so old results must be replaced, not
                ' added to.
                Main.rtbNewsSearch.Text = "Old results"
                Search()
                Dim Results As String = Main.rtbNewsSearch.Text
                ' The title in the results is expected cut short inside the word "next", while the
                ' story label later shows it in full.
                Assert.Equal(vbCrLf & "Title: Space agency schedules a new lunar mission for nex" & vbCrLf & "Description: The launch is planned for next spring with a crew of four." & vbCrLf & "URL: http://www.wired.example/news/2026/lunar.html" & vbCrLf, Results)
                Main.rtbNewsSearch.Select(Results.IndexOf("Space"), 5)
                Assert.Equal(Color.Green.ToArgb(), Main.rtbNewsSearch.SelectionColor.ToArgb())
                Assert.True(Main.grbNewsSearch.Visible)
                Assert.Equal("iGoogle Lite - Ready...", Main.Text)
                ' Worked example: newssearches starts at 2, so the four passes leave 3, 4, 5 and
                ' 6.
                Assert.Equal(CStr(3 + Searches.IndexOf(Search)), Setting("newssearches"))
                Assert.Equal("6", Setting("googlesearches"))
            Next
            Assert.Equal("6", Main.lblNewsSearches.Text)
        End Using
    End Sub

    <Fact>
    Public Sub QueryThatMatchesNothingLeavesTheResultsEmpty()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Main.txtQuickNewsSearch.Text = "zebra"
            Main.cmdQuickNewsSearch.PerformClick()
            Assert.Equal("", Main.rtbNewsSearch.Text)
            Assert.Equal("iGoogle Lite - Ready...", Main.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewsStoriesShowTheChosenCategoryInTurn()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Dim Story As Func(Of String) = Function() String.Join(" | ", Main.lblTitle.Text, Main.lblDescription.Text, Main.lblURL.Text)
            ' The story timer is already running once the window is open.
            Assert.True(Main.tmrNewsSearch.Enabled)
            Dim First As String = Story()
            Assert.Equal("Markets rally as chip makers report record sales | Shares of chip makers rose after strong quarterly results. | http://www.wired.example/news/2026/chips.html", First)
            Raise(Main.tmrNewsSearch, "OnTick", EventArgs.Empty)
            Assert.StartsWith("Space agency schedules a new lunar mission for next spring", Story())
            Raise(Main.tmrNewsSearch, "OnTick", EventArgs.Empty)
            Assert.StartsWith("City tests driverless buses downtown", Story())
            Raise(Main.tmrNewsSearch, "OnTick", EventArgs.Empty)
            ' After three stories the fourth tick comes back to the first, so the rotation wraps.
            Assert.Equal(First, Story())
            Raise(Main.picSettings, "OnClick", EventArgs.Empty)
            ' Choosing another category shows its first story at once, without waiting for a tick.
            Raise(Main.rbnGamesGaming, "OnClick", EventArgs.Empty)
            Assert.Equal("Indie game studio wins design award | The studio's puzzle game was praised for its music. | http://www.wired.example/games/2026/award.html", Story())
            Raise(Main.tmrNewsSearch, "OnTick", EventArgs.Empty)
            Assert.StartsWith("Retro consoles return to store shelves", Story())
        End Using
    End Sub

End Class
