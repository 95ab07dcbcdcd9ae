''' <summary>
''' Opens the settings form without any serial line and checks its title, the starting entry of
''' every picker and the checked port, then the revision that the about dialog shows.
''' </summary>
Public Class StartTests

    <Fact>
    Sub MainOpensWithEveryPickerOnItsStartingEntry()
        Using m As New MAIN()
            m.Show()
            Assert.Equal("00-00934-000 SEALED MODULE GUI", m.Text)
            Dim outs = {m.ComboBox_out1, m.ComboBox_out2, m.ComboBox_out3, m.ComboBox_out4, m.ComboBox_out5, m.ComboBox_out6}
            Dim ins = {m.ComboBox_in1, m.ComboBox_in2, m.ComboBox_in3, m.ComboBox_in4}
            Dim zero = {m.ComboBox_min1, m.ComboBox_min2, m.ComboBox_min3, m.ComboBox_min4, m.ComboBox_min5, m.ComboBox_min6,
                        m.ComboBox_shutdown1, m.ComboBox_shutdown2, m.ComboBox_shutdown3, m.ComboBox_shutdown4, m.ComboBox_shutdown5, m.ComboBox_shutdown6,
                        m.ComboBox_in1_hl, m.ComboBox_in2_hl, m.ComboBox_in3_hl, m.ComboBox_in4_hl}
            ' Outputs and inputs start on consecutive entries 1 to 10, in output-then-input order.
            Assert.Equal({1, 2, 3, 4, 5, 6, 7, 8, 9, 10}, outs.Concat(ins).Select(Function(c) c.SelectedIndex))
            Assert.All(zero, Sub(c) Assert.Equal(0, c.SelectedIndex))
            ' Entry 0 reads OFF in the minimum pickers and HIGH in the _hl pickers.
            Assert.Equal("OFF", m.ComboBox_min1.Text)
            Assert.Equal("HIGH", m.ComboBox_in1_hl.Text)
            ' COM1 is the checked port before any choice is made.
            Assert.True(m.COM1ToolStripMenuItem.Checked)
            Assert.False(m.COM2ToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Sub AboutShowsTheRevision()
        Using m As New MAIN(), user As New User()
            m.Show()
            m.ABOUTToolStripMenuItem.PerformClick()
            ' The dialog is recorded as title and message, joined by a colon.
            Assert.Equal({"ABOUT: REVISION 1.0"}, user.Seen)
        End Using
    End Sub
End Class
