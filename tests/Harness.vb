Imports System.Reflection
Imports System.Threading
Imports System.Xml

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the data folder of the program (beside this assembly, as beside
''' iGoogle.exe), the message pump, and the scenarios that end the program, run in a process of
''' their own. The tests need the stand-in server and the settings the README's test command gives.
''' </summary>
Friend Module Harness

    Public ReadOnly SettingsFile As String = Path.Combine(Application.StartupPath, "data", "settings.xml")
    Public Failure As Exception

    ' data\settings.xml as the program leaves it for a Lite user, with the given elements changed
    Public Sub WriteSettings(ByVal ParamArray Changes() As String)
        Dim Values As New Dictionary(Of String, String)
        For Each Element As String In ("distribution=Lite uniqueid=N/A paypal=N/A firsttimeuser=No version=1.0.0 googlesearches=0 checkedmail=0 desktopsearches=0 newssearches=0 " &
            "licencekey=KEY gmailusername=igoogle.user gmailpassword=secret dailytopstories=True gadgetsgizmos=False isitinfrastructure=False medicaltechnologynews=False " &
            "autostransportation=False gamesgaming=False digitalentertainmentnews=False macintoshnews=False wirelessnews=False ebusiness=False privacysecurityissues=False runstartup=False").Split(" "c).Concat(Changes)
            Values(Element.Split("="c)(0)) = Element.Substring(Element.IndexOf("="c) + 1)
        Next
        Values("lastmodified") = des.Encrypt(CStr(Date.Now))
        Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile))
        Using Writer As XmlWriter = XmlWriter.Create(SettingsFile)
            Writer.WriteStartElement("data")
            Writer.WriteStartElement("settings")
            For Each Value In Values
                Writer.WriteElementString(Value.Key, Value.Value)
            Next
        End Using
        Distribution = Values("distribution")
        PayPal = Values("paypal")
    End Sub

    Public Function Setting(ByVal Name As String) As String
        Dim Settings As New DataSet
        Settings.ReadXml(SettingsFile)
        Return Settings.Tables(0).Rows(0)(Name)
    End Function

    ' Shows the main window as the start does and waits for its Ready title
    Public Function OpenMain() As frmiGoogle
        For Each Leftover In Application.OpenForms.OfType(Of TaskBarNotifier).ToList()
            Leftover.Dispose()
        Next
        Dim Main As New frmiGoogle
        Main.Show()
        WaitFor(Function() Main.Text.EndsWith("Ready..."))
        Return Main
    End Function

    Public Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Clock As Stopwatch = Stopwatch.StartNew()
        Do Until Condition()
            If Clock.Elapsed.TotalSeconds > Seconds Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Raises an event of a control the way the control itself does, through its On... method
    Public Sub Raise(ByVal Control As Object, ByVal Method As String, ByVal e As EventArgs)
        Control.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {e.GetType()}, Nothing).Invoke(Control, New Object() {e})
    End Sub

    Public Sub PressEnter(ByVal Box As TextBox)
        Raise(Box, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    Public Sub ClickMenu(ByVal Main As frmiGoogle, ByVal Text As String)
        Main.icoiGoogle.ContextMenu.MenuItems.Cast(Of MenuItem).Single(Function(Item) Item.Text = Text).PerformClick()
    End Sub

    Public Function Field(ByVal Owner As Object, ByVal Name As String) As Object
        Return Owner.GetType().GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Owner)
    End Function

    Public Function Notice(ByVal Title As String) As TaskBarNotifier
        Return Application.OpenForms.OfType(Of TaskBarNotifier).FirstOrDefault(Function(Shown) Shown.Visible AndAlso Shown.TitleText = Title)
    End Function

    ' Runs Action on the first visible form of type T that shows while the code under test waits in
    ' a modal loop; the form is hidden after, which ends its ShowDialog.
    Public Sub WhenShown(Of T As Form)(ByVal Action As Action(Of T))
        Failure = Nothing
        Dim Poll As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Shown As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(Form) Form.Visible)
                                  If Shown Is Nothing Then Exit Sub
                                  Poll.Stop()
                                  Try
                                      Action(Shown)
                                  Catch e As Exception
                                      Failure = e
                                  Finally
                                      Shown.Hide()
                                  End Try
                              End Sub
        Poll.Start()
    End Sub

    Public Sub Check()
        If Failure IsNot Nothing Then Throw New Exception("In the shown form", Failure)
    End Sub

    ' A settings.xml copied with its time, or deleted where there is none to copy
    Private Sub Copy(ByVal Source As String, ByVal Target As String)
        If Source = Target Then Exit Sub
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        File.Delete(Target)
        If Not File.Exists(Source) Then Exit Sub
        File.Copy(Source, Target)
        File.SetLastWriteTime(Target, File.GetLastWriteTime(Source))
    End Sub

    ' Runs a scenario of Scenarios.vb in a process of its own and gives what it printed
    ' (its data folder, beside this assembly, takes the test's settings.xml and gives it back)
    Public Function RunScenario(ByVal Home As String, ByVal ParamArray Arguments() As String) As String
        Dim Program As String = New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath
        Dim ProgramSettings As String = Path.Combine(Path.GetDirectoryName(Program), "data", "settings.xml")
        Copy(SettingsFile, ProgramSettings)
        Dim Start As New ProcessStartInfo("mono", """" & Program & """ " & String.Join(" ", Arguments))
        Start.UseShellExecute = False
        Start.RedirectStandardOutput = True
        Start.RedirectStandardError = True
        If Home IsNot Nothing Then Start.EnvironmentVariables("HOME") = Home
        Using Scenario As Process = Process.Start(Start)
            Dim Errors = Scenario.StandardError.ReadToEndAsync()
            Dim Output As String = Scenario.StandardOutput.ReadToEnd()
            Assert.True(Scenario.WaitForExit(60000), "the program did not end")
            Assert.True(Scenario.ExitCode = 0, "exit code " & Scenario.ExitCode & ": " & Output & Errors.Result)
            Copy(ProgramSettings, SettingsFile)
            Return Output
        End Using
    End Function

End Module
