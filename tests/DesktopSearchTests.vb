''' <summary>
''' Drives the desktop search through RunScenario, which runs it in a process of its own with HOME
''' pointed at a fresh profile folder, then checks the lines that process printed. Profile builds
''' the folder tree each test searches. WriteSettings seeds the counters the scenario reads back.
''' The assertions match the Page, Statistics, Counts, Tree, Name and Preview lines the desktop
''' scenario writes.
''' </summary>
Public Class DesktopSearchTests

    ' A profile folder with three files whose names hold "report", in two folders, and two others
    Private Shared Function Profile() As String
        ' A new GUID on each call gives each test its own folder, so files left by an earlier run
        ' are not searched.
        Dim Home As String = Path.Combine(Path.GetTempPath(), "igoogle-profile-" & Guid.NewGuid().ToString("N"))
        For Each Name As String In {"docs/report1.txt", "docs/notes.txt", "work/Report2.txt", "work/deep/report3.log", "work/budget.xls"}
            ' The folder is created first because File.WriteAllText does not create missing
            ' directories.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Home, Name)))
            File.WriteAllText(Path.Combine(Home, Name), "Contents of " & Path.GetFileName(Name))
        Next
        Return Home
    End Function

    <Fact>
    Public Sub SearchByButtonAndByEnterOnThePageAndOnGeneral()
        Dim Home As String = Profile()
        WriteSettings("desktopsearches=2", "googlesearches=4")
        ' RunScenario copies the settings file back after each run, so the desktop counter carries
        ' over from one way to the next.
        For Each Way As String In {"Button", "Enter", "QuickButton", "QuickEnter"}
            Dim Output As String = RunScenario(Home, "desktop", "report", Way)
            Assert.Contains("Page: True report report", Output)
            Assert.Contains("Statistics: 3 file(s) found.", Output)
            Assert.Contains("Tree: " & Path.Combine(Home, "docs") & " report1.txt" & vbLf, Output)
            Assert.Contains("Tree: " & Path.Combine(Home, "work") & " Report2.txt" & vbLf, Output)
            Assert.Contains("Tree: " & Path.Combine(Home, "work", "deep") & " report3.log" & vbLf, Output)
            ' There are exactly three Tree lines, one per found file; notes.txt and budget.xls add
            ' none, and Report2.txt is among the hits although it starts with a capital.
            Assert.Equal(3, Output.Split(vbLf).Count(Function(Line) Line.StartsWith("Tree: ")))
            Assert.Contains("Name: report1.txt" & vbCrLf & "Folder: " & Path.Combine(Home, "docs"), Output)
            Assert.Contains("Name: Report2.txt" & vbCrLf & "Folder: " & Path.Combine(Home, "work"), Output)
            Assert.Equal(3, Output.Split(vbLf).Count(Function(Line) Line.StartsWith("Name: ")))
            ' Worked example: Button has index 0, so the seeded 2 plus one search gives 3;
            ' QuickEnter has index 3, giving 6, while googlesearches stays at 4.
            Dim Count As String = CStr(3 + Array.IndexOf({"Button", "Enter", "QuickButton", "QuickEnter"}, Way))
            Assert.Contains("Counts: " & Count & " 4 " & Count, Output)
        Next
    End Sub

    <Fact>
    Public Sub TextThatMatchesNoFileFindsNone()
        WriteSettings()
        Dim Output As String = RunScenario(Profile(), "desktop", "zebra", "Button")
        Assert.Contains("Statistics: 0 file(s) found.", Output)
        Assert.DoesNotContain("Tree: ", Output)
        Assert.DoesNotContain("Name: ", Output)
        ' No Preview line is expected, because the scenario clicks only when the results box has
        ' lines.
        Assert.DoesNotContain("Preview: ", Output)
    End Sub

    <Fact>
    Public Sub ClickOnAFoundFilesLinePreviewsIt()
        Dim Home As String = Profile()
        WriteSettings()
        ' With "notes" the only hit is docs/notes.txt, so the scenario's click on the first line
        ' previews that file.
        Dim Output As String = RunScenario(Home, "desktop", "notes", "Button")
        Assert.Contains("Preview: " & Path.Combine(Home, "docs", "notes.txt") & " Contents of notes.txt", Output)
    End Sub

End Class
