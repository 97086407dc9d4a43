Partial Class frmiGoogle
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDownloadableSetup As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWebSetup As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkPreview As System.Windows.Forms.LinkLabel
End Class
