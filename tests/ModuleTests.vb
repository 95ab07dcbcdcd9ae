''' <summary>
''' Drives the settings form against a serial line, where either the module program runs on the far
''' end or a test thread answers the line itself, and checks the form's fields and the dialogs the
''' user answered. SetForm fills every picker, text box and check box from one seed number, and
''' Fields reads them back in a fixed order, so one seed gives one comparable snapshot. Each test
''' opens its line, the form and the dialog answerer in one Using, so they are disposed in reverse:
''' the dialog timer stops first and the socat and module processes are killed last.
''' </summary>
Public Class ModuleTests

    ''' <summary>
    ''' The order of this array is shared by SetForm and Fields, so reordering it changes both the
    ''' seeded values and the indices the tests compare.
    ''' </summary>
    Private Shared Function Channels(ByVal m As MAIN) As ComboBox()
        Return {m.ComboBox_out1, m.ComboBox_out2, m.ComboBox_out3, m.ComboBox_out4, m.ComboBox_out5, m.ComboBox_out6,
                m.ComboBox_in1, m.ComboBox_in2, m.ComboBox_in3, m.ComboBox_in4,
                m.ComboBox_min1, m.ComboBox_min2, m.ComboBox_min3, m.ComboBox_min4, m.ComboBox_min5, m.ComboBox_min6,
                m.ComboBox_shutdown1, m.ComboBox_shutdown2, m.ComboBox_shutdown3, m.ComboBox_shutdown4, m.ComboBox_shutdown5, m.ComboBox_shutdown6}
    End Function

    ''' <summary>Every field of the form as it shows it.</summary>
    Friend Shared Function Fields(ByVal m As MAIN) As String()
        ' Fields yields 37 strings: the 22 channel pickers, the 4 _hl pickers, the 6 minimum text
        ' boxes, the 3 customer lines and the 2 check boxes, so the customer lines sit at indices
        ' 32 to 34.
        Dim texts = {m.TextBox_min1, m.TextBox_min2, m.TextBox_min3, m.TextBox_min4, m.TextBox_min5, m.TextBox_min6,
                     m.TextBox_customer1, m.TextBox_customer2, m.TextBox_customer3}
        Return Channels(m).Concat({m.ComboBox_in1_hl, m.ComboBox_in2_hl, m.ComboBox_in3_hl, m.ComboBox_in4_hl}).Select(Function(c) c.Text).
            Concat(texts.Select(Function(t) t.Text)).Concat({m.CheckBox1.Checked.ToString(), m.CheckBox2.Checked.ToString()}).ToArray()
    End Function

    Friend Shared Sub SetForm(ByVal m As MAIN, ByVal first As Integer, ByVal customer As String)
        Dim combos = Channels(m)
        For i = 0 To combos.Length - 1
            ' Steps of 7 modulo 161 keep each index between 0 and 160 and give neighbouring
            ' pickers different entries; with first 3, picker 0 gets 3 and picker 21 gets 3 + 147
            ' = 150.
            combos(i).SelectedIndex = (first + 7 * i) Mod 161
        Next
        ' These pickers follow the parity of first, except in3, which stays at 1, so seeds 3 and 4
        ' differ in three of the four.
        m.ComboBox_in1_hl.SelectedIndex = first Mod 2
        m.ComboBox_in2_hl.SelectedIndex = 1 - first Mod 2
        m.ComboBox_in3_hl.SelectedIndex = 1
        m.ComboBox_in4_hl.SelectedIndex = first Mod 2
        Dim mins = {m.TextBox_min1, m.TextBox_min2, m.TextBox_min3, m.TextBox_min4, m.TextBox_min5, m.TextBox_min6}
        For i = 0 To 5
            ' Floating division gives tenths: with first 3, the six boxes hold 3.3 up to 8.3.
            mins(i).Text = CStr((first + 30 + 10 * i) / 10)
        Next
        ' The two check boxes are opposite and swap with parity, so consecutive seeds differ in
        ' both.
        m.CheckBox1.Checked = first Mod 2 = 1
        m.CheckBox2.Checked = first Mod 2 = 0
        m.TextBox_customer1.Text = customer
        m.TextBox_customer2.Text = "LINE TWO " & first
        ' This line is always 32 characters with a single digit of first, so it needs no padding
        ' when read back.
        m.TextBox_customer3.Text = "THIRD LINE IS THIRTY-TWO LONG " & first Mod 10 & "!"
    End Sub

    <Fact>
    Sub WriteThenReadAllRoundTripsTheSettings()
        ' Line must be created before the module starts, because its constructor makes the working
        ' directory that holds ./COM1.
        Using line As New Line(), m As New MAIN(), user As New User()
            line.StartModule(line.Connect("COM1"))
            m.Show()
            SetForm(m, 3, "CUSTOMER ONE")
            Dim written = Fields(m)
            m.WRITETOMODULEToolStripMenuItem.PerformClick()
            ' Seed 4 changes every field, so the comparison below only passes if the read restores
            ' what was written.
            SetForm(m, 4, "OTHER")
            ' Clicks that DoEvents lets through during the read are refused and leave it running.
            Dim again As New Timer With {.Interval = 100}
            ' The handler stops the timer first, so the three clicks happen once, while the read
            ' started below is still running.
            AddHandler again.Tick, Sub()
                                       again.Stop()
                                       m.WRITETOMODULEToolStripMenuItem.PerformClick()
                                       m.READALLFROMMODULEToolStripMenuItem.PerformClick()
                                       m.READOUTPUTCURRENTONLYToolStripMenuItem.PerformClick()
                                   End Sub
            again.Start()
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            ' One refusal is recorded per click made in the tick, as title and message.
            Assert.Equal(Enumerable.Repeat("COM Port In Use Error: Com port already in use.", 3), user.Seen)
            written(32) = "CUSTOMER ONE".PadRight(32)
            written(33) = "LINE TWO 3".PadRight(32)
            Assert.Equal(written, Fields(m))
            ' The read leaves Form2 titled READ and hidden once it finishes.
            Assert.Equal("READ", WindowsApplication1.My.MyProject.Forms.Form2.Text)
            Assert.False(WindowsApplication1.My.MyProject.Forms.Form2.Visible)
        End Using
    End Sub

    <Fact>
    Sub EachTransferReportsItsErrors()
        Using line As New Line(), m As New MAIN(), user As New User()
            ' Only the line is made here, so the first write and read find nothing on the far end
            ' and each reports a communication error.
            Dim far = line.Connect("COM1")
            m.Show()
            ' Nothing on the far end.
            m.WRITETOMODULEToolStripMenuItem.PerformClick()
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            ' A far end that answers every request with 16 "A": the handshake passes, the model is wrong.
            Dim answer As New Threading.Thread(
                Sub()
                    ' The far end is opened twice on one path, once to read requests and once to
                    ' write answers.
                    Using s As New IO.FileStream(far, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                          r As New IO.FileStream(far, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                        Dim buffer(63) As Byte
                        Try
                            ' Every read of up to 64 bytes gets 16 bytes back; a read of zero ends
                            ' the loop.
                            Do While s.Read(buffer, 0, 64) > 0
                                r.Write(Text.Encoding.ASCII.GetBytes(New String("A"c, 16)), 0, 16)
                                r.Flush()
                            Loop
                        Catch ex As IO.IOException
                            ' The line is gone at the end of the test.
                        End Try
                    End Using
                End Sub) With {.IsBackground = True}
            answer.Start()
            m.WRITETOMODULEToolStripMenuItem.PerformClick()
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            ' The first two messages come from the silent far end, the last two from the thread's
            ' answers.
            Assert.Equal({"Communication Error: Communication Error, check connections",
                          "Communication Error: Communication Error, check connections",
                          "Wrong Device Connected: Wrong Device Connected, Verify 00-00934-000 is connected",
                          "Wrong Device Connected: Wrong Device Connected, Verify 00-00934-000 is connected"}, user.Seen)
        End Using
    End Sub

    <Fact>
    Sub ModuleDataThatFailsItsChecksIsRefused()
        Using line As New Line(), m As New MAIN(), user As New User()
            line.StartModule(line.Connect("COM1"))
            m.Show()
            ' A customer character that the line's ASCII turns into "?" does not read back the same.
            m.TextBox_customer1.Text = "CAFÉ"
            m.WRITETOMODULEToolStripMenuItem.PerformClick()
            ' The first settings block stored with channel 161 for output 1.
            Using port As New IO.FileStream("COM1", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                ' Fourteen bytes of &H57, two zeros, 161 and fifteen zeros make the 32 bytes
                ' written; 161 lies outside the 0 to 160 range SetForm ever selects.
                Dim frame = Enumerable.Repeat(CByte(&H57), 14).Concat({CByte(0), CByte(0)}).Concat({CByte(161)}).Concat(New Byte(14) {}).ToArray()
                port.Write(frame, 0, 32)
            End Using
            ' Gives the module time to take the frame before the read begins.
            Threading.Thread.Sleep(300)
            m.ComboBox_out2.SelectedIndex = 50
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            Assert.Equal({"Communication Verification Error: Verification Error, Please Retry",
                          "Invalid Data Error: Invalid Data Error, Please Retry"}, user.Seen)
            ' The refused read leaves the picker set just before it unchanged.
            Assert.Equal(50, m.ComboBox_out2.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Sub TheCheckedPortCarriesTheTransfer()
        Using line As New Line(), m As New MAIN(), user As New User()
            ' The module listens only behind COM2; COM1 exists but nothing answers it.
            line.StartModule(line.Connect("COM2"))
            line.Connect("COM1")
            m.Show()
            m.COM2ToolStripMenuItem.PerformClick()
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            ' With COM2 checked the read succeeds and no dialog appears.
            Assert.Empty(user.Seen)
            m.COM1ToolStripMenuItem.PerformClick()
            m.READALLFROMMODULEToolStripMenuItem.PerformClick()
            Assert.Equal({"Communication Error: Communication Error, check connections"}, user.Seen)
        End Using
    End Sub

    <Fact>
    Sub ReadOutputCurrentShowsTheModuleStatus()
        Using line As New Line(), m As New MAIN(), user As New User()
            line.StartModule(line.Connect("COM1"), "1.5", "2", "0", "12.3", "25.5", "3", "ON", "OFF", "OFF", "ON")
            line.Connect("COM2")
            m.Show()
            m.READOUTPUTCURRENTONLYToolStripMenuItem.PerformClick()
            Dim status = WindowsApplication1.My.MyProject.Forms.MODULESTATUS
            Assert.True(status.Visible)
            ' The total 44.3 is the sum of the six output currents: 1.5 + 2 + 0 + 12.3 + 25.5 + 3.
            Assert.Equal({"1.5", "2", "0", "12.3", "25.5", "3", "ON", "OFF", "OFF", "ON", "44.3", "816.79"},
                         {status.Label_out1.Text, status.Label_out2.Text, status.Label_out3.Text, status.Label_out4.Text, status.Label_out5.Text, status.Label_out6.Text,
                          status.Label_in1.Text, status.Label_in2.Text, status.Label_in3.Text, status.Label_in4.Text, status.Label_TOTAL.Text, status.Label_sum.Text})
            status.Close()
            ' The far end of COM2 is idle in this test, so this read fails with one communication
            ' error.
            m.COM2ToolStripMenuItem.PerformClick()
            m.READOUTPUTCURRENTONLYToolStripMenuItem.PerformClick()
            Assert.Equal({"Communication Error: Communication Error, check connections"}, user.Seen)
            Assert.False(WindowsApplication1.My.MyProject.Forms.Form2.Visible)
        End Using
    End Sub
End Class
