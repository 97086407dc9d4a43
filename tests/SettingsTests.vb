Imports Microsoft.Win32

''' <summary>
''' Checks that settings last to the next start, the run-on-startup registry value, the pages opened
''' from the tray menu, exit from the tray, the support manual, and the timed tips, ads and update
''' notice. Tests that need the program to end go through RunScenario. Its settings file is copied
''' back to this process's file, so a later Setting or OpenMain sees what the ended run saved.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SettingsAreKeptForTheNextStartAndRestoreDefaultsPutsBackANewUsers()
        WriteSettings("runstartup=True")
        ' The "start close" scenario changes user, key and category, then closes; the second start
        ' only prints what it loaded.
        RunScenario(Nothing, "start", "close")
        ' Expected: other.user and NEWKEY, Games on and Daily off, and runstartup still True from
        ' the seed.
        Assert.Contains("Settings: other.user NEWKEY True False True", RunScenario(Nothing, "start"))
        Using Main As frmiGoogle = OpenMain()
            Raise(Main.picSettings, "OnClick", EventArgs.Empty)
            ' Restore defaults must put back a new user's category and startup choice and save
            ' them, while the Gmail username stays.
            Main.cmdRestoreDefaults.PerformClick()
            Assert.Equal("True False False", String.Join(" ", Main.rbnDailyTopStories.Checked, Main.rbnGamesGaming.Checked, Main.chkRunStartup.Checked))
            Assert.Equal("True False False other.user", String.Join(" ", Setting("dailytopstories"), Setting("gamesgaming"), Setting("runstartup"), Setting("gmailusername")))
        End Using
    End Sub

    <Fact>
    Public Sub TickingRunOnStartupWritesTheRunValueForTheChosenUsers()
        Const Run As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        For Each Hive As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
            ' The value is deleted from both hives first, so the final GetValue can only see what
            ' this test wrote; passing False means a missing value raises no error.
            Hive.CreateSubKey(Run).DeleteValue("iGoogle", False)
        Next
        WriteSettings("runstartup=True")
        Using Main As frmiGoogle = OpenMain()
            ' runstartup=True at open must not bring up the startup dialog.
            Assert.Empty(Application.OpenForms.OfType(Of frmRunStartup))
            Raise(Main.picSettings, "OnClick", EventArgs.Empty)
            For Each Hive As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
                ' The first click unticks the box; WhenShown then arms a timer that answers the
                ' dialog the second click opens in its modal loop, and Check rethrows any failure
                ' from that answer.
                Raise(Main.chkRunStartup, "OnClick", EventArgs.Empty)
                Assert.False(Main.chkRunStartup.Checked)
                WhenShown(Of frmRunStartup)(Sub(RunStartup)
                                                ' The radio button chosen matches the hive this pass
                                                ' then reads.
                                                RunStartup.rbnCurrentUser.Checked = (Hive Is Registry.CurrentUser)
                                                RunStartup.rbnAllUsers.Checked = (Hive Is Registry.LocalMachine)
                                                RunStartup.cmdOK.PerformClick()
                                            End Sub)
                Raise(Main.chkRunStartup, "OnClick", EventArgs.Empty)
                Check()
                Assert.Equal(Application.ExecutablePath, Hive.OpenSubKey(Run).GetValue("iGoogle"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TrayMenuItemsAndIconOpenTheirPages()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            ' The menu order is fixed, with each hyphen being a separator item.
            Assert.Equal("Upgrade - Check &Gmail Search &Clipboard - Google &Search Google &Mail &Desktop Search &News Search S&ettings S&upport - &Exit", String.Join(" ", Main.icoiGoogle.ContextMenu.MenuItems.Cast(Of MenuItem).Select(Function(Item) Item.Text)))
            ' Upgrade is clicked with no check of its own; the loop after it must still find the
            ' window Ready.
            ClickMenu(Main, "Upgrade")
            For Each Page In {("Google &Search", Main.grbGoogleSearch), ("Google &Mail", Main.grbGoogleMail), ("&Desktop Search", Main.grbDesktopSearch),
                              ("&News Search", Main.grbNewsSearch), ("S&ettings", Main.grbSettings), ("S&upport", Main.grbSupport)}
                ClickMenu(Main, Page.Item1)
                Assert.True(Page.Item2.Visible, Page.Item1)
                Assert.False(Main.grbGeneral.Visible)
                Assert.Equal("iGoogle Lite - Ready...", Main.Text)
            Next
            ' Double-clicking the tray icon brings back General.
            Raise(Main.icoiGoogle, "OnDoubleClick", EventArgs.Empty)
            Assert.True(Main.grbGeneral.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitFromTheTraySavesAndEnds()
        WriteSettings()
        ' Exit from the tray must save, so the username the scenario typed reaches the settings
        ' file copied back.
        Assert.StartsWith("iGoogle Lite - Ready...", RunScenario(Nothing, "start", "exit"))
        Assert.Equal("other.user", Setting("gmailusername"))
    End Sub

    <Fact>
    Public Sub SupportShowsEachPageOfTheManual()
        WriteSettings()
        ' Output is split on LF only, and empty entries are dropped.
        Dim Pages As String() = RunScenario(Nothing, "support").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("Support: True", Pages(0))
        ' There are twenty manual links, and each must show a page whose first line equals the
        ' link's text.
        Assert.Equal(20, Pages.Count(Function(Page) Page.Contains(" | ")))
        For Each Page As String In Pages.Skip(1)
            Assert.Equal(Page.Split("|"c)(0).Trim(), Page.Split("|"c)(1).Trim())
        Next
    End Sub

    <Fact>
    Public Sub LiveUpdateTipsAndAdsComeInTurn()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            ' On opening, the window shows an update notice for a version newer than the seeded
            ' 1.0.0.
            Assert.StartsWith("A newer version of iGoogle is available!", Notice("iGoogle 1.0.10").ContentText)
            Dim Tips As New List(Of String)
            ' Four reads, each before a tick, show three tips and then a wrap back to the first.
            For Tick As Integer = 0 To 3
                Tips.Add(Main.lblTips.Text)
                Raise(Main.tmrTips, "OnTick", EventArgs.Empty)
            Next
            Assert.Equal({"Press Enter in a search box to search without reaching for the mouse.", "Hold Ctrl and click a result's URL line to preview the page.", "Double-click a message in Google Mail to read its snippet.", "Press Enter in a search box to search without reaching for the mouse."}, Tips)
            Assert.True(Main.tmrAds.Enabled)
            ' Ads alternate between the two titles, and the third tick brings back the first one.
            For Each Ad As String In {"Go Plus", "Search faster", "Go Plus"}
                Raise(Main.tmrAds, "OnTick", EventArgs.Empty)
                Assert.NotNull(Notice(Ad))
            Next
            Assert.Equal("iGoogle Plus shows no ads.", Notice("Go Plus").ContentText)
        End Using
        ' 1.0.10 is newer than 1.0.9, and older than 1.0.11
        WriteSettings("version=1.0.9")
        ' The versions are compared part by part as numbers; compared as text, 1.0.10 would come
        ' before 1.0.9.
        Using Main As frmiGoogle = OpenMain()
            Assert.NotNull(Notice("iGoogle 1.0.10"))
        End Using
        ' A seeded version above 1.0.10 must show no update notice.
        WriteSettings("version=1.0.11")
        Using Main As frmiGoogle = OpenMain()
            Assert.Null(Notice("iGoogle 1.0.10"))
        End Using
    End Sub

End Class
