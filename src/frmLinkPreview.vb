''' <summary>
''' Fills a 640 by 480 window with a web browser control that, once the form loads, shows sURL as
''' the title and navigates to it, so sURL must be set before Show.
''' </summary>
Public Class frmLinkPreview
    Inherits System.Windows.Forms.Form

    Public sURL As String
    Friend WithEvents webLinkPreview As AxSHDocVw.AxWebBrowser

    Public Sub New()
        MyBase.New()
        Me.webLinkPreview = New AxSHDocVw.AxWebBrowser
        Me.webLinkPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.webLinkPreview)
    End Sub

    Private Sub frmLinkPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Me.Text = sURL
        webLinkPreview.Navigate(sURL)

    End Sub

End Class
