''' <summary>
''' The serial lines as start.sh makes them: socat joins ./COM1 or ./COM2 in a fresh working
''' directory to a far end, where the stand-in module may be started or a test may answer itself.
''' </summary>
Friend Class Line
    Implements IDisposable

    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly processes As New List(Of Process)

    Public Sub New()
        IO.Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>Makes ./port and returns the path of its far end.</summary>
    Public Function Connect(ByVal port As String) As String
        Dim far = IO.Path.Combine(Folder, "far-" & port)
        Start("socat", "pty,raw,echo=0,link=" & port & " pty,raw,echo=0,link=" & far)
        Do Until IO.File.Exists(far)
            Threading.Thread.Sleep(50)
        Loop
        Return far
    End Function

    Public Sub StartModule(ByVal far As String, ParamArray args As String())
        Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SealedModule.exe") & """ " & far & " " & String.Join(" ", args))
        Threading.Thread.Sleep(3000)
    End Sub

    Private Sub Start(ByVal file As String, ByVal args As String)
        processes.Add(Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False}))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Enumerable.Reverse(processes)
            p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class
