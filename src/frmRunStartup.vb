Imports Microsoft.Win32

Public Class frmRunStartup

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

    If Me.rbnAllUsers.Checked Then
      Dim localMachine As RegistryKey = Registry.LocalMachine
      ' Opening this key for writing under LocalMachine needs administrator rights. Without them the
      ' user is told so, and the dialog stays open to choose the current user instead.
      Dim lKey As RegistryKey
      Try
        lKey = localMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
      Catch ex As System.Security.SecurityException
        MsgBox("Running iGoogle on startup for all users needs administrator rights.", MsgBoxStyle.Exclamation)
        Exit Sub
      End Try
      ' Reusing this value name replaces any earlier entry rather than adding another.
      lKey.SetValue("iGoogle", Application.ExecutablePath)
      lKey.Close()

    ElseIf Me.rbnCurrentUser.Checked Then
      Dim currentUser As RegistryKey = Registry.CurrentUser
      Dim cKey As RegistryKey = currentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
      cKey.SetValue("iGoogle", Application.ExecutablePath)
      cKey.Close()

    End If

    Me.Close()

  End Sub

End Class
