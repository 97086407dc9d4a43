Imports System.Text
Imports System.Xml
Imports Microsoft.Win32
Imports System.Data

Imports System.Net
Imports System.IO


Partial Public Class frmFirstTimeUser

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' An empty licence key hides this form, shows the error dialog and writes nothing. Any other
    ''' input overwrites settings.xml under the startup folder, then hands control to
    ''' FirstTimeRun_Validation, which reads that same file back.
    ''' </summary>
    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        ' Only the licence key is required here; an empty unique ID or PayPal address is accepted
        ' and stored as "N/A".
        If txtLicenceKey.Text = "" Then
            ' Nothing here shows the form again after the error dialog closes.
            Me.Hide()

            UnexpectedErrorMessage = "Please  enter  your  Google  Licence  Key.  Ref  Unexpected  Error.  See  the  iGoogle  User  Manual  for  more  information."
            Dim frmNewUnexpectedError As New frmUnexpectedError()
            frmNewUnexpectedError.ShowDialog()
        Else

            ' Assign a value for the control working sessions

            cmdContinue.Text = "Processing...Please Wait."
            ' Disabling the button stops a second click from starting another write while
            ' validation runs.
            cmdContinue.Enabled = False

            ' Create a XMLtextWriter for writing the XML file

            Dim writer As XmlTextWriter = New XmlTextWriter(Application.StartupPath & "\data\settings.xml", New UnicodeEncoding)


            ' With a path, XmlTextWriter creates or truncates the file, so earlier settings are
            ' replaced in full; UnicodeEncoding writes it as UTF-16.
            With writer

                .Formatting = Formatting.Indented
                .Indentation = 3

                ' xml write start the doc

                .WriteStartDocument()


                .WriteComment(":: :: :: :: :: :: :: :: :: :: :: ::")
                .WriteComment("Do Not Alter These Settings")
                .WriteComment(":: :: :: :: :: :: :: :: :: :: :: ::")

                ' These two nested elements give the DataSet one "settings" table with a single
                ' row, whose columns are the child elements written below.
                .WriteStartElement("data")
                .WriteStartElement("settings")


                ' The unique ID alone picks the edition: any text gives "Plus" and empty gives
                ' "Lite". FirstTimeRun_Validation branches on exactly these two strings.
                If Not txtUniqueID.Text = "" Then
                    .WriteElementString("distribution", "Plus")
                Else
                    .WriteElementString("distribution", "Lite")
                End If

                If Not txtUniqueID.Text = "" Then
                    .WriteElementString("uniqueid", txtUniqueID.Text)
                Else
                    .WriteElementString("uniqueid", "N/A")
                End If

                ' The stored PayPal address is later compared with the server's copy in the Plus
                ' check, so it must match that record exactly.
                If Not txtPayPalEmail.Text = "" Then
                    .WriteElementString("paypal", txtPayPalEmail.Text)
                Else
                    .WriteElementString("paypal", "N/A")
                End If

                ' Create the last modified element in the settings.xml

                .WriteElementString("lastmodified", des.Encrypt(CStr(Date.Now)))
                ' Create the first time user element in the settings.xml
                .WriteElementString("firsttimeuser", "No")
                .WriteElementString("version", "1.0.0")


                ' Usage counters start at zero for a new user.
                .WriteElementString("googlesearches", "0")
                .WriteElementString("checkedmail", "0")
                .WriteElementString("desktopsearches", "0")
                .WriteElementString("newssearches", "0")

                .WriteElementString("licencekey", txtLicenceKey.Text)
                .WriteElementString("gmailusername", txtUsername.Text)
                ' The password is kept encrypted for this Windows user (DPAPI), never as plain text
                .WriteElementString("gmailpassword", Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtPassword.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))

                ' Of the topic flags, only daily top stories starts enabled.
                .WriteElementString("dailytopstories", "True")
                .WriteElementString("gadgetsgizmos", "False")
                .WriteElementString("isitinfrastructure", "False")
                .WriteElementString("medicaltechnologynews", "False")
                .WriteElementString("autostransportation", "False")
                .WriteElementString("gamesgaming", "False")
                .WriteElementString("digitalentertainmentnews", "False")
                .WriteElementString("macintoshnews", "False")
                .WriteElementString("wirelessnews", "False")
                .WriteElementString("ebusiness", "False")
                .WriteElementString("privacysecurityissues", "False")


                .WriteElementString("runstartup", "False")


                ' This ends "settings" only; "data" is still open when Close is called.
                .WriteEndElement()


                ' close writer and the open file
                .Close()


            End With

            ' Check whether this program is a trial or if a user is using older data... Run Sub

            FirstTimeRun_Validation()

        End If

    End Sub

    ''' <summary>
    ''' Lite sets the globals and opens frmiGoogle directly. Plus compares the stored unique ID and
    ''' PayPal address with the record the web service returns for that ID.
    ''' </summary>
    Friend Sub FirstTimeRun_Validation()

        Dim SettingsSet As DataSet = New DataSet()

        SettingsSet.ReadXml(Application.StartupPath & "\data\settings.xml")

        ' A value other than "Lite" or "Plus" matches neither branch, so no form is opened.
        If SettingsSet.Tables(0).Rows(a)("distribution") = "Lite" Then

            PayPal = "N/A"
            Distribution = "Lite"

            Dim frmNew As New frmiGoogle()
            Me.Hide()
            frmNew.ShowDialog()

        ElseIf SettingsSet.Tables(0).Rows(a)("distribution") = "Plus" Then

            ' From here on, any runtime error jumps to Passed_XML, such as a failed download or a
            ' missing column or row. Those cases end the same way as a PayPal mismatch.
            On Error GoTo Passed_XML

            Distribution = "Plus"

            Dim UniqueID As String
            Dim PayPalEmail As String
            Dim SettingsSet2 As DataSet = New DataSet()

            SettingsSet2.ReadXml(Application.StartupPath & "\data\settings.xml")

            UniqueID = SettingsSet2.Tables(0).Rows(a)("uniqueid")
            PayPalEmail = SettingsSet2.Tables(0).Rows(a)("paypal")

            ' Set various properties

            Dim request As WebClient = New WebClient()

            Dim authorization As Object = System.Text.Encoding.ASCII.GetBytes("YOUR_SERVICE_USER:YOUR_SERVICE_PASSWORD")
            request.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(authorization))

            ' The request path is built from the stored ID, so ID "ABC123" requests
            ' users/ABC123.xml on the service.
            Dim reader As Stream = request.OpenRead("http://igoogle.vendor.example/webservice/users/" & UniqueID & ".xml")

            Dim SettingsSet3 As DataSet = New DataSet()

            SettingsSet3.ReadXml(reader)

            Dim ServerUniqueID As String
            Dim ServerPayPalEmail As String

            ' The server's XML must give a first table with uniqueid and paypal columns, or the
            ' error handler takes over.
            ServerUniqueID = SettingsSet3.Tables(0).Rows(a)("uniqueid")
            ServerPayPalEmail = SettingsSet3.Tables(0).Rows(a)("paypal")

            ' If the server returns a different ID, the method reaches Exit Sub with no form
            ' shown. This form then stays visible with its button disabled.
            If ServerUniqueID = UniqueID Then

                ' Only a match on both ID and PayPal address sets PayPal and opens the main form.
                If Not PayPalEmail = ServerPayPalEmail Then
                    GoTo Passed_XML
                Else

                    PayPal = ServerPayPalEmail

                    Dim frmNew As New frmiGoogle()
                    Me.Hide()
                    ' ShowDialog blocks until frmiGoogle closes; only then does Exit Sub run.
                    frmNew.ShowDialog()

                End If

            End If
            Exit Sub

' Reached on a PayPal mismatch or on any runtime error in the Plus branch.
Passed_XML:

            Me.Hide()

            IllegalCopyMessage = "Your  iGoogle  copy  appears  to  be  illegal.  Ref  Illegal  Copy.  See  the  iGoogle  User  Manual  for  more  information."
            Dim frmNewIllegalCopy As New frmIllegalCopy()
            ' When this dialog closes, End stops the whole application.
            frmNewIllegalCopy.ShowDialog()

            End

        End If

    End Sub

    ''' <summary>
    ''' Closing this form ends the process at once. Me.Hide elsewhere does not raise this event, so
    ''' the form can be hidden while other dialogs run.
    ''' </summary>
    Private Sub frmFirstTimeUser_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        On Error Resume Next
        End

    End Sub


    ''' <summary>
    ''' Process.Start opens the address with the shell's default handler; On Error Resume Next drops
    ''' any failure to launch without a message.
    ''' </summary>
    Private Sub lblLicenceKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLicenceKey.LinkClicked

        On Error Resume Next

        Dim Browser As String
        Browser = "https://www.google.com/accounts/NewAccount?continue=http://api.google.com/createkey&followup=http://api.google.com/createkey"

        System.Diagnostics.Process.Start(Browser)

    End Sub

    ''' <summary>
    ''' Same launch pattern as the licence key link; a launch failure is ignored.
    ''' </summary>
    Private Sub lblUniqueID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUniqueID.LinkClicked

        On Error Resume Next

        Dim Browser As String
        Browser = "http://igoogle.vendor.example/uniqueid.php"

        System.Diagnostics.Process.Start(Browser)

    End Sub

    ''' <summary>
    ''' Same launch pattern; opens the page for the PayPal address field.
    ''' </summary>
    Private Sub lblPayPalEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPayPalEmail.LinkClicked

        On Error Resume Next

        Dim Browser As String
        Browser = "http://igoogle.vendor.example/paypalemail.php"

        System.Diagnostics.Process.Start(Browser)

    End Sub

End Class
