''' <summary>
''' Shows a fixed white dialog, centred on the screen, with a message label and an OK button. The
''' public constructor supplies UnexpectedErrorMessage, while derived dialogs call the protected
''' constructor with their own message and title. OK only closes the form, and the Closing handler
''' then ends the program.
''' </summary>
Public Class frmUnexpectedError
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button

    Public Sub New()
        Me.New(UnexpectedErrorMessage, "Unexpected Error")
    End Sub

    ''' <summary>
    ''' Controls are built in code here, and the 288 by 96 client area fits the 272-pixel label
    ''' above the button near the middle.
    ''' </summary>
    Protected Sub New(ByVal Message As String, ByVal Title As String)
        MyBase.New()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblMessage.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage.Size = New System.Drawing.Size(272, 48)
        Me.lblMessage.Text = Message
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdOK.Location = New System.Drawing.Point(104, 64)
        Me.cmdOK.Size = New System.Drawing.Size(75, 21)
        Me.cmdOK.Text = "OK"
        ' AcceptButton lets Enter press OK.
        Me.AcceptButton = Me.cmdOK
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(288, 96)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Close raises Closing, so pressing OK leads to the program ending.
        Me.Close()

    End Sub

    Private Sub frmUnexpectedError_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Every other window is hidden before this dialog shows, so closing it ends the program
        On Error Resume Next
        End

    End Sub

End Class
