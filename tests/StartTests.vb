''' <summary>
''' Drives the program through scripted start scenarios and checks the text it prints and the values
''' it leaves in the settings file. Tests that start from saved settings seed them with
''' WriteSettings, while first-run tests begin with no settings file at all. One test instead opens
''' the main form directly and raises picture clicks to check which page is shown.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunLiteWritesSettingsAndOpensGeneral()
        ' Judging by the next test, "-" leaves a prompt empty, so here only the licence key is
        ' supplied.
        Dim Output As String = RunScenario(Nothing, "firstrun", "KEY", "-", "-")
        Assert.Equal("Lite", Setting("distribution"))
        ' Only the first four output lines are compared, because the fifth carries the mail
        ' password checked below.
        Assert.Equal("iGoogle Lite - Ready..." & vbLf & "Progress: 50 False True" & vbLf & "General: 1.0.0 Lite 0 0 0 0" & vbLf & "Tray: iGoogle Lite, Upgrade", String.Join(vbLf, Output.Split(vbLf).Take(4)))
        ' The mail password is stored encrypted and read back
        Assert.NotEqual("secret", Setting("gmailpassword"))
        ' The fifth line ends with the plain password, so the stored value differs on disk but
        ' reads back intact.
        Assert.EndsWith(" secret", Output.Split(vbLf)(4))
    End Sub

    <Fact>
    Public Sub FirstRunWithoutLicenceKeyShowsUnexpectedErrorAndEnds()
        Dim Output As String = RunScenario(Nothing, "firstrun", "-", "-", "-")
        Assert.Equal("Unexpected Error: Please  enter  your  Google  Licence  Key.  Ref  Unexpected  Error.  See  the  iGoogle  User  Manual  for  more  information.", Output.Trim())
        ' The failed first run must leave no settings file behind for the next start to read.
        Assert.False(File.Exists(SettingsFile))
    End Sub

    <Fact>
    Public Sub FirstRunPlusIsRefusedByTheLicenceCheckAndEnds()
        ' Giving an ID and an email as well makes the licence check reject the run before the
        ' Ready line.
        Dim Output As String = RunScenario(Nothing, "firstrun", "KEY", "ID42", "buyer@example.com")
        Assert.StartsWith("Illegal Copy: Your  iGoogle  copy  appears  to  be  illegal.", Output.Trim())
        Assert.DoesNotContain("Ready", Output)
    End Sub

    <Fact>
    Public Sub NextStartShowsTheMainWindowWithTheSettings()
        ' The seeded googlesearches value of 7 appears as the first counter on the General line.
        WriteSettings("gmailusername=someone", "licencekey=ABC", "gamesgaming=True", "dailytopstories=False", "runstartup=True", "googlesearches=7")
        Dim Output As String = RunScenario(Nothing, "start")
        Assert.Contains("General: 1.0.0 Lite 7 0 0 0", Output)
        Assert.Contains("Settings: someone ABC True False True", Output)
    End Sub

    <Fact>
    Public Sub SettingsChangedOutsideTheProgramShowIllegalCopyAndEnd()
        WriteSettings()
        ' Backdating the write time by two hours makes the start treat the file as changed outside
        ' the program.
        File.SetLastWriteTime(SettingsFile, Date.Now.AddHours(-2))
        Dim Output As String = RunScenario(Nothing, "start")
        Assert.StartsWith("Illegal Copy: Your  iGoogle  copy  appears  to  be  illegal.", Output.Trim())
    End Sub

    <Fact>
    Public Sub PicturesSwitchPages()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            For Each Page In {(Main.picGoogleSearch, Main.grbGoogleSearch), (Main.picGoogleMail, Main.grbGoogleMail), (Main.picDesktopSearch, Main.grbDesktopSearch),
                              (Main.picNewsSearch, Main.grbNewsSearch), (Main.picSettings, Main.grbSettings), (Main.picSupport, Main.grbSupport), (Main.picGeneral, Main.grbGeneral)}
                Raise(Page.Item1, "OnClick", EventArgs.Empty)
                Assert.True(Page.Item2.Visible, Page.Item2.Name)
                ' Exactly one of the seven group boxes is visible after each click, so pages
                ' replace each other rather than stack.
                Assert.Equal(1, {Main.grbGeneral, Main.grbGoogleSearch, Main.grbGoogleMail, Main.grbDesktopSearch, Main.grbNewsSearch, Main.grbSettings, Main.grbSupport}.Count(Function(Group) Group.Visible))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowSavesTheSettingsAndEnds()
        WriteSettings("checkedmail=4")
        Dim Output As String = RunScenario(Nothing, "start", "close")
        Assert.StartsWith("iGoogle Lite - Ready...", Output)
        ' The close scenario stores new user, key and flag values, while checkedmail keeps its
        ' seeded 4.
        Assert.Equal("other.user NEWKEY True False 4", String.Join(" ", Setting("gmailusername"), Setting("licencekey"), Setting("gamesgaming"), Setting("dailytopstories"), Setting("checkedmail")))
        Assert.NotEqual("secret", Setting("gmailpassword"))
    End Sub

End Class
