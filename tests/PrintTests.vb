''' <summary>
''' Prints the settings seeded with 5 and checks the text of the PDF that cups-pdf writes. The
''' folder is listed before printing so the new job can be told apart by set difference, then polled
''' until it appears.
''' </summary>
Public Class PrintTests

    <Fact>
    Sub PrintLeavesAPdfOfTheSettings()
        ' cups-pdf puts each job in ~/PDF of the user who prints.
        Dim folder = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(folder)
        ' Files already present are excluded later, so old jobs do not count.
        Dim before = IO.Directory.GetFiles(folder)
        Using m As New MAIN(), user As New User()
            m.Show()
            ModuleTests.SetForm(m, 5, "PRINTED CUSTOMER")
            m.PrintToolStripMenuItem.PerformClick()
            Assert.Equal({"Print"}, user.Seen)
        End Using
        Dim printed As String() = {}
        ' Polls for up to 60 × 0.5 s = 30 s for the new file.
        For i = 1 To 60
            printed = IO.Directory.GetFiles(folder).Except(before).ToArray()
            If printed.Length > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Threading.Thread.Sleep(500)
        ' Single throws if no new file, or more than one, appeared.
        Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & printed.Single() & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Runs of spaces and tabs from the layout become one space, so the checks do not depend on
        ' column widths.
        Dim page = Text.RegularExpressions.Regex.Replace(pdftotext.StandardOutput.ReadToEnd(), "[ \t]+", " ")
        ' With seed 5: output picker 5, minimum (5 + 30) / 10 = 3.5, and pickers 10 and 16 give 5
        ' + 70 = 75 and 5 + 112 = 117.
        Assert.Contains("OUTPUT 1 5 3.5 75 117", page)
        Assert.Contains("OUTPUT 6 40 8.5 110 152", page)
        Assert.Contains("INPUT 4 68 LOW", page)
        Assert.Contains("HIGH CURRENT OUTPUT 1: CHECKED", page)
        Assert.Contains("INPUT LED SWITCH: NOT CHECKED", page)
        Assert.Contains("CUSTOMER LINE 1: PRINTED CUSTOMER", page)
        Assert.Contains("CUSTOMER LINE 3: THIRD LINE IS THIRTY-TWO LONG 5!", page)
    End Sub
End Class
