''' <summary>
''' Drives the MAIN form through its own controls, then checks the values its fields end up with and
''' the text entries gathered in user.Seen. Open shows the form and waits until X has focused it,
''' because TypeInto sends real keystrokes through SendKeys, which reach only the focused window.
''' Leave focuses a field, then moves the focus to CheckBox2 and pumps messages, so the form's
''' checks for that field have run before the asserts. The two tests that never show the form work
''' only through PerformClick and Checked.
''' </summary>
Public Class FieldTests

    ''' <summary>Moves the focus off a field, as a click elsewhere does.</summary>
    Private Shared Sub Leave(ByVal m As MAIN, ByVal field As Control)
        ' Focusing the field first makes the move to CheckBox2 a real loss of focus, even when the
        ' focus started somewhere else.
        field.Focus()
        m.CheckBox2.Focus()
        ' DoEvents runs the queued focus messages, so the field's check finishes before the method
        ' returns.
        Application.DoEvents()
    End Sub

    ''' <summary>Shows the form with the focus on a field that no check watches.</summary>
    Private Shared Sub Open(ByVal m As MAIN)
        m.Show()
        ' With no window manager under Xvfb, the keyboard goes to the form once X gives it the focus.
        Process.Start("xdotool", "windowfocus --sync " & m.Handle.ToInt64()).WaitForExit()
        Application.DoEvents()
        m.CheckBox2.Focus()
    End Sub

    ''' <summary>Types over a field's text with the keyboard.</summary>
    Private Shared Sub TypeInto(ByVal field As ComboBox, ByVal text As String)
        field.Focus()
        ' Selecting all the text makes the keystrokes replace the old text instead of adding to
        ' it.
        field.SelectAll()
        SendKeys.SendWait(text)
        Application.DoEvents()
    End Sub

    <Fact>
    Sub ClashingChannelsGoBackToOff()
        Using m As New MAIN(), user As New User()
            Open(m)
            ' A new form keeps ComboBox_out1 at index 1, as the save test shows, so setting min1
            ' to 1 clashes and is set back to 0.
            m.ComboBox_min1.SelectedIndex = 1
            Leave(m, m.ComboBox_min1)
            m.ComboBox_shutdown4.SelectedIndex = 4
            Leave(m, m.ComboBox_shutdown4)
            ' When min6 and out6 both get 20, the clash is found only when out6 loses focus, so
            ' out6 goes back to 0 and min6 keeps 20.
            m.ComboBox_min6.SelectedIndex = 20
            m.ComboBox_out6.SelectedIndex = 20
            Leave(m, m.ComboBox_out6)
            m.ComboBox_shutdown2.SelectedIndex = 30
            m.ComboBox_out2.SelectedIndex = 30
            Leave(m, m.ComboBox_out2)
            Assert.Equal({0, 0, 20, 0, 30, 0}, {m.ComboBox_min1.SelectedIndex, m.ComboBox_shutdown4.SelectedIndex,
                                                  m.ComboBox_min6.SelectedIndex, m.ComboBox_out6.SelectedIndex,
                                                  m.ComboBox_shutdown2.SelectedIndex, m.ComboBox_out2.SelectedIndex})
            ' One message for each of the four clashes, in the order they were made, with the
            ' trailing spaces as part of the text.
            Assert.Equal({"Channel Selection Error: Selected channel equals Output1 channel ",
                          "Channel Selection Error: Selected channel equals Output4 channel ",
                          "Channel Selection Error: Selected channel equals min6 channel or shutdown6 channel ",
                          "Channel Selection Error: Selected channel equals min2 channel or shutdown2 channel "}, user.Seen)
            ' Text that matches no entry becomes OFF; text that matches one selects it.
            TypeInto(m.ComboBox_in1, "abc")
            Leave(m, m.ComboBox_in1)
            TypeInto(m.ComboBox_shutdown5, "42")
            Leave(m, m.ComboBox_shutdown5)
            Assert.Equal({0, 42}, {m.ComboBox_in1.SelectedIndex, m.ComboBox_shutdown5.SelectedIndex})
            ' The count is still 4, so typed text that was corrected to OFF or to an entry adds no
            ' message.
            Assert.Equal(4, user.Seen.Count)
        End Using
    End Sub

    <Fact>
    Sub MinimumCurrentIsZeroOrThreeToTwentyFiveAndAHalf()
        Using m As New MAIN(), user As New User()
            Open(m)
            ' "2" is below 3, so it becomes "0" and adds the only message.
            m.TextBox_min1.Text = "2"
            Leave(m, m.TextBox_min1)
            Assert.Equal({"Value Below 3 Amps: Value below 3 Amps. Value set to 0. "}, user.Seen)
            m.TextBox_min2.Text = "12.34"
            Leave(m, m.TextBox_min2)
            ' "30" is above 25.5 and becomes "0" with no message, "12.34" is rounded to "12.3",
            ' and 25.5 is kept as the top of the range.
            m.TextBox_min3.Text = "30"
            Leave(m, m.TextBox_min3)
            m.TextBox_min4.Text = "25.5"
            Leave(m, m.TextBox_min4)
            Assert.Equal({"0", "12.3", "0", "25.5"}, {m.TextBox_min1.Text, m.TextBox_min2.Text, m.TextBox_min3.Text, m.TextBox_min4.Text})
            Assert.Equal(1, user.Seen.Count)
        End Using
    End Sub

    <Fact>
    Sub CustomerLinesAreCutToThirtyTwo()
        Using m As New MAIN(), user As New User()
            Open(m)
            ' 40 characters are cut to 32 with a message; exactly 32 characters are kept and add
            ' no message.
            m.TextBox_customer2.Text = New String("C"c, 40)
            Leave(m, m.TextBox_customer2)
            m.TextBox_customer3.Text = New String("D"c, 32)
            Leave(m, m.TextBox_customer3)
            Assert.Equal({New String("C"c, 32), New String("D"c, 32)}, {m.TextBox_customer2.Text, m.TextBox_customer3.Text})
            Assert.Equal({"Characters > 32: Customer Line 2 has > 32 Characters"}, user.Seen)
        End Using
    End Sub

    <Fact>
    Sub OnePortStaysChecked()
        Using m As New MAIN()
            m.COM2ToolStripMenuItem.PerformClick()
            Assert.Equal({False, True}, {m.COM1ToolStripMenuItem.Checked, m.COM2ToolStripMenuItem.Checked})
            ' Clicking the item that is already checked leaves it checked, so one port always
            ' stays selected.
            m.COM2ToolStripMenuItem.PerformClick()
            Assert.Equal({False, True}, {m.COM1ToolStripMenuItem.Checked, m.COM2ToolStripMenuItem.Checked})
            m.COM1ToolStripMenuItem.PerformClick()
            Assert.Equal({True, False}, {m.COM1ToolStripMenuItem.Checked, m.COM2ToolStripMenuItem.Checked})
        End Using
    End Sub

    <Fact>
    Sub HighCurrentCheckBoxSetsItsFlag()
        Using m As New MAIN()
            ' Setting Checked runs the handler at once, even though the form is never shown.
            m.CheckBox1.Checked = True
            Assert.Equal(1, m.high_current_flag)
            m.CheckBox1.Checked = False
            Assert.Equal(0, m.high_current_flag)
        End Using
    End Sub
End Class
