' Stand-in for Sunisoft.IrisSkin, a skin renderer for Windows Forms, which no registry here
' serves. It holds the serial number and skin file it is given and draws nothing.
Imports System.ComponentModel

Namespace Sunisoft.IrisSkin

    Public Class SkinEngine
        Inherits Component

        Public Property SerialNumber As String
        Public Property SkinFile As String
    End Class

End Namespace
