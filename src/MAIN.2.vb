Imports System.IO.Ports
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
