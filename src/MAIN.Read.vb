' Talks to a serial module on COM1 or COM2 at 7200 baud with a fixed exchange: "S" is sent
' repeatedly until a reply arrives, a 16-byte reply of all A characters is required, and then
' 16-byte requests whose last byte picks a block are each answered with 16 bytes. Both handlers
' refuse to start if the port is busy, show Form2 as a progress window, and open SerialPort1.
' Every wait is paced by Timer1 and Timer2 through the shared timer1_flag and timer2_flag, which
' the loops poll under DoEvents. A model request with selector 240 always comes before the data
' requests, and its reply must begin 9, 3, 4. The first handler gathers nine blocks into one
' 144-byte image, range-checks the selection bytes and fills the form's combo boxes, text boxes
' and check boxes; the second fetches one status block into MODULESTATUS.
Imports System.IO.Ports

Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole stored configuration from the module in one pass: handshake, model check,
    ''' nine 16-byte data blocks, validation, then the form fields. Every exit path but the "in use"
    ''' refusal goes through end_process, which closes the port and hides the progress window.
    ''' </summary>
    Private Sub READALLFROMMODULEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READALLFROMMODULEToolStripMenuItem.Click

        ' Count of received bytes, sampled after each request. It is only tested for being above
        ' zero, so a wait ends as soon as the first reply byte lands.
        Dim byte_in_buffer As Integer
        ' Holds the nine 16-byte data replies back to back at offsets 0 to 143. The first 16 bytes
        ' are used first for the handshake and model replies, and the data blocks then overwrite
        ' them.
        Dim read_data(144) As Byte
        ' Request buffer. Only its first 16 elements are sent; byte 14 is always 0 and byte 15 is
        ' the block selector.
        Dim write_data(16) As Byte


        ' Refuses when SerialPort1 is already open or port_in_use_flag is 1. This check runs
        ' before the port or progress window is touched, so its exit has nothing to undo.
        If SerialPort1.IsOpen Or port_in_use_flag = 1 Then
            GoTo error_port_in_use
        End If

        ' Restored from minimized and reset to zero, so the progress window starts fresh on every
        ' read.
        Form2.WindowState = FormWindowState.Normal
        Form2.Text = "READ"
        Form2.Label1.Text = "READ IN PROCESS"
        Form2.Visible = True
        Form2.ProgressBar1.Value = 0

        ' The port follows the COM2 menu check and is COM1 otherwise.
        SerialPort1.BaudRate = 7200
        SerialPort1.PortName = "COM1"
        If COM2ToolStripMenuItem.Checked = True Then
            SerialPort1.PortName = "COM2"
        End If
        SerialPort1.Open()
        ' Drops stale bytes, so the first byte counted below belongs to the reply to "S".
        SerialPort1.DiscardInBuffer()

        'send S, dump 1 compare of return msg
        Timer1.Interval = 2000
        ' Timer1 bounds the whole handshake to 2000 ms. Its flag is cleared before the timer is
        ' enabled, so a flag left set by an earlier wait cannot end this one at once.
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Dim fastcounter As Integer = 0
        ' Sends "S" once per 100 ms Timer2 period and checks for a reply after each send. With no
        ' answer the loop stops after about 2000 ms, roughly 20 attempts; fastcounter counts the
        ' tries for the debug output.
        Do
            Timer2.Interval = 100
            timer2_flag = 0
            Timer2.Enabled = True
            SerialPort1.Write("S")
            Do
                ' The loop runs on the UI thread, so DoEvents is what lets the timer tick be
                ' handled and the flag change while it waits.
                My.Application.DoEvents()
            Loop Until timer2_flag = 1
            My.Application.DoEvents()
            fastcounter += 1
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer2.Enabled = False
        Timer1.Enabled = False

        Debug.Print(fastcounter)


        ' No reply byte within 2000 ms is reported as a communication error.
        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If


        'wait for operator response "A"
        Timer1.Interval = 500
        ' A fixed 500 ms pause after the first byte lets the rest of the 16-byte reply arrive
        ' before it is taken in one Read call.
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        Debug.Print("send S completed")

        ' The reply lands in read_data 0 to 15. All 16 bytes must be the character A, otherwise
        ' the read aborts as a communication error.
        SerialPort1.Read(read_data, 0, 16)
        Dim A_compare As String

        A_compare = "A"

        If (Chr(read_data(0)) = A_compare) And (Chr(read_data(1)) = A_compare) And (Chr(read_data(2)) = A_compare) And (Chr(read_data(3)) = A_compare) And (Chr(read_data(4)) = A_compare) And _
            (Chr(read_data(5)) = A_compare) And (Chr(read_data(6)) = A_compare) And (Chr(read_data(7)) = A_compare) And (Chr(read_data(8)) = A_compare) And (Chr(read_data(9)) = A_compare) And _
            (Chr(read_data(10)) = A_compare) And (Chr(read_data(11)) = A_compare) And (Chr(read_data(12)) = A_compare) And (Chr(read_data(13)) = A_compare) And (Chr(read_data(14)) = A_compare) And _
            (Chr(read_data(15)) = A_compare) Then

        Else
            GoTo error_in_A_compare
        End If

        Debug.Print("rec A complete")

        'send FO, wait for operator response "934"
        Form2.ProgressBar1.Value = 10

        ' Every block request below follows the same pattern: clear the input, arm Timer1, send 16
        ' bytes, wait for the first reply byte, pause 500 ms, then read 16 bytes.
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 1000
        timer1_flag = 0
        Timer1.Enabled = True
        ' Fourteen bytes of 82, a zero and selector 240 ask for the model block. This request
        ' allows 1000 ms for its first reply byte; the data requests allow 500 ms.
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 240
        SerialPort1.Write(write_data, 0, 16)

        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        ' A timeout on the model reply is also reported as a communication error, not as a wrong
        ' device.
        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If


        'wait for operator response "934"
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        Debug.Print("read FO done")

        SerialPort1.Read(read_data, 0, 16)

        ' Only the first three reply bytes identify the module. 9, 3, 4 passes; anything else,
        ' including a reply of zeros, is reported as a wrong device.
        If (read_data(0) = 9) And (read_data(1) = 3) And (read_data(2) = 4) Then

        Else
            GoTo error_in_model_compare
        End If

        Debug.Print("model check completed")

        'send F1...F9
        Form2.ProgressBar1.Value = 20
        ' Nine data requests follow. Each reply's offset in read_data equals its selector up to
        ' 32, then runs 16 behind it because selector 48 is skipped: 64 goes to 48, 80 to 64, and
        ' so on up to 144 going to 128.
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        ' The selector 0 reply overwrites the model reply in read_data 0 to 15.
        write_data(15) = 0
        SerialPort1.Write(write_data, 0, 16)

        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        SerialPort1.Read(read_data, 0, 16)

        ' Progress stays at 20 for this second block. It then rises by 10 per block and reaches
        ' 100 after the ninth.
        Form2.ProgressBar1.Value = 20
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 16
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' Stored at offset 16, so bytes 16 to 21 are the minimum selections and bytes 22 to 27 are
        ' the minimum values used below.
        SerialPort1.Read(read_data, 16, 16)

        Form2.ProgressBar1.Value = 30
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 32
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' Stored at offset 32; bytes 32 to 37 are the shutdown selections.
        SerialPort1.Read(read_data, 32, 16)

        Form2.ProgressBar1.Value = 40
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        ' Uses selector 64 rather than 48. Its reply fills offsets 48 to 63, the first half of the
        ' first customer text.
        write_data(15) = 64
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        SerialPort1.Read(read_data, 48, 16)

        Form2.ProgressBar1.Value = 50
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 80
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' Offsets 64 to 79 complete the first customer text.
        SerialPort1.Read(read_data, 64, 16)

        Form2.ProgressBar1.Value = 60
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 96
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' Offsets 80 to 95 start the second customer text.
        SerialPort1.Read(read_data, 80, 16)

        Form2.ProgressBar1.Value = 70
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 112
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' Offsets 96 to 111 complete the second customer text, and 112 onward starts the third.
        SerialPort1.Read(read_data, 96, 16)

        Form2.ProgressBar1.Value = 80
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 128
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        SerialPort1.Read(read_data, 112, 16)

        Form2.ProgressBar1.Value = 90
        SerialPort1.DiscardInBuffer()
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        write_data(0) = 82
        write_data(1) = 82
        write_data(2) = 82
        write_data(3) = 82
        write_data(4) = 82
        write_data(5) = 82
        write_data(6) = 82
        write_data(7) = 82
        write_data(8) = 82
        write_data(9) = 82
        write_data(10) = 82
        write_data(11) = 82
        write_data(12) = 82
        write_data(13) = 82
        write_data(14) = 0
        write_data(15) = 144
        SerialPort1.Write(write_data, 0, 16)
        Do
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If
        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        ' The last block fills offsets 128 to 143, the tail of the third customer text.
        SerialPort1.Read(read_data, 128, 16)

        Form2.ProgressBar1.Value = 100

        ''''''''''''''''''''''''''''''''data verification and populate'''''''''''''''''''''''''''''''




        If read_data(0) < 0 Or read_data(0) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        ' Only bytes that become combo indexes are checked: 0 to 9, 16 to 21 and 32 to 37. Any
        ' value above &HA0 (160) stops the read before any field changes, so a bad image leaves
        ' the form as it was. Text bytes, the minimum values and byte 10 are not range-checked.
        If read_data(1) < 0 Or read_data(1) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(2) < 0 Or read_data(2) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(3) < 0 Or read_data(3) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(4) < 0 Or read_data(4) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(5) < 0 Or read_data(5) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(6) < 0 Or read_data(6) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(7) < 0 Or read_data(7) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(8) < 0 Or read_data(8) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(9) < 0 Or read_data(9) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(16) < 0 Or read_data(16) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(17) < 0 Or read_data(17) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(18) < 0 Or read_data(18) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(19) < 0 Or read_data(19) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(20) < 0 Or read_data(20) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(21) < 0 Or read_data(21) > &HA0 Then GoTo error_in_DATA_VERIFICATION

        If read_data(32) < 0 Or read_data(32) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(33) < 0 Or read_data(33) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(34) < 0 Or read_data(34) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(35) < 0 Or read_data(35) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(36) < 0 Or read_data(36) > &HA0 Then GoTo error_in_DATA_VERIFICATION
        If read_data(37) < 0 Or read_data(37) > &HA0 Then GoTo error_in_DATA_VERIFICATION

        ' Each byte is used directly as the zero-based list position, so a stored 3 selects the
        ' fourth entry.
        ComboBox_out1.SelectedIndex = read_data(0)
        ComboBox_out2.SelectedIndex = read_data(1)
        ComboBox_out3.SelectedIndex = read_data(2)
        ComboBox_out4.SelectedIndex = read_data(3)
        ComboBox_out5.SelectedIndex = read_data(4)
        ComboBox_out6.SelectedIndex = read_data(5)

        ' Bytes 6 to 9 feed the input selections. Byte 10, right after them, holds packed flags
        ' that are decoded at the end.
        ComboBox_in1.SelectedIndex = read_data(6)
        ComboBox_in2.SelectedIndex = read_data(7)
        ComboBox_in3.SelectedIndex = read_data(8)
        ComboBox_in4.SelectedIndex = read_data(9)

        ComboBox_min1.SelectedIndex = read_data(16)
        ComboBox_min2.SelectedIndex = read_data(17)
        ComboBox_min3.SelectedIndex = read_data(18)
        ComboBox_min4.SelectedIndex = read_data(19)
        ComboBox_min5.SelectedIndex = read_data(20)
        ComboBox_min6.SelectedIndex = read_data(21)

        ComboBox_shutdown1.SelectedIndex = read_data(32)
        ComboBox_shutdown2.SelectedIndex = read_data(33)
        ComboBox_shutdown3.SelectedIndex = read_data(34)
        ComboBox_shutdown4.SelectedIndex = read_data(35)
        ComboBox_shutdown5.SelectedIndex = read_data(36)
        ComboBox_shutdown6.SelectedIndex = read_data(37)

        ' Values are stored in tenths: a byte of 25 shows as 2.5 and a byte of 0 shows as 0.
        TextBox_min1.Text = read_data(22) / 10
        TextBox_min2.Text = read_data(23) / 10
        TextBox_min3.Text = read_data(24) / 10
        TextBox_min4.Text = read_data(25) / 10
        TextBox_min5.Text = read_data(26) / 10
        TextBox_min6.Text = read_data(27) / 10

        ' Each customer text is 32 bytes, each turned into a character with Chr and nothing
        ' trimmed. Every byte, including trailing spaces or zeros, becomes part of the text.
        TextBox_customer1.Text = Chr(read_data(48)) & Chr(read_data(49)) & Chr(read_data(50)) & Chr(read_data(51)) & Chr(read_data(52)) & _
                                 Chr(read_data(53)) & Chr(read_data(54)) & Chr(read_data(55)) & Chr(read_data(56)) & Chr(read_data(57)) & _
                                 Chr(read_data(58)) & Chr(read_data(59)) & Chr(read_data(60)) & Chr(read_data(61)) & Chr(read_data(62)) & _
                                 Chr(read_data(63)) & Chr(read_data(64)) & Chr(read_data(65)) & Chr(read_data(66)) & Chr(read_data(67)) & _
                                 Chr(read_data(68)) & Chr(read_data(69)) & Chr(read_data(70)) & Chr(read_data(71)) & Chr(read_data(72)) & _
                                 Chr(read_data(73)) & Chr(read_data(74)) & Chr(read_data(75)) & Chr(read_data(76)) & Chr(read_data(77)) & _
                                 Chr(read_data(78)) & Chr(read_data(79))

        ' Spans offsets 80 to 111, from the selector 96 and 112 replies.
        TextBox_customer2.Text = Chr(read_data(80)) & Chr(read_data(81)) & Chr(read_data(82)) & Chr(read_data(83)) & Chr(read_data(84)) & _
                         Chr(read_data(85)) & Chr(read_data(86)) & Chr(read_data(87)) & Chr(read_data(88)) & Chr(read_data(89)) & _
                         Chr(read_data(90)) & Chr(read_data(91)) & Chr(read_data(92)) & Chr(read_data(93)) & Chr(read_data(94)) & _
                         Chr(read_data(95)) & Chr(read_data(96)) & Chr(read_data(97)) & Chr(read_data(98)) & Chr(read_data(99)) & _
                         Chr(read_data(100)) & Chr(read_data(101)) & Chr(read_data(102)) & Chr(read_data(103)) & Chr(read_data(104)) & _
                         Chr(read_data(105)) & Chr(read_data(106)) & Chr(read_data(107)) & Chr(read_data(108)) & Chr(read_data(109)) & _
                         Chr(read_data(110)) & Chr(read_data(111))

        ' Spans offsets 112 to 143, from the selector 128 and 144 replies.
        TextBox_customer3.Text = Chr(read_data(112)) & Chr(read_data(113)) & Chr(read_data(114)) & Chr(read_data(115)) & Chr(read_data(116)) & _
                         Chr(read_data(117)) & Chr(read_data(118)) & Chr(read_data(119)) & Chr(read_data(120)) & Chr(read_data(121)) & _
                         Chr(read_data(122)) & Chr(read_data(123)) & Chr(read_data(124)) & Chr(read_data(125)) & Chr(read_data(126)) & _
                         Chr(read_data(127)) & Chr(read_data(128)) & Chr(read_data(129)) & Chr(read_data(130)) & Chr(read_data(131)) & _
                         Chr(read_data(132)) & Chr(read_data(133)) & Chr(read_data(134)) & Chr(read_data(135)) & Chr(read_data(136)) & _
                         Chr(read_data(137)) & Chr(read_data(138)) & Chr(read_data(139)) & Chr(read_data(140)) & Chr(read_data(141)) & _
                         Chr(read_data(142)) & Chr(read_data(143))

        ' Byte 10 is decoded by peeling off 32, 16, 8, 4, 2 and 1 in turn, each subtraction
        ' leaving the remainder for the next test. For example, 37 sets in4 high and leaves 5; in3
        ' and in2 stay low; in1 is set high and leaves 1; CheckBox2 is checked because the 2 is
        ' absent; the remaining 1 checks CheckBox1.
        If read_data(10) > &H1F Then
            read_data(10) = read_data(10) - &H20
            ComboBox_in4_hl.SelectedIndex = 1
        Else
            ComboBox_in4_hl.SelectedIndex = 0
        End If
        If read_data(10) > &HF Then
            read_data(10) = read_data(10) - &H10
            ComboBox_in3_hl.SelectedIndex = 1
        Else
            ComboBox_in3_hl.SelectedIndex = 0
        End If
        If read_data(10) > 7 Then
            read_data(10) = read_data(10) - 8
            ComboBox_in2_hl.SelectedIndex = 1
        Else
            ComboBox_in2_hl.SelectedIndex = 0
        End If
        If read_data(10) > 3 Then
            read_data(10) = read_data(10) - 4
            ComboBox_in1_hl.SelectedIndex = 1
        Else
            ComboBox_in1_hl.SelectedIndex = 0
        End If
        ' The 2 flag works in reverse: when present it clears CheckBox2, when absent it checks it.
        If read_data(10) > 1 Then
            read_data(10) = read_data(10) - 2
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If
        If read_data(10) > 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        ' The success path jumps past every error label to close the port.
        GoTo end_process

' Reached only from the check at the top, before the port is opened, so it leaves without closing
' anything.
error_port_in_use:
        Debug.Print("error4")
        MessageBox.Show("Com port already in use.", " COM Port In Use Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
error_in_DATA_VERIFICATION:
        Debug.Print("error3")
        MessageBox.Show("Invalid Data Error, Please Retry", " Invalid Data Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo end_process

error_in_model_compare:
        Debug.Print("error2")
        MessageBox.Show("Wrong Device Connected, Verify 00-00934-000 is connected", " Wrong Device Connected ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo end_process

' Any timeout and a failed A check both land here, then fall through into end_process.
error_in_A_compare:
        Debug.Print("error1")
        MessageBox.Show("Communication Error, check connections", " Communication Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

end_process:
        ' Every path but the "in use" refusal ends here, so the port is closed and the progress
        ' window hidden whether the read succeeded or not.
        SerialPort1.Close()
        Form2.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the live status block, selector 48 (&H30), which the write and the read-all never use:
    ''' the same port check, handshake and model check as READ ALL, then one request. Bytes 0 to 5 are
    ''' the output currents in tenths of an amp, bytes 6 to 9 the inputs (0 = OFF). MODULESTATUS shows
    ''' them with their total and square sum. Every exit path but the "in use" refusal goes through
    ''' end_process.
    ''' </summary>
    Private Sub READOUTPUTCURRENTONLYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READOUTPUTCURRENTONLYToolStripMenuItem.Click

        Dim byte_in_buffer As Integer
        ' Holds one 16-byte reply at a time. Each reply overwrites the last, so after the request
        ' loop it holds the status block.
        Dim read_data(15) As Byte
        Dim write_data(16) As Byte
        ' Both sums are kept in raw tenths and start at 0, as Visual Basic initializes local
        ' variables.
        Dim total As Integer
        Dim square_sum As Integer

        ' The same refusal as READ ALL: it leaves before the port is opened.
        If SerialPort1.IsOpen Or port_in_use_flag = 1 Then
            GoTo error_port_in_use
        End If

        Form2.WindowState = FormWindowState.Normal
        Form2.Text = "READ"
        Form2.Label1.Text = "READ IN PROCESS"
        Form2.Visible = True
        ' Progress goes from 0 to 30 after the model request, to 60 after the status request, and
        ' then to 100.
        Form2.ProgressBar1.Value = 0

        SerialPort1.BaudRate = 7200
        SerialPort1.PortName = "COM1"
        If COM2ToolStripMenuItem.Checked = True Then
            SerialPort1.PortName = "COM2"
        End If
        SerialPort1.Open()
        SerialPort1.DiscardInBuffer()

        'send S, dump 1 compare of return msg
        Timer1.Interval = 2000
        ' The same handshake as READ ALL: "S" every 100 ms for up to 2000 ms until any byte
        ' arrives.
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            Timer2.Interval = 100
            timer2_flag = 0
            Timer2.Enabled = True
            SerialPort1.Write("S")
            Do
                My.Application.DoEvents()
            Loop Until timer2_flag = 1
            My.Application.DoEvents()
            byte_in_buffer = SerialPort1.BytesToRead
        Loop Until byte_in_buffer > 0 Or timer1_flag = 1

        Timer2.Enabled = False
        Timer1.Enabled = False

        If timer1_flag = 1 Then
            GoTo error_in_A_compare
        End If

        Timer1.Interval = 500
        timer1_flag = 0
        Timer1.Enabled = True
        Timer1.Start()
        Do
            My.Application.DoEvents()
        Loop Until timer1_flag = 1
        Timer1.Enabled = False

        SerialPort1.Read(read_data, 0, 16)
        ' The same all-A test as READ ALL, written as a loop; the first mismatch aborts.
        For i As Integer = 0 To 15
            If read_data(i) <> Asc("A") Then GoTo error_in_A_compare
        Next

        ' The model request (240), then the status request (48). Each reply gets up to 1000 ms for
        ' its first byte and a fixed 500 ms pause for the rest, as in READ ALL.
        For Each selector As Byte In New Byte() {240, 48}
            ' Each pass adds 30, so progress reads 30 on the model pass and 60 on the status pass.
            Form2.ProgressBar1.Value = Form2.ProgressBar1.Value + 30
            SerialPort1.DiscardInBuffer()
            Timer1.Interval = 1000
            timer1_flag = 0
            Timer1.Enabled = True
            For i As Integer = 0 To 13
                write_data(i) = 82
            Next
            write_data(14) = 0
            write_data(15) = selector
            SerialPort1.Write(write_data, 0, 16)

            Do
                My.Application.DoEvents()
                byte_in_buffer = SerialPort1.BytesToRead
            Loop Until byte_in_buffer > 0 Or timer1_flag = 1

            Timer1.Enabled = False

            ' A timeout on either request is reported as a communication error.
            If timer1_flag = 1 Then
                GoTo error_in_A_compare
            End If

            Timer1.Interval = 500
            timer1_flag = 0
            Timer1.Enabled = True
            Timer1.Start()
            Do
                My.Application.DoEvents()
            Loop Until timer1_flag = 1
            Timer1.Enabled = False

            SerialPort1.Read(read_data, 0, 16)

            ' Only the selector 240 reply is checked. The selector 48 reply passes through
            ' unchecked and stays in read_data for display.
            If (selector = 240) And Not ((read_data(0) = 9) And (read_data(1) = 3) And (read_data(2) = 4)) Then
                GoTo error_in_model_compare
            End If
        Next

        Form2.ProgressBar1.Value = 100

        ' The currents are shown in amps, as READ ALL shows the minimum currents. The total and the
        ' square sum are added up in tenths so that they show no rounding error.
        MODULESTATUS.Label_out1.Text = read_data(0) / 10
        MODULESTATUS.Label_out2.Text = read_data(1) / 10
        MODULESTATUS.Label_out3.Text = read_data(2) / 10
        MODULESTATUS.Label_out4.Text = read_data(3) / 10
        MODULESTATUS.Label_out5.Text = read_data(4) / 10
        MODULESTATUS.Label_out6.Text = read_data(5) / 10

        ' Any nonzero input byte shows ON, not only 1.
        MODULESTATUS.Label_in1.Text = If(read_data(6) = 0, "OFF", "ON")
        MODULESTATUS.Label_in2.Text = If(read_data(7) = 0, "OFF", "ON")
        MODULESTATUS.Label_in3.Text = If(read_data(8) = 0, "OFF", "ON")
        MODULESTATUS.Label_in4.Text = If(read_data(9) = 0, "OFF", "ON")

        For i As Integer = 0 To 5
            total = total + read_data(i)
            ' CInt makes the product an Integer; Byte times Byte would stay a Byte and overflow
            ' past 255. For example, currents of 12 and 30 tenths give a total of 42 and a square
            ' sum of 144 + 900 = 1044.
            square_sum = square_sum + CInt(read_data(i)) * read_data(i)
        Next
        ' Dividing back gives amps: a total of 42 shows 4.2, and a square sum of 1044 divided by
        ' 100 shows 10.44, the sum of the squared amps.
        MODULESTATUS.Label_TOTAL.Text = total / 10
        MODULESTATUS.Label_sum.Text = square_sum / 100

        ' Shown before the port closes. On any error path MODULESTATUS is not shown and its labels
        ' are not changed.
        MODULESTATUS.Show()
        GoTo end_process

' Reached only before the port is opened, so it leaves without closing anything.
error_port_in_use:
        MessageBox.Show("Com port already in use.", " COM Port In Use Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub

error_in_model_compare:
        MessageBox.Show("Wrong Device Connected, Verify 00-00934-000 is connected", " Wrong Device Connected ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo end_process

' Any handshake failure or request timeout lands here, then falls through to close the port.
error_in_A_compare:
        MessageBox.Show("Communication Error, check connections", " Communication Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

end_process:
        SerialPort1.Close()
        Form2.Visible = False

    End Sub

End Class
