''' <summary>
''' Writes the form's fields to .IPC text files and reads them back. The User object holds the path
''' that the FILE menu commands use. Each file starts with the model number "00-00934-000", followed
''' by one value for each field, 38 lines in all. The tests check which values survive OPEN, what
''' OPEN does with a file for another model, and what SAVE AS writes.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty temporary folder.
    ''' </summary>
    Private ReadOnly folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName

    <Fact>
    Sub SaveThenOpenBringsTheFormBack()
        Dim file = IO.Path.Combine(folder, "round.IPC")
        Using m As New MAIN(), user As New User(file)
            m.Show()
            ModuleTests.SetForm(m, 3, "CUSTOMER ONE")
            Dim saved = ModuleTests.Fields(m)
            m.FILESAVEToolStripMenuItem.PerformClick()
            ModuleTests.SetForm(m, 4, "OTHER")
            m.FILEOPENToolStripMenuItem.PerformClick()
            ' OPEN clears a customer line of 32 characters or more, as the third one is.
            saved(34) = ""
            Assert.Equal(saved, ModuleTests.Fields(m))
            ' After OPEN, the window title is the fixed caption followed by the path that was
            ' opened.
            Assert.Equal("00-00934-000 SEALED MODULE GUI    " & file, m.Text)
            Assert.Equal(2, user.Seen.Count)

            ' Another model's file loads nothing, and SAVE AS leaves it alone.
            user.Path = IO.Path.Combine(folder, "other.IPC")
            ' A two-line file with a different model number.
            IO.File.WriteAllText(user.Path, "00-00935-000" & vbCrLf & "40" & vbCrLf)
            m.FILEOPENToolStripMenuItem.PerformClick()
            Assert.Equal("Invalid file: Invalid file: contains wrong model", user.Seen.Last())
            ' The wrong model leaves every field as it was.
            Assert.Equal(saved, ModuleTests.Fields(m))
            m.FILESAVEASToolStripMenuItem.PerformClick()
            ' SAVE AS does not overwrite a file that holds another model.
            Assert.Equal({"00-00935-000", "40"}, IO.File.ReadAllLines(user.Path))
        End Using
    End Sub

    <Fact>
    Sub SaveAsRewritesTheChosenFile()
        Dim file = IO.Path.Combine(folder, "again.IPC")
        Using m As New MAIN(), user As New User(file)
            m.Show()
            m.FILESAVEASToolStripMenuItem.PerformClick()
            ' SAVE AS before any SAVE only adds a message and writes nothing.
            Assert.Equal({"No file selected.: file not selected. Please select Save function"}, user.Seen)
            m.FILESAVEToolStripMenuItem.PerformClick()
            Assert.Equal("1", IO.File.ReadAllLines(file)(1))
            m.ComboBox_out1.SelectedIndex = 77
            m.TextBox_customer2.Text = "REWRITTEN"
            m.FILESAVEASToolStripMenuItem.PerformClick()
            ' This time SAVE AS adds no message and rewrites the same file.
            Assert.Equal(2, user.Seen.Count)
            Dim lines = IO.File.ReadAllLines(file)
            Assert.Equal({"00-00934-000", "77"}, lines.Take(2))
            Assert.Equal("REWRITTEN", lines(36))
        End Using
    End Sub

    <Fact>
    Sub OpenKeepsOnlyValuesInRange()
        Dim file = IO.Path.Combine(folder, "range.IPC")
        Dim lines = Enumerable.Repeat("0", 38).ToArray()
        lines(0) = "00-00934-000"
        ' Index 161 is out of range, so ComboBox_out1 keeps its default of 1, while 160 is
        ' accepted for ComboBox_out2.
        lines(1) = "161"
        lines(2) = "160"
        lines(23) = "2"
        lines(27) = "25.5"
        lines(28) = "12.34"
        ' A customer line of 32 characters is cleared, and one of 31 characters is kept.
        lines(36) = New String("X"c, 32)
        lines(37) = New String("Y"c, 31)
        IO.File.WriteAllLines(file, lines)
        Using m As New MAIN(), user As New User(file)
            m.Show()
            m.FILEOPENToolStripMenuItem.PerformClick()
            Assert.Equal(1, m.ComboBox_out1.SelectedIndex)
            Assert.Equal(160, m.ComboBox_out2.SelectedIndex)
            Assert.Equal(0, m.ComboBox_in1_hl.SelectedIndex)
            Assert.Equal({"0", "12.3"}, {m.TextBox_min1.Text, m.TextBox_min2.Text})
            Assert.Equal({"", New String("Y"c, 31)}, {m.TextBox_customer2.Text, m.TextBox_customer3.Text})
        End Using
    End Sub
End Class
