''' <summary>
''' The jobs that end the program (VB's End ends the whole process), each run in a process of its
''' own by Harness.RunScenario: mono iGoogle.Tests.exe NAME ARGUMENTS. What a scenario sees it
''' prints; an error dialog is printed and its OK pressed.
''' </summary>
Module Scenarios

    Sub Main(ByVal Arguments() As String)
        Dim Watchdog As New System.Threading.Timer(Sub() Environment.Exit(2), Nothing, 45000, -1)
        WhenShown(Of frmUnexpectedError)(Sub(Dialog)
                                             Console.WriteLine(Dialog.Text & ": " & Dialog.lblMessage.Text)
                                             Dialog.cmdOK.PerformClick()
                                         End Sub)
        ' The main window, once Ready: printed, then, with close or exit last, the Settings page
        ' changed and the program ended that way
        If Arguments(0) = "firstrun" Or Arguments(0) = "start" Then WhenShown(Of frmiGoogle)(Sub(Main)
                                     WaitFor(Function() Main.Text.EndsWith("Ready..."))
                                     Console.WriteLine(Main.Text)
                                     Console.WriteLine("Progress: " & Main.CProgressBar.Value & " " & Main.Panel.Visible & " " & Main.grbGeneral.Visible)
                                     Console.WriteLine("General: " & String.Join(" ", Main.lblVersion.Text, Main.lblDistribution.Text, Main.lblGoogleSearches.Text, Main.lblCheckedMail.Text, Main.lblDesktopSearches.Text, Main.lblNewsSearches.Text))
                                     Console.WriteLine("Tray: " & Main.icoiGoogle.Text & ", " & Main.icoiGoogle.ContextMenu.MenuItems(0).Text)
                                     Console.WriteLine("Settings: " & String.Join(" ", Main.txtUser.Text, Main.txtLicenceKey.Text, Main.rbnGamesGaming.Checked, Main.rbnDailyTopStories.Checked, Main.chkRunStartup.Checked, Main.txtPass.Text))
                                     Main.txtUser.Text = "other.user"
                                     Main.txtLicenceKey.Text = "NEWKEY"
                                     Main.rbnGamesGaming.Checked = True
                                     If Arguments.Last = "close" Then Main.Close()
                                     If Arguments.Last = "exit" Then ClickMenu(Main, "&Exit")
                                     Environment.Exit(0)
                                 End Sub)
        Select Case Arguments(0)
            Case "firstrun"
                ' firstrun LICENCEKEY UNIQUEID PAYPALEMAIL [close|exit], - for an empty box
                Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile))
                File.Delete(SettingsFile)
                Dim FirstRun As New frmFirstTimeUser
                FirstRun.Show()
                FirstRun.txtLicenceKey.Text = Arguments(1).Trim("-"c)
                FirstRun.txtUniqueID.Text = Arguments(2).Trim("-"c)
                FirstRun.txtPayPalEmail.Text = Arguments(3).Trim("-"c)
                FirstRun.txtPassword.Text = "secret"
                FirstRun.cmdContinue.PerformClick()
            Case "start"
                ' start [close|exit]: the next start
                modiGoogle.Main()
            Case "support"
                ' support: Need Help? on General, then each link of the manual's index
                Dim Main As frmiGoogle = OpenMain()
                Main.cmdSupport.PerformClick()
                Console.WriteLine("Support: " & Main.grbSupport.Visible)
                For Each Link As LinkLabel In Main.GroupBox2.Controls.OfType(Of LinkLabel)().OrderBy(Function(Label) Label.Top)
                    Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))
                    Console.WriteLine(Link.Text & " | " & Main.webUserManual.Lines(0))
                Next
                Environment.Exit(0)
            Case "desktop"
                ' desktop TEXT [BOX]: a desktop search under the HOME the test gave, from the
                ' button or by Enter in a box, on the page or on General
                Distribution = Setting("distribution")
                Dim Main As frmiGoogle = OpenMain()
                Dim Box As TextBox = If(Arguments(2).Contains("Quick"), Main.txtQuickDesktopSearch, Main.txtDesktopSearch)
                Raise(If(Arguments(2).Contains("Quick"), Main.picGeneral, Main.picDesktopSearch), "OnClick", EventArgs.Empty)
                Box.Text = Arguments(1)
                If Arguments(2).EndsWith("Enter") Then PressEnter(Box) Else If Arguments(2).Contains("Quick") Then Main.cmdQuickDesktopSearch.PerformClick() Else Main.cmdDesktopSearch.PerformClick()
                Console.WriteLine("Page: " & Main.grbDesktopSearch.Visible & " " & Main.txtDesktopSearch.Text & " " & Main.txtQuickDesktopSearch.Text)
                Console.WriteLine("Statistics: " & Main.lblDesktopSearchResults.Text)
                Console.WriteLine("Counts: " & Setting("desktopsearches") & " " & Setting("googlesearches") & " " & Main.lblDesktopSearches.Text)
                For Each Folder As TreeNode In Main.tvwRoot.Nodes
                    Console.WriteLine("Tree: " & Folder.Text & " " & String.Join(" ", Folder.Nodes.Cast(Of TreeNode).Select(Function(Node) Node.Text)))
                Next
                Console.WriteLine(Main.rtbDesktopSearch.Text)
                If Main.rtbDesktopSearch.Lines.Length > 0 Then
                    ' a click on the first found file's line
                    Raise(Main.rtbDesktopSearch, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Main.rtbDesktopSearch.GetPositionFromCharIndex(2).X, Main.rtbDesktopSearch.GetPositionFromCharIndex(2).Y + 2, 0))
                    Dim Preview As frmLinkPreview = Application.OpenForms.OfType(Of frmLinkPreview).Single()
                    Console.WriteLine("Preview: " & Preview.Text & " " & Preview.webLinkPreview.Text)
                End If
                Environment.Exit(0)
        End Select
        Console.WriteLine("Still running")
        Environment.Exit(1)
    End Sub

End Module
