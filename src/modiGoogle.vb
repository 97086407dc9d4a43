Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module modiGoogle

    Public Distribution As String
    Public PayPal As String
    Public UnexpectedErrorMessage As String
    Public IllegalCopyMessage As String
    Public a As Integer = 0
    Public des As New cDES

    ''' <summary>
    ''' Main makes the data folder first, so it exists on both branches. When settings.xml is
    ''' absent, Application.Run shows frmFirstTimeUser as the message loop and blocks until that
    ''' form closes. Main then returns, which ends the program.
    ''' </summary>
    Public Sub Main()
        If Not Directory.Exists(Application.StartupPath & "\data") Then
            Directory.CreateDirectory(Application.StartupPath & "\data")
        End If
        If Not File.Exists(Application.StartupPath & "\data\settings.xml") Then
            Application.Run(New frmFirstTimeUser)
        Else
            ' Distribution and PayPal come from settings.xml through the same checks as a first run
            Dim frmNew As New frmFirstTimeUser
            ' The form is only constructed here and never passed to Application.Run. This branch
            ' therefore starts no message loop from Main, and the program's run depends on what
            ' FirstTimeRun_Validation does.
            frmNew.FirstTimeRun_Validation()
        End If
    End Sub

    ''' <summary>
    ''' Turns the text kept in settings.xml into DES cipher text (Base64) and back.
    ''' </summary>
    Public Class cDES

        ''' <summary>
        ''' Key and IV are each 8 ASCII bytes, the key and block size DES requires. Being fixed,
        ''' they let Decrypt reverse what Encrypt wrote in any earlier run.
        ''' </summary>
        Private ReadOnly Key As Byte() = Encoding.ASCII.GetBytes("iGoogle1")
        Private ReadOnly IV As Byte() = Encoding.ASCII.GetBytes("1.0.0Lit")

        Public Function Encrypt(ByVal Text As String) As String
            Dim Provider As New DESCryptoServiceProvider
            Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Text)
            ' TransformFinalBlock pads to whole 8-byte blocks with the provider's default PKCS7
            ' padding. For example, 5 bytes of UTF-8 become 8 cipher bytes, which become 12 Base64
            ' characters.
            Return Convert.ToBase64String(Provider.CreateEncryptor(Key, IV).TransformFinalBlock(Bytes, 0, Bytes.Length))
        End Function

        Public Function Decrypt(ByVal Text As String) As String
            Dim Provider As New DESCryptoServiceProvider
            ' Text that is not Base64 throws FormatException. Cipher text made with another key or
            ' IV usually fails the padding check and throws CryptographicException.
            Dim Bytes As Byte() = Convert.FromBase64String(Text)
            Return Encoding.UTF8.GetString(Provider.CreateDecryptor(Key, IV).TransformFinalBlock(Bytes, 0, Bytes.Length))
        End Function

    End Class

End Module
