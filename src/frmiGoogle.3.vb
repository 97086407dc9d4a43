Imports AxSHDocVw
Imports System.Web
Imports System.Xml.Serialization
Imports System.Threading

Partial Public Class frmiGoogle
    Inherits System.Windows.Forms.Form

End Class
