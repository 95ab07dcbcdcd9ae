''' <summary>
''' The progress window that WRITE TO MODULE and READ ALL FROM MODULE show while they run.
''' </summary>
Public Class Form2

End Class
