Imports System.Xml

''' <summary>
''' Checks the mail page: a check from the mail page, from General and from the tray menu, the
''' wrong-password message, the checkedmail counter, the snippet on double-click, and the notice the
''' mail timer raises. AssertUnreadMail holds what a good check shows for two unread threads. Forget
''' clears those same controls between checks, so each check has to fill them again. The last test
''' points GMAIL_MAILBOX at a copy of the mailbox so it can add a thread.
''' </summary>
Public Class GoogleMailTests

    Private Shared Sub AssertUnreadMail(ByVal Main As frmiGoogle)
        Assert.Equal("You have 2 unread message(s).", Main.lblAccountStatus.Text)
        Assert.Equal("You have 2 unread message(s).", Main.lblQuickAccountStatus.Text)
        ' Each row is flattened to its subitems joined by spaces, so both the order of the rows
        ' and the order of the columns count.
        Assert.Equal({"Welcome to Gmail Gmail Team Dec 14", "Lunch on Friday? Anna Dec 15"}, Main.lstMail.Items.Cast(Of ListViewItem).Select(Function(Message) String.Join(" ", Message.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(Column) Column.Text))))
        Assert.True(Main.grbGoogleMail.Visible)
    End Sub

    Private Shared Sub Forget(ByVal Main As frmiGoogle)
        Main.lstMail.Items.Clear()
        Main.lblAccountStatus.Text = ""
        Main.lblQuickAccountStatus.Text = ""
    End Sub

    <Fact>
    Public Sub CheckGmailFromThePageGeneralAndTheTray()
        ' The stored password is wrong, so this test passes only if the check uses the password
        ' typed into txtPass.
        WriteSettings("gmailpassword=wrong")
        Using Main As frmiGoogle = OpenMain()
            Main.txtPass.Text = "secret"
            Raise(Main.picGoogleMail, "OnClick", EventArgs.Empty)
            Main.cmdCheckGmail.PerformClick()
            AssertUnreadMail(Main)
            Forget(Main)
            ' The test goes back to General so the quick button and then the tray item are each
            ' tried from that page.
            Raise(Main.picGeneral, "OnClick", EventArgs.Empty)
            Main.cmdQuickCheckGmail.PerformClick()
            AssertUnreadMail(Main)
            Forget(Main)
            Raise(Main.picGeneral, "OnClick", EventArgs.Empty)
            ClickMenu(Main, "Check &Gmail")
            AssertUnreadMail(Main)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsReportedOnBothPages()
        WriteSettings("gmailpassword=wrong")
        Using Main As frmiGoogle = OpenMain()
            ' No password is typed, so the stored wrong one is used; the message must reach both
            ' labels, and the list stays empty.
            Main.cmdQuickCheckGmail.PerformClick()
            Assert.Equal("Invalid Gmail username and/or password.", Main.lblAccountStatus.Text)
            Assert.Equal("Invalid Gmail username and/or password.", Main.lblQuickAccountStatus.Text)
            Assert.Empty(Main.lstMail.Items)
        End Using
    End Sub

    <Fact>
    Public Sub EachCheckCountsOnceAndKeepsTheOtherCounts()
        ' Worked example: checkedmail starts at 1, the quick check makes it 2 and the page check
        ' 3; googlesearches 5 and newssearches 2 are untouched, and desktopsearches keeps the
        ' default 0 that WriteSettings writes.
        WriteSettings("googlesearches=5", "checkedmail=1", "newssearches=2")
        Using Main As frmiGoogle = OpenMain()
            ' Opening the window alone must not count a check.
            Assert.Equal("1", Setting("checkedmail"))
            Main.cmdQuickCheckGmail.PerformClick()
            Assert.Equal("5 2 0 2", String.Join(" ", Setting("googlesearches"), Setting("checkedmail"), Setting("desktopsearches"), Setting("newssearches")))
            Main.cmdCheckGmail.PerformClick()
            Assert.Equal("3", Setting("checkedmail"))
            Assert.Equal("3", Main.lblCheckedMail.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickShowsTheMessagesSnippet()
        WriteSettings()
        Using Main As frmiGoogle = OpenMain()
            Main.cmdQuickCheckGmail.PerformClick()
            ' The second row is selected, so the snippet shown must be that message's and not the
            ' first one's.
            Main.lstMail.Items(1).Selected = True
            Raise(Main.lstMail, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("Shall we meet at noon by the station?", Main.lblMessageSnippet.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewMailBetweenTwoTicksPopsUpANotice()
        ' The shared mailbox is copied to a temp file and GMAIL_MAILBOX is pointed at the copy, so
        ' adding a thread leaves the original alone; the Finally block restores the variable for
        ' later tests.
        Dim Mailbox As String = Path.GetTempFileName()
        Dim Given As String = Environment.GetEnvironmentVariable("GMAIL_MAILBOX")
        File.Copy(Given, Mailbox, True)
        Environment.SetEnvironmentVariable("GMAIL_MAILBOX", Mailbox)
        Try
            WriteSettings()
            Using Main As frmiGoogle = OpenMain()
                ' The first tick sets the baseline, and with no change in unread mail no notice
                ' shows.
                Raise(Main.tmrGoogleMail, "OnTick", EventArgs.Empty)
                Assert.Null(Notice("Google Mail"))
                Dim Mail As New XmlDocument
                Mail.Load(Mailbox)
                ' One unread thread is added, so 2 unread become 3 and the notice reports 1 new
                ' message.
                Dim Arrived As XmlElement = Mail.CreateElement("thread")
                Arrived.SetAttribute("unread", "true")
                Arrived.SetAttribute("subject", "Tickets")
                Mail.DocumentElement.AppendChild(Arrived)
                Mail.Save(Mailbox)
                Raise(Main.tmrGoogleMail, "OnTick", EventArgs.Empty)
                Assert.Equal("You have 1 new message(s).", Notice("Google Mail").ContentText)
                Assert.Equal("You have 3 unread message(s).", Main.lblAccountStatus.Text)
                ' Notice finds only visible notices, so hiding this one lets the third tick show
                ' that no notice appears without new mail.
                Notice("Google Mail").Hide()
                Raise(Main.tmrGoogleMail, "OnTick", EventArgs.Empty)
                Assert.Null(Notice("Google Mail"))
            End Using
        Finally
            Environment.SetEnvironmentVariable("GMAIL_MAILBOX", Given)
        End Try
    End Sub

End Class
