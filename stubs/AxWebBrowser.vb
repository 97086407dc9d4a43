' Stand-in for the ActiveX web browser control (AxSHDocVw.AxWebBrowser), which can't run here:
' a plain control that shows the text of the page it is sent to, a file or an http address.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits TextBox
        Implements ISupportInitialize

        Public ContainingControl As ContainerControl
        Public OcxState As AxHost.State

        Public Sub New()
            MyBase.New()
            Me.Multiline = True
            Me.ReadOnly = True
            Me.ScrollBars = ScrollBars.Vertical
        End Sub

        Public Sub Navigate(ByVal URL As String)
            Dim Page As String
            If URL.StartsWith("http://") OrElse URL.StartsWith("https://") Then
                Page = New WebClient().DownloadString(URL)
            Else
                Page = File.ReadAllText(URL)
            End If
            Page = Regex.Replace(Page, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Page = Regex.Replace(Page, "<[^>]*>", "")
            Me.Text = WebUtility.HtmlDecode(Regex.Replace(Page.Trim(), "\s*\n\s*", vbCrLf))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
