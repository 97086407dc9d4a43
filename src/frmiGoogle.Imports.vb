Option Strict On
Option Explicit On 

Imports AxSHDocVw
Imports System.Web
Imports System.Xml.Serialization
Imports System.Threading
Imports System.Net.Sockets
Imports System.Security
Imports System.Security.Cryptography
Imports Microsoft.Win32


Partial Public Class frmiGoogle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
