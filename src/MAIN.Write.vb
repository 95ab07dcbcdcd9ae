' Packs the form's settings into a 48-byte image and pads three customer text lines to 32
' characters each, then sends all of it over SerialPort1 as nine 16-byte blocks. After each block
' is sent, the handler reads it back from the device and compares it with what was sent. Control
' runs through one long handler by GoTo: an "S" handshake, a model check, three settings blocks,
' six text halves, then a shared exit. Timer1 and Timer2 pace the handler only through timer1_flag
' and timer2_flag. The wait loops clear these flags and then poll them, relying on handlers that
' run inside Application.DoEvents to set them. The datatowrite array holds the image from packing
' until the last comparison, and Form2 shows progress that rises after each verified block.
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes all form settings to the module as 48 settings bytes in three 16-byte blocks, then
    ''' the three customer lines as six 16-byte halves. Each block is written, read back and
    ''' compared. Any timeout or mismatch stops the transfer, and later blocks are not sent. Every
    ''' GoTo path, success or failure, ends at label 999, which closes SerialPort1 and hides Form2.
    ''' The "in use" refusal leaves the port and Form2 to the transfer that holds them.
    ''' </summary>
    Private Sub WRITETOMODULEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WRITETOMODULEToolStripMenuItem.Click

        ' ms is reused for several jobs: first the length of each customer text, then the count
        ' from SerialPort1.BytesToRead in the reply waits. error2_0 prints whichever value it held
        ' last.
        Dim ms As Integer
        Dim c1, c2, c3, c4, c5, c6 As String
        Dim A_compare, tempstr As String
        ' A VB array declared with upper bound 16 has 17 elements, 0 to 16, but every Read and
        ' every comparison uses only elements 0 to 15. Elements a Read does not fill keep their
        ' earlier contents, which are zeros before the first Read.
        Dim rs232in(16) As Byte
        ' Holds each 16-byte command frame before it is written. Elements 0 to 13 are refilled
        ' before every send, while 14 and 15 change per block.
        Dim rs232out(16) As Byte
        ' Counts how many "S" bytes the handshake loop sends before it stops. The value is only
        ' printed to the debug output and does not affect the transfer.
        Dim fastcounter As Integer


        ' Or evaluates both tests, so either an already open SerialPort1 or port_in_use_flag equal
        ' to 1 refuses the transfer. Nothing in this method sets port_in_use_flag.
        If ((SerialPort1.IsOpen = True) Or (port_in_use_flag = 1)) Then
            MessageBox.Show("Com port already in use.", " COM Port In Use Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Bytes 0 to 5 hold each output combo box's SelectedIndex, so the device receives list
        ' positions rather than item text. Reordering a list's items changes the values written.
        datatowrite(0) = ComboBox_out1.SelectedIndex
        datatowrite(1) = ComboBox_out2.SelectedIndex
        datatowrite(2) = ComboBox_out3.SelectedIndex
        datatowrite(3) = ComboBox_out4.SelectedIndex
        datatowrite(4) = ComboBox_out5.SelectedIndex
        datatowrite(5) = ComboBox_out6.SelectedIndex

        ' Bytes 6 to 9 hold the four input combo boxes' list positions in the same way.
        datatowrite(6) = ComboBox_in1.SelectedIndex
        datatowrite(7) = ComboBox_in2.SelectedIndex
        datatowrite(8) = ComboBox_in3.SelectedIndex
        datatowrite(9) = ComboBox_in4.SelectedIndex

        ' Byte 10 is a bit field built by adding powers of two. For example, CheckBox1 checked,
        ' CheckBox2 checked, in2_hl at index 1 and in4_hl at index 1 give 1 + 8 + 32 = 41.
        datatowrite(10) = 0
        If (CheckBox1.Checked = True) Then datatowrite(10) = datatowrite(10) + 1
        ' The sense of this bit is inverted: bit 1 is set when CheckBox2 is unchecked.
        If (CheckBox2.Checked = False) Then datatowrite(10) = datatowrite(10) + 2
        If (ComboBox_in1_hl.SelectedIndex = 1) Then datatowrite(10) = datatowrite(10) + 4
        If (ComboBox_in2_hl.SelectedIndex = 1) Then datatowrite(10) = datatowrite(10) + 8
        If (ComboBox_in3_hl.SelectedIndex = 1) Then datatowrite(10) = datatowrite(10) + 16
        If (ComboBox_in4_hl.SelectedIndex = 1) Then datatowrite(10) = datatowrite(10) + 32

        ' Bytes 11 to 15 fill the first block to 16 bytes. They are written and compared as zeros.
        datatowrite(11) = 0
        datatowrite(12) = 0
        datatowrite(13) = 0
        datatowrite(14) = 0
        datatowrite(15) = 0

        ' The second 16-byte block starts at byte 16, with the six min combo box positions in
        ' bytes 16 to 21.
        datatowrite(16) = ComboBox_min1.SelectedIndex
        datatowrite(17) = ComboBox_min2.SelectedIndex
        datatowrite(18) = ComboBox_min3.SelectedIndex
        datatowrite(19) = ComboBox_min4.SelectedIndex
        datatowrite(20) = ComboBox_min5.SelectedIndex
        datatowrite(21) = ComboBox_min6.SelectedIndex

        ' Val reads the leading number in the text and ignores what follows, and gives 0 for empty
        ' or non-numeric text. Multiplying by ten stores tenths, so "2.5" becomes 25 and "12abc"
        ' becomes 120.
        datatowrite(22) = Val(TextBox_min1.Text) * 10
        datatowrite(23) = Val(TextBox_min2.Text) * 10
        datatowrite(24) = Val(TextBox_min3.Text) * 10
        datatowrite(25) = Val(TextBox_min4.Text) * 10
        datatowrite(26) = Val(TextBox_min5.Text) * 10
        datatowrite(27) = Val(TextBox_min6.Text) * 10

        ' Bytes 28 to 31 close the second block as zeros.
        datatowrite(28) = 0
        datatowrite(29) = 0
        datatowrite(30) = 0
        datatowrite(31) = 0

        ' The third block starts at byte 32, with the six shutdown combo box positions in bytes 32
        ' to 37.
        datatowrite(32) = ComboBox_shutdown1.SelectedIndex
        datatowrite(33) = ComboBox_shutdown2.SelectedIndex
        datatowrite(34) = ComboBox_shutdown3.SelectedIndex
        datatowrite(35) = ComboBox_shutdown4.SelectedIndex
        datatowrite(36) = ComboBox_shutdown5.SelectedIndex
        datatowrite(37) = ComboBox_shutdown6.SelectedIndex

        ' Bytes 38 to 47 are zero, so the third block carries only six real values.
        datatowrite(38) = 0
        datatowrite(39) = 0
        datatowrite(40) = 0
        datatowrite(41) = 0
        datatowrite(42) = 0
        datatowrite(43) = 0
        datatowrite(44) = 0
        datatowrite(45) = 0
        datatowrite(46) = 0
        datatowrite(47) = 0

        ' Each customer line is turned into exactly 32 characters so it splits into two
        ' 16-character halves, which are sent as two separate blocks.
        ms = Len(TextBox_customer1.Text)
        tempstr = TextBox_customer1.Text
      
            ' An empty box is given a single space, and that space is written back into
            ' TextBox_customer1 itself, so the user sees the change.
            If (ms = 0) Then
                TextBox_customer1.Text = " "
                ms = Len(TextBox_customer1.Text)
            End If

            ' Text shorter than 32 characters is padded with trailing spaces, one per pass. For
            ' example, "ABC" has length 3 and takes 29 passes to reach 32. Text of 32 or more
            ' characters skips this block, and only its first 32 characters are sent.
            If (ms < 32) Then
                tempstr = TextBox_customer1.Text
TEMP_FOR1:
                ' The loop exits only when the length equals 32 exactly. That is reached only
                ' because it is entered with fewer than 32 characters.
                tempstr = tempstr & " "
                ms = Len(tempstr)
                If (ms = 32) Then GoTo TEMP_FOR1_DONE
                GoTo TEMP_FOR1
TEMP_FOR1_DONE:
            End If
        
        ' c1 takes characters 0 to 15 and c2 takes characters 16 to 31. For the padded "ABC" that
        ' gives "ABC" plus 13 spaces, then 16 spaces.
        c1 = tempstr.Substring(0, 16)
        c2 = tempstr.Substring(16, 16)

        ' The second customer line goes through the same empty-check and padding steps, producing
        ' c3 and c4.
        ms = Len(TextBox_customer2.Text)
        tempstr = TextBox_customer2.Text

        If (ms = 0) Then
            TextBox_customer2.Text = " "
            ms = Len(TextBox_customer2.Text)
        End If

        If (ms < 32) Then
            tempstr = TextBox_customer2.Text
TEMP_FOR2:
            tempstr = tempstr & " "
            ms = Len(tempstr)
            If (ms = 32) Then GoTo TEMP_FOR2_DONE
            GoTo TEMP_FOR2
TEMP_FOR2_DONE:

        End If


        c3 = tempstr.Substring(0, 16)
        c4 = tempstr.Substring(16, 16)

        ' The third customer line produces c5 and c6 the same way.
        ms = Len(TextBox_customer3.Text)
        tempstr = TextBox_customer3.Text

        If (ms = 0) Then
            TextBox_customer3.Text = " "
            ms = Len(TextBox_customer3.Text)
        End If

        If (ms < 32) Then
            tempstr = TextBox_customer3.Text
TEMP_FOR3:
            tempstr = tempstr & " "
            ms = Len(tempstr)
            If (ms = 32) Then GoTo TEMP_FOR3_DONE
            GoTo TEMP_FOR3
TEMP_FOR3_DONE:
        End If

        c5 = tempstr.Substring(0, 16)
        c6 = tempstr.Substring(16, 16)


        ' Form2 is shown before the port opens and hidden at 999 on every path through the labels.
        Form2.WindowState = FormWindowState.Normal
        ' Form2 acts as the progress window. Its caption and label are set here, and it is hidden
        ' again at the shared exit.
        Form2.Text = "WRITE"
        Form2.Label1.Text = "WRITE IN PROCESS"
        Form2.Visible = True
        ' The progress bar starts at 0. It rises in steps, from 20 to 100, only after each block's
        ' readback matches.
        Form2.ProgressBar1.Value = 0


        ' The port runs at 7200 baud. It uses COM1 unless the COM2 menu item is checked, and this
        ' choice is made again on every run.
        SerialPort1.BaudRate = 7200
        SerialPort1.PortName = "COM1"

        If (COM2ToolStripMenuItem.Checked = True) Then
            SerialPort1.PortName = "COM2"
        End If

        ' Discarding right after Open clears any stale input, so the first byte the handshake sees
        ' is a reply to "S".
        SerialPort1.Open()
        SerialPort1.DiscardInBuffer()
        ' Timer1 is the overall 2000 ms deadline for the handshake, while Timer2 paces the
        ' individual "S" sends.
        Timer1.Interval = 2000
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

        ' Each pass of this loop sends one "S", waits for timer2_flag, and then stops if any byte
        ' has arrived or the 2000 ms deadline has passed. Otherwise it sends "S" again, roughly
        ' every 100 ms.
        fastcounter = 0
fastsend:
        Timer2.Interval = 100
        timer2_flag = 0
        Timer2.Enabled = True
        SerialPort1.Write("S")
wait_for_timer2:

        ' DoEvents lets the timer events run while this loop spins. Without it the flag could
        ' never change and the loop would not end.
        Application.DoEvents()
        If (timer2_flag <> 1) Then GoTo wait_for_timer2

        Application.DoEvents()
        fastcounter = fastcounter + 1

        ms = SerialPort1.BytesToRead
        ' Either condition ends the loop, and the next test decides which one it was.
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo fast_send_done
        GoTo fastsend

fast_send_done:
        ' Both timers are stopped before Timer1 is reused as a fixed delay.
        Timer2.Enabled = False
        Timer1.Enabled = False
        Debug.Print(fastcounter)


        ' If the deadline passed before any byte arrived, the transfer stops at error2_0 with a
        ' communication error.
        If (timer1_flag = 1) Then GoTo error2_0
        ' After the first byte arrives, a fixed 500 ms pause lets the rest of the 16-byte reply
        ' come in before the Read.
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_3:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_3

        Timer1.Enabled = False

        Debug.Print("send S completed")


        ' Read takes up to 16 waiting bytes. Any positions it leaves unfilled keep older values,
        ' so a short reply cannot pass the all-"A" test below.
        SerialPort1.Read(rs232in, 0, 16)

        A_compare = "A"

        ' All sixteen received bytes must be the character "A". Any other byte in any position
        ' sends control to error2_0.
        If (Chr(rs232in(0)) = A_compare) And ((Chr(rs232in(1)) = A_compare)) And ((Chr(rs232in(2)) = A_compare)) And ((Chr(rs232in(3)) = A_compare)) And ((Chr(rs232in(4)) = A_compare)) And ((Chr(rs232in(5)) = A_compare)) And ((Chr(rs232in(6)) = A_compare)) And ((Chr(rs232in(7)) = A_compare)) And ((Chr(rs232in(8)) = A_compare)) And ((Chr(rs232in(9)) = A_compare)) And ((Chr(rs232in(10)) = A_compare)) And ((Chr(rs232in(11)) = A_compare)) And ((Chr(rs232in(12)) = A_compare)) And ((Chr(rs232in(13)) = A_compare)) And ((Chr(rs232in(14)) = A_compare)) And ((Chr(rs232in(15)) = A_compare)) Then
        Else
            GoTo error2_0
        End If

        Debug.Print("rec A complete")

        ' Leftover handshake bytes are dropped, so the reply counted below comes only from the
        ' frame that follows.
        SerialPort1.DiscardInBuffer()

        ' This reply gets a 1000 ms deadline, which is longer than the 500 ms deadlines used for
        ' the block readbacks.
        Timer1.Interval = 1000
        timer1_flag = 0
        Timer1.Enabled = True


        ' The frame is fourteen &H52 bytes, then &H00, then &HF0. The first three bytes of the
        ' reply decide whether the connected device is accepted.
        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &HF0
        SerialPort1.Write(rs232out, 0, 16)
' This loop waits for the first reply byte or for the 1000 ms deadline, whichever comes first.
WAITUNTILTIMER1_2:
        Application.DoEvents()
        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE2
        GoTo WAITUNTILTIMER1_2

WAIT_DONE2:
        Timer1.Enabled = False

        ' No reply at all counts as a communication error (error2_0), not as a wrong device.
        If (timer1_flag = 1) Then GoTo error2_0

        ' A fixed 500 ms pause lets the whole reply arrive before it is read.
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1

        Timer1.Enabled = False
        Debug.Print("read FO done")
        SerialPort1.Read(rs232in, 0, 16)

        ' Only bytes 0 to 2 are checked, and they must be &H9, &H3 and &H4 in that order. The
        ' other 13 bytes are ignored, and any mismatch jumps to error2 with the wrong-device
        ' message.
        If (rs232in(0) = &H9) And (rs232in(1) = &H3) And (rs232in(2) = &H4) Then
        Else
            GoTo error2
        End If

        Debug.Print("model check completed")

        ' From here on, each block repeats one pattern. First an &H57 frame is sent, then 100 ms
        ' passes, then the 16 data bytes, then 100 ms more. After that the input is discarded and
        ' an &H52 frame is sent, the code waits for the first reply byte or the 500 ms deadline,
        ' pauses a fixed 500 ms, reads 16 bytes and compares them.
        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' The &H57 frame uses the same layout as the &H52 frames. For the three settings blocks
        ' its last byte, &H00, &H10 or &H20, equals the datatowrite offset of the block that
        ' follows.
        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        rs232out(15) = &H0
        SerialPort1.Write(rs232out, 0, 16)

' No reply is expected here. The loop only lets 100 ms pass before the data bytes are sent.
WAITUNTILTIMER1_1:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_1

        Timer1.Enabled = False




        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends datatowrite bytes 0 to 15.
        SerialPort1.Write(datatowrite, 0, 16)

WAITUNTILTIMER1_0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_0

        Timer1.Enabled = False

        ' Drops anything received while the frame and data were written, so the next wait reacts
        ' only to the reply to the &H52 frame.
        SerialPort1.DiscardInBuffer()


        ' Sets a 500 ms deadline for the first byte of the readback.
        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        ' This &H52 frame ends in the same last byte as the &H57 frame sent before the data, &H00
        ' here. Each later block keeps the two frames matched in the same way.
        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H0

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE
        GoTo WAITUNTILTIMER1_

WAIT_DONE:
        Timer1.Enabled = False

        ' After the model check, a missing reply is reported through error3 as a verification
        ' error.
        If (timer1_flag = 1) Then GoTo error3

        ' A fixed 500 ms pause lets all 16 readback bytes arrive before the Read.
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_a0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a0
        Timer1.Enabled = False
        SerialPort1.Read(rs232in, 0, 16)

        ' Each received byte i must equal datatowrite(i) for i from 0 to 15. Any difference jumps
        ' to error3, and no later block is sent.
        If (rs232in(0) = datatowrite(0)) And (rs232in(1) = datatowrite(1)) And (rs232in(2) = datatowrite(2)) And (rs232in(3) = datatowrite(3)) And (rs232in(4) = datatowrite(4)) And (rs232in(5) = datatowrite(5)) And (rs232in(6) = datatowrite(6)) And (rs232in(7) = datatowrite(7)) And (rs232in(8) = datatowrite(8)) And (rs232in(9) = datatowrite(9)) And (rs232in(10) = datatowrite(10)) And (rs232in(11) = datatowrite(11)) And (rs232in(12) = datatowrite(12)) And (rs232in(13) = datatowrite(13)) And (rs232in(14) = datatowrite(14)) And (rs232in(15) = datatowrite(15)) Then

        Else
            GoTo error3
        End If

        ' The progress bar reaches 20 once the first settings block is verified.
        Form2.ProgressBar1.Value = 20

        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        ' The last byte &H10 pairs this &H57 frame with the block taken from datatowrite offset
        ' 16.
        rs232out(15) = &H10
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_a:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a
        Timer1.Enabled = False



        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' This Write overload takes an offset and a count, so it sends bytes 16 to 31 of the same
        ' array.
        SerialPort1.Write(datatowrite, 16, 16)

WAITUNTILTIMER1_a1:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a1

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        ' Matches the &H10 of the &H57 frame, so the readback returns the second block.
        rs232out(15) = &H10

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_b:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_b
        GoTo WAITUNTILTIMER1_b

WAIT_DONE_b:
        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_b0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_b0
        Timer1.Enabled = False
        SerialPort1.Read(rs232in, 0, 16)

        ' Received byte i is compared with datatowrite(16 + i).
        If (rs232in(0) = datatowrite(16)) And (rs232in(1) = datatowrite(17)) And (rs232in(2) = datatowrite(18)) And (rs232in(3) = datatowrite(19)) And (rs232in(4) = datatowrite(20)) And (rs232in(5) = datatowrite(21)) And (rs232in(6) = datatowrite(22)) And (rs232in(7) = datatowrite(23)) And (rs232in(8) = datatowrite(24)) And (rs232in(9) = datatowrite(25)) And (rs232in(10) = datatowrite(26)) And (rs232in(11) = datatowrite(27)) And (rs232in(12) = datatowrite(28)) And (rs232in(13) = datatowrite(29)) And (rs232in(14) = datatowrite(30)) And (rs232in(15) = datatowrite(31)) Then

        Else
            GoTo error3
        End If

        ' The progress bar reaches 30 after the second settings block is verified.
        Form2.ProgressBar1.Value = 30

        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        ' &H20 pairs this &H57 frame with the third settings block, bytes 32 to 47.
        rs232out(15) = &H20
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_a2:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a2

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends bytes 32 to 47.
        SerialPort1.Write(datatowrite, 32, 16)

WAITUNTILTIMER1_a3:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a3

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H20

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_c:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_c
        GoTo WAITUNTILTIMER1_c

WAIT_DONE_c:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_c0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_c0

        Timer1.Enabled = False

        SerialPort1.Read(rs232in, 0, 16)

        ' Received byte i is compared with datatowrite(32 + i).
        If (rs232in(0) = datatowrite(32)) And (rs232in(1) = datatowrite(33)) And (rs232in(2) = datatowrite(34)) And (rs232in(3) = datatowrite(35)) And (rs232in(4) = datatowrite(36)) And (rs232in(5) = datatowrite(37)) And (rs232in(6) = datatowrite(38)) And (rs232in(7) = datatowrite(39)) And (rs232in(8) = datatowrite(40)) And (rs232in(9) = datatowrite(41)) And (rs232in(10) = datatowrite(42)) And (rs232in(11) = datatowrite(43)) And (rs232in(12) = datatowrite(44)) And (rs232in(13) = datatowrite(45)) And (rs232in(14) = datatowrite(46)) And (rs232in(15) = datatowrite(47)) Then

        Else
            GoTo error3
        End If

        ' The progress bar reaches 40 once all 48 settings bytes are verified.
        Form2.ProgressBar1.Value = 40

        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        ' The text halves use last bytes &H40, &H50, &H60, &H70, &H80 and &H90, in that order, for
        ' c1 to c6.
        rs232out(15) = &H40
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_a4:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a4

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Write(String) sends the 16 characters of c1 through the port's text encoding rather than
        ' as raw bytes from an array.
        SerialPort1.Write(c1)

WAITUNTILTIMER1_a5:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a5

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H40

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_d:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_d
        GoTo WAITUNTILTIMER1_d

WAIT_DONE_d:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_d0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_d0

        Timer1.Enabled = False

        SerialPort1.Read(rs232in, 0, 16)
        ' The 16 received bytes are turned back into characters with Chr, so the check is a string
        ' comparison. Every character, including the trailing spaces added by padding, must match.
        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))


        If (tempstr = c1) Then

        Else
            GoTo error3
        End If

        Form2.ProgressBar1.Value = 50


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        rs232out(15) = &H50
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_a6:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a6

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends c2, characters 16 to 31 of the padded first line.
        SerialPort1.Write(c2)

WAITUNTILTIMER1_a7:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a7

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H50

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_e:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_e
        GoTo WAITUNTILTIMER1_e

WAIT_DONE_e:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_e0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_e0

        Timer1.Enabled = False
        SerialPort1.Read(rs232in, 0, 16)
        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))

        ' The readback must match c2 exactly, or control jumps to error3.
        If (tempstr = c2) Then

        Else
            GoTo error3
        End If

        Form2.ProgressBar1.Value = 60


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        rs232out(15) = &H60
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_a8:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a8

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends c3.
        SerialPort1.Write(c3)

WAITUNTILTIMER1_a9:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_a9

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H60

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_f:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_f
        GoTo WAITUNTILTIMER1_f

WAIT_DONE_f:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_f0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_f0

        Timer1.Enabled = False

        SerialPort1.Read(rs232in, 0, 16)
        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))


        ' The readback must match c3 exactly.
        If (tempstr = c3) Then

        Else
            GoTo error3
        End If

        Form2.ProgressBar1.Value = 70


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        rs232out(15) = &H70
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_aa:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_aa

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends c4.
        SerialPort1.Write(c4)

WAITUNTILTIMER1_ab:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_ab

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H70

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_g:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_g
        GoTo WAITUNTILTIMER1_g

WAIT_DONE_g:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_g0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_g0

        Timer1.Enabled = False
        SerialPort1.Read(rs232in, 0, 16)
        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))

        ' The readback must match c4 exactly.
        If (tempstr = c4) Then

        Else
            GoTo error3
        End If

        Form2.ProgressBar1.Value = 80


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        rs232out(15) = &H80
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_ac:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_ac

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends c5.
        SerialPort1.Write(c5)

WAITUNTILTIMER1_ad:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_ad

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H80

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_h:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_h
        GoTo WAITUNTILTIMER1_h

WAIT_DONE_h:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_h0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_h0

        Timer1.Enabled = False
        SerialPort1.Read(rs232in, 0, 16)

        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))

        ' The readback must match c5 exactly.
        If (tempstr = c5) Then

        Else
            GoTo error3
        End If

        Form2.ProgressBar1.Value = 90


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H57
        rs232out(1) = &H57
        rs232out(2) = &H57
        rs232out(3) = &H57
        rs232out(4) = &H57
        rs232out(5) = &H57
        rs232out(6) = &H57
        rs232out(7) = &H57
        rs232out(8) = &H57
        rs232out(9) = &H57
        rs232out(10) = &H57
        rs232out(11) = &H57
        rs232out(12) = &H57
        rs232out(13) = &H57
        rs232out(14) = &H0
        ' &H90 pairs this &H57 frame with c6, the last block of the transfer.
        rs232out(15) = &H90
        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_ae:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_ae

        Timer1.Enabled = False


        Timer1.Interval = 100
        timer1_flag = 0
        Timer1.Enabled = True

        ' Sends c6.
        SerialPort1.Write(c6)

WAITUNTILTIMER1_af:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_af

        Timer1.Enabled = False

        SerialPort1.DiscardInBuffer()


        Timer1.Interval = 500

        timer1_flag = 0
        Timer1.Enabled = True

        rs232out(0) = &H52
        rs232out(1) = &H52
        rs232out(2) = &H52
        rs232out(3) = &H52
        rs232out(4) = &H52
        rs232out(5) = &H52
        rs232out(6) = &H52
        rs232out(7) = &H52
        rs232out(8) = &H52
        rs232out(9) = &H52
        rs232out(10) = &H52
        rs232out(11) = &H52
        rs232out(12) = &H52
        rs232out(13) = &H52
        rs232out(14) = &H0
        rs232out(15) = &H90

        SerialPort1.Write(rs232out, 0, 16)

WAITUNTILTIMER1_i:

        Application.DoEvents()

        ms = SerialPort1.BytesToRead
        If ((ms > 0) Or (timer1_flag = 1)) Then GoTo WAIT_DONE_i
        GoTo WAITUNTILTIMER1_i

WAIT_DONE_i:

        Timer1.Enabled = False

        If (timer1_flag = 1) Then GoTo error3

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()

WAITUNTILTIMER1_i0:
        Application.DoEvents()
        If timer1_flag <> 1 Then GoTo WAITUNTILTIMER1_i0

        Timer1.Enabled = False

        SerialPort1.Read(rs232in, 0, 16)
        tempstr = Chr(rs232in(0)) & Chr(rs232in(1)) & Chr(rs232in(2)) & Chr(rs232in(3)) & Chr(rs232in(4)) & Chr(rs232in(5)) & Chr(rs232in(6)) & Chr(rs232in(7)) & Chr(rs232in(8)) & Chr(rs232in(9)) & Chr(rs232in(10)) & Chr(rs232in(11)) & Chr(rs232in(12)) & Chr(rs232in(13)) & Chr(rs232in(14)) & Chr(rs232in(15))


        ' The readback must match c6 exactly.
        If (tempstr = c6) Then

        Else
            GoTo error3
        End If

        ' The progress bar reaches 100 only when all nine blocks have been verified.
        Form2.ProgressBar1.Value = 100


        ' Jumps past the three error blocks to the shared exit.
        GoTo LASTSTEPPASS


' Reached by any timeout or mismatch after the model check. It prints the last received block and
' datatowrite 0 to 15 whichever block failed, so for text blocks the printed bytes are not the
' ones compared.
error3:
        Debug.Print("error3")
        Debug.Print("rs232in")
        Debug.Print(rs232in(0))
        Debug.Print(rs232in(1))
        Debug.Print(rs232in(2))
        Debug.Print(rs232in(3))
        Debug.Print(rs232in(4))
        Debug.Print(rs232in(5))
        Debug.Print(rs232in(6))
        Debug.Print(rs232in(7))
        Debug.Print(rs232in(8))
        Debug.Print(rs232in(9))
        Debug.Print(rs232in(10))
        Debug.Print(rs232in(11))
        Debug.Print(rs232in(12))
        Debug.Print(rs232in(13))
        Debug.Print(rs232in(14))
        Debug.Print(rs232in(15))
        Debug.Print("datatowrite")
        Debug.Print(datatowrite(0))
        Debug.Print(datatowrite(1))
        Debug.Print(datatowrite(2))
        Debug.Print(datatowrite(3))
        Debug.Print(datatowrite(4))
        Debug.Print(datatowrite(5))
        Debug.Print(datatowrite(6))
        Debug.Print(datatowrite(7))
        Debug.Print(datatowrite(8))
        Debug.Print(datatowrite(9))
        Debug.Print(datatowrite(10))
        Debug.Print(datatowrite(11))
        Debug.Print(datatowrite(12))
        Debug.Print(datatowrite(13))
        Debug.Print(datatowrite(14))
        Debug.Print(datatowrite(15))

        ' After the message is closed, control goes to the shared exit, so the port is closed and
        ' Form2 is hidden.
        MessageBox.Show("Verification Error, Please Retry", " Communication Verification Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        GoTo 999
' Reached only when the model check's first three bytes do not match. It prints those bytes as
' numbers and the rest as characters.
error2:
        Debug.Print("error2")
        Debug.Print("rs232in")
        Debug.Print(rs232in(0))
        Debug.Print(rs232in(1))
        Debug.Print(rs232in(2))
        Debug.Print("rs232in")
        Debug.Print(Chr(rs232in(3)))
        Debug.Print(Chr(rs232in(4)))
        Debug.Print(Chr(rs232in(5)))
        Debug.Print(Chr(rs232in(6)))
        Debug.Print(Chr(rs232in(7)))
        Debug.Print(Chr(rs232in(8)))
        Debug.Print(Chr(rs232in(9)))
        Debug.Print(Chr(rs232in(10)))
        Debug.Print(Chr(rs232in(11)))
        Debug.Print(Chr(rs232in(12)))
        Debug.Print(Chr(rs232in(13)))
        Debug.Print(Chr(rs232in(14)))
        Debug.Print(Chr(rs232in(15)))


        MessageBox.Show("Wrong Device Connected, Verify 00-00934-000 is connected", " Wrong Device Connected ", MessageBoxButtons.OK, MessageBoxIcon.Error)


        GoTo 999
' Reached from the handshake timeout, a failed all-"A" test or a model-query timeout. ms shows the
' last BytesToRead count, and rs232in holds whatever the last Read left, or zeros if no Read has
' run.
error2_0:
        Debug.Print("debug print")
        Debug.Print(ms)
        Debug.Print("rs232in")
        Debug.Print(Chr(rs232in(0)))
        Debug.Print(Chr(rs232in(1)))
        Debug.Print(Chr(rs232in(2)))
        Debug.Print(Chr(rs232in(3)))
        Debug.Print(Chr(rs232in(3)))
        Debug.Print(Chr(rs232in(4)))
        Debug.Print(Chr(rs232in(5)))
        Debug.Print(Chr(rs232in(6)))
        Debug.Print(Chr(rs232in(7)))
        Debug.Print(Chr(rs232in(8)))
        Debug.Print(Chr(rs232in(9)))
        Debug.Print(Chr(rs232in(10)))
        Debug.Print(Chr(rs232in(11)))
        Debug.Print(Chr(rs232in(12)))
        Debug.Print(Chr(rs232in(13)))
        Debug.Print(Chr(rs232in(14)))
        Debug.Print(Chr(rs232in(15)))

        ' Shows the communication-error message, then falls to the shared exit.
        MessageBox.Show("Communication Error, check connections", " Communication Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        GoTo 999

' The success path falls straight into label 999, so success and every error close SerialPort1 and
' hide Form2 the same way.
LASTSTEPPASS: 

999: SerialPort1.Close()

        ' Form2 is hidden only after the port is closed.
        Form2.Visible = False




    End Sub


End Class
