' Holds the part of the MAIN form that picks between two COM port menu items, loads and stores the
' module settings as a plain text file with one value per line, and checks channel choices when a
' channel combo box loses focus. FILEOPEN reads the file into the combo boxes, text boxes and
' check boxes, while FILESAVE and FILESAVEAS write those same controls back out in the same fixed
' order, so the three handlers must change together. Open and Save both set file_path and
' saveas_flag, and Save As writes only after one of them has done so. The focus checks reset a
' clashing channel to index 0, which the checks treat as free to repeat.
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes COM1 and COM2 act as a pair where checking one unchecks the other. Clicking the item
    ''' that is already checked changes nothing, so one of them stays checked.
    ''' </summary>
    Private Sub COM1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM1ToolStripMenuItem.Click
        If Not COM1ToolStripMenuItem.Checked Then
            COM1ToolStripMenuItem.Checked = True
            COM2ToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the COM1 handler: COM2 becomes the checked item and COM1 is cleared.
    ''' </summary>
    Private Sub COM2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM2ToolStripMenuItem.Click
        If Not COM2ToolStripMenuItem.Checked Then
            COM2ToolStripMenuItem.Checked = True
            COM1ToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Reads a settings file written by FILESAVE or FILESAVEAS, taking 38 lines in a fixed order:
    ''' the model line, six out, four in, six min and six shutdown channel indexes, four high/low
    ''' indexes, six min text values, two check box flags and three customer strings. Each value is
    ''' checked against its range before it reaches a control. A value outside the range leaves that
    ''' control as it was, except the min text boxes, which fall back to 0.
    ''' </summary>
    Public Sub FILEOPENToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILEOPENToolStripMenuItem.Click
        Dim dialog As New System.Windows.Forms.OpenFileDialog()
        Dim myStreamReader As System.IO.StreamReader

        Dim hold As String
        Dim mynum As Integer

        ' Any runtime error from here on jumps to exit_sub, which only closes the reader. The
        ' controls filled before the error keep their loaded values, and the rest keep their old
        ' ones.
        On Error GoTo exit_sub

        dialog.Filter = "ALL FILES (*.*)|*.*|TEXT FILES (*.IPC)|*.IPC"
        ' FilterIndex counts from 1, so 2 makes the *.IPC filter the default.
        dialog.FilterIndex = 2

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            myStreamReader = System.IO.File.OpenText(dialog.FileName)

            hold = myStreamReader.ReadLine()
            ' The first line must be exactly the model string that both save handlers write first.
            ' Anything else is rejected before any control is touched.
            If hold = "00-00934-000" Then
                ' The path and flag are set only for a file with the model line, so Save As never
                ' rewrites a rejected file.
                file_path = dialog.FileName
                Me.Text = "00-00934-000 SEALED MODULE GUI    " & file_path
                saveas_flag = 1

                TextBox_customer1.Text = hold ' by changing customer1 field to model number we have a way of verifing that the ipc file format is correct
                'channel selections
                hold = myStreamReader.ReadLine()
                ' Val reads the leading number and gives 0 for text with none, so "12abc" becomes
                ' 12 and a blank line becomes 0; a fraction is rounded when the Double goes into
                ' the Integer. The check accepts 0 to 160. A saved -1, which is what a combo box
                ' with no selection writes, fails the check and leaves ComboBox_out1 unchanged.
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out1.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out2.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out3.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out4.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out5.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_out6.SelectedIndex = mynum
                End If

                ' The four in channels use the same 0 to 160 range as the out channels.
                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_in1.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_in2.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_in3.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_in4.SelectedIndex = mynum
                End If

                ' The six min channel indexes come next, in the order the save handlers write
                ' them.
                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min1.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min2.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min3.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min4.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min5.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_min6.SelectedIndex = mynum
                End If

                ' The shutdown channel indexes follow the min indexes with the same range check.
                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown1.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown2.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown3.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown4.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown5.SelectedIndex = mynum
                End If


                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 161) Then
                    ComboBox_shutdown6.SelectedIndex = mynum
                End If

                ' in high/ low sceletions
                hold = myStreamReader.ReadLine()
                ' High/low selections accept only 0 or 1. Any other number, including a saved -1,
                ' leaves the combo box as it was.
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 2) Then
                    ComboBox_in1_hl.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 2) Then
                    ComboBox_in2_hl.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 2) Then
                    ComboBox_in3_hl.SelectedIndex = mynum
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold)
                If (mynum > -1) And (mynum < 2) Then
                    ComboBox_in4_hl.SelectedIndex = mynum
                End If

                ' readup the text boxes

                hold = myStreamReader.ReadLine()
                ' Multiplying by 10 before the Integer assignment keeps one decimal place. For
                ' example, "12.34" gives 123.4, which is stored as 123, and hold becomes "12.3".
                ' The check on mynum then allows 0 to 254, that is 0.0 to 25.4, so "30" (300) or
                ' "-1" (-10) puts "0" in the box instead.
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min1.Text = hold
                Else
                    TextBox_min1.Text = 0
                End If

                hold = myStreamReader.ReadLine()
                ' Same one-decimal rounding and 0.0 to 25.4 range as TextBox_min1.
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min2.Text = hold
                Else
                    TextBox_min2.Text = 0
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min3.Text = hold
                Else
                    TextBox_min3.Text = 0
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min4.Text = hold
                Else
                    TextBox_min4.Text = 0
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min5.Text = hold
                Else
                    TextBox_min5.Text = 0
                End If

                hold = myStreamReader.ReadLine()
                mynum = Val(hold) * 10
                hold = mynum / 10
                If (mynum > -1) And (mynum < 255) Then
                    TextBox_min6.Text = hold
                Else
                    TextBox_min6.Text = 0
                End If

                ' here is where the checkboxes should be set to truth settings
                ' true if 1 false otherwise
                hold = myStreamReader.ReadLine()   ' this is monitor 1 functional select readup
                ' Only 0 and 1 are taken as flags: 0 clears the box, 1 sets it, and any other
                ' number leaves it unchanged.
                mynum = Val(hold)
                If (mynum = 0) Then
                    CheckBox1.Checked = False
                Else
                    If (mynum = 1) Then
                        CheckBox1.Checked = True
                    End If

                End If

                hold = myStreamReader.ReadLine()   ' this is monitor 2 functional select readup
                ' Same 0/1 rule for the second check box.
                mynum = Val(hold)
                If (mynum = 0) Then
                    CheckBox2.Checked = False
                Else
                    If (mynum = 1) Then
                        CheckBox2.Checked = True
                    End If

                End If

                ' A customer string is kept only when it is shorter than 32 characters, and a
                ' longer line blanks the field. A line missing at the end of the file has length 0
                ' and also leaves the field empty. This assignment replaces the model string put
                ' into TextBox_customer1 above, so the model stays visible there only when reading
                ' stops early through the error handler.
                hold = myStreamReader.ReadLine()  ' add the customer strings here on settings read up
                mynum = Len(hold)
                If (mynum < 32) Then
                    TextBox_customer1.Text = hold
                Else
                    TextBox_customer1.Text = ""
                End If

                hold = myStreamReader.ReadLine()
                mynum = Len(hold)
                If (mynum < 32) Then
                    TextBox_customer2.Text = hold
                Else
                    TextBox_customer2.Text = ""
                End If

                hold = myStreamReader.ReadLine()
                mynum = Len(hold)
                If (mynum < 32) Then
                    TextBox_customer3.Text = hold
                Else
                    TextBox_customer3.Text = ""
                End If

            Else
                ' A rejected file leaves file_path, saveas_flag and the window title as they were,
                ' so Save As still writes to the previous path.
                MessageBox.Show("Invalid file: contains wrong model", "Invalid file", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' This Close is reached only when no error occurred. The error path closes the reader
            ' at exit_sub.
            myStreamReader.Close()


        End If
        ' Stops here so the normal path does not fall into the error handler below.
        Exit Sub

exit_sub:
        ' myStreamReader is still Nothing if the error came before the file was opened. The check
        ' keeps Close from raising a new error inside the handler.
        If Not myStreamReader Is Nothing Then myStreamReader.Close()

    End Sub

    ''' <summary>
    ''' Always asks for a path, then keeps it in file_path and sets saveas_flag. FILESAVEAS can then
    ''' rewrite the same file without a dialog.
    ''' </summary>
    Public Sub FILESAVEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILESAVEToolStripMenuItem.Click

        Dim dialog As New System.Windows.Forms.SaveFileDialog()
        Dim temp As String

        dialog.Filter = "ALL FILES (*.*)|*.*|TEXT FILES (*.IPC)|*.IPC"
        dialog.FilterIndex = 2

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The path, title and flag are updated before the file is written, which lets
            ' FILESAVEAS reuse this path later.
            file_path = dialog.FileName
            Me.Text = "00-00934-000 SEALED MODULE GUI    " & file_path
            saveas_flag = 1

            ' This StreamWriter constructor creates the file or overwrites it, so every save
            ' rewrites the whole file.
            Dim myStreamWriter As New System.IO.StreamWriter(file_path)
            Try

                ' This must be the first line, because FILEOPEN rejects any file whose first line
                ' differs from this string.
                temp = "00-00934-000" ' model number
                myStreamWriter.WriteLine(temp)
                'channel selections
                temp = ComboBox_out1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_in1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in4.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_min1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_shutdown1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                ' save the high/Low selections
                temp = ComboBox_in1_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in2_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in3_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in4_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                'save the text boxes
                temp = TextBox_min1.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min2.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min3.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min4.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min5.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min6.Text
                myStreamWriter.WriteLine(temp)
                'save the checkbox settings
                If CheckBox1.Checked = False Then
                    temp = "0"
                Else
                    temp = "1"
                End If
                myStreamWriter.WriteLine(temp)

                If CheckBox2.Checked = False Then
                    temp = "0"
                Else
                    temp = "1"
                End If
                myStreamWriter.WriteLine(temp)
                'store the customer descriptors
                temp = TextBox_customer1.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_customer2.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_customer3.Text
                myStreamWriter.WriteLine(temp)


                ' Close flushes the written lines to the file. The Dispose in Finally still runs
                ' if a write throws, so the file is released either way.
                myStreamWriter.Close()
            Finally

                If Not myStreamWriter Is Nothing Then
                    myStreamWriter.Dispose()
                End If

            End Try

        End If
exit_sub:

    End Sub

    ''' <summary>
    ''' Writes the same 38 lines as FILESAVE, in the same order, to the path kept in file_path,
    ''' without showing a dialog. Any change to the file layout has to be made here, in FILESAVE and
    ''' in FILEOPEN alike, or files will load into the wrong controls.
    ''' </summary>
    Public Sub FILESAVEASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILESAVEASToolStripMenuItem.Click
        ' save the current state and just save the state as a decimal format to aid in 
        ' debugging and human legibility
        Dim temp As String
        ' FILESAVE and FILEOPEN set saveas_flag to 1 together with file_path, so this branch
        ' writes to the last path that was saved to or accepted on open.
        If saveas_flag = 1 Then

            ' Overwrites the file at file_path in full, with no prompt.
            Dim myStreamWriter As New System.IO.StreamWriter(file_path)
            Try

                temp = "00-00934-000"
                myStreamWriter.WriteLine(temp)
                'channel selections
                temp = ComboBox_out1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_out6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_in1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in4.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_min1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_min6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                temp = ComboBox_shutdown1.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown2.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown3.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown4.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown5.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_shutdown6.SelectedIndex
                myStreamWriter.WriteLine(temp)

                ' save the high/Low selections
                temp = ComboBox_in1_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in2_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in3_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                temp = ComboBox_in4_hl.SelectedIndex
                myStreamWriter.WriteLine(temp)
                'save the text boxes
                temp = TextBox_min1.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min2.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min3.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min4.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min5.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_min6.Text
                myStreamWriter.WriteLine(temp)
                'save the checkbox settings
                If CheckBox1.Checked = False Then
                    temp = "0"
                Else
                    temp = "1"
                End If
                myStreamWriter.WriteLine(temp)

                If CheckBox2.Checked = False Then
                    temp = "0"
                Else
                    temp = "1"
                End If
                myStreamWriter.WriteLine(temp)
                'store the customer descriptors
                temp = TextBox_customer1.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_customer2.Text
                myStreamWriter.WriteLine(temp)
                temp = TextBox_customer3.Text
                myStreamWriter.WriteLine(temp)


                myStreamWriter.Close()
            Finally

                If Not myStreamWriter Is Nothing Then
                    myStreamWriter.Dispose()
                End If

            End Try

        Else
            ' With no stored path, the message points the user to the Save command, which asks for
            ' one.
            MessageBox.Show("file not selected. Please select Save function", "No file selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Runs when the min1 combo box loses focus. The drop-down is opened and shut at once and the
    ''' text selection is cleared. A missing selection then becomes index 0, so the check below
    ''' compares real indexes rather than -1.
    ''' </summary>
    Private Sub ComboBox_min1_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min1.LostFocus
        ComboBox_min1.DroppedDown = True
        ComboBox_min1.DroppedDown = False
        ComboBox_min1.Select(0, 0)
        If ComboBox_min1.SelectedIndex = -1 Then
            ComboBox_min1.SelectedIndex = 0
        End If

        ' Index 0 is exempt, so any number of combo boxes may share it; otherwise min1 may not
        ' equal out1. For example, with out1 at 5, setting min1 to 5 sends min1 back to 0 before
        ' the error is shown. These checks run only on focus loss, so values set by FILEOPEN are
        ' not checked here.
        If ((ComboBox_out1.SelectedIndex = ComboBox_min1.SelectedIndex) And (ComboBox_min1.SelectedIndex > 0)) Then
            ComboBox_min1.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output1 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as min1, pairing min2 with out2.
    ''' </summary>
    Private Sub ComboBox_min2_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min2.LostFocus
        ComboBox_min2.DroppedDown = True
        ComboBox_min2.DroppedDown = False
        ComboBox_min2.Select(0, 0)
        If ComboBox_min2.SelectedIndex = -1 Then
            ComboBox_min2.SelectedIndex = 0
        End If

        If ((ComboBox_out2.SelectedIndex = ComboBox_min2.SelectedIndex) And (ComboBox_min2.SelectedIndex > 0)) Then
            ComboBox_min2.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output2 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as min1, pairing min3 with out3.
    ''' </summary>
    Private Sub ComboBox_min3_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min3.LostFocus
        ComboBox_min3.DroppedDown = True
        ComboBox_min3.DroppedDown = False
        ComboBox_min3.Select(0, 0)
        If ComboBox_min3.SelectedIndex = -1 Then
            ComboBox_min3.SelectedIndex = 0
        End If

        If ((ComboBox_out3.SelectedIndex = ComboBox_min3.SelectedIndex) And (ComboBox_min3.SelectedIndex > 0)) Then
            ComboBox_min3.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output3 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as min1, pairing min4 with out4.
    ''' </summary>
    Private Sub ComboBox_min4_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min4.LostFocus
        ComboBox_min4.DroppedDown = True
        ComboBox_min4.DroppedDown = False
        ComboBox_min4.Select(0, 0)
        If ComboBox_min4.SelectedIndex = -1 Then
            ComboBox_min4.SelectedIndex = 0
        End If

        If ((ComboBox_out4.SelectedIndex = ComboBox_min4.SelectedIndex) And (ComboBox_min4.SelectedIndex > 0)) Then
            ComboBox_min4.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output4 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as min1, pairing min5 with out5.
    ''' </summary>
    Private Sub ComboBox_min5_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min5.LostFocus
        ComboBox_min5.DroppedDown = True
        ComboBox_min5.DroppedDown = False
        ComboBox_min5.Select(0, 0)
        If ComboBox_min5.SelectedIndex = -1 Then
            ComboBox_min5.SelectedIndex = 0
        End If

        If ((ComboBox_out5.SelectedIndex = ComboBox_min5.SelectedIndex) And (ComboBox_min5.SelectedIndex > 0)) Then
            ComboBox_min5.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output5 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as min1, pairing min6 with out6.
    ''' </summary>
    Private Sub ComboBox_min6_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_min6.LostFocus
        ComboBox_min6.DroppedDown = True
        ComboBox_min6.DroppedDown = False
        ComboBox_min6.Select(0, 0)
        If ComboBox_min6.SelectedIndex = -1 Then
            ComboBox_min6.SelectedIndex = 0
        End If

        If ((ComboBox_out6.SelectedIndex = ComboBox_min6.SelectedIndex) And (ComboBox_min6.SelectedIndex > 0)) Then
            ComboBox_min6.SelectedIndex = 0
            MessageBox.Show("Selected channel equals Output6 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    ''' <summary>
    ''' Runs when out1 loses focus. It applies the same drop-down and empty-selection handling as
    ''' the min boxes, then checks out1 against both shutdown1 and min1; it is not compared with
    ''' boxes of other numbers.
    ''' </summary>
    Private Sub ComboBox_out1_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out1.LostFocus
        ComboBox_out1.DroppedDown = True
        ComboBox_out1.DroppedDown = False
        ComboBox_out1.Select(0, 0)
        If ComboBox_out1.SelectedIndex = -1 Then
            ComboBox_out1.SelectedIndex = 0
        End If

        ' If out1 matches either box, out1 itself is reset to 0, not the other box. For example,
        ' with shutdown1 at 7, setting out1 to 7 sends out1 back to 0, while out1 at 0 never
        ' reports a clash.
        If (((ComboBox_out1.SelectedIndex = ComboBox_shutdown1.SelectedIndex) Or (ComboBox_out1.SelectedIndex = ComboBox_min1.SelectedIndex)) And (ComboBox_out1.SelectedIndex > 0)) Then
            ComboBox_out1.SelectedIndex = 0
            MessageBox.Show("Selected channel equals min1 channel or shutdown1 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Same checks as out1, comparing out2 with shutdown2 and min2.
    ''' </summary>
    Private Sub ComboBox_out2_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out2.LostFocus
        ComboBox_out2.DroppedDown = True
        ComboBox_out2.DroppedDown = False
        ComboBox_out2.Select(0, 0)
        If ComboBox_out2.SelectedIndex = -1 Then
            ComboBox_out2.SelectedIndex = 0
        End If

        If (((ComboBox_out2.SelectedIndex = ComboBox_shutdown2.SelectedIndex) Or (ComboBox_out2.SelectedIndex = ComboBox_min2.SelectedIndex)) And (ComboBox_out2.SelectedIndex > 0)) Then
            ComboBox_out2.SelectedIndex = 0
            MessageBox.Show("Selected channel equals min2 channel or shutdown2 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Same checks as out1, comparing out3 with shutdown3 and min3.
    ''' </summary>
    Private Sub ComboBox_out3_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out3.LostFocus
        ComboBox_out3.DroppedDown = True
        ComboBox_out3.DroppedDown = False
        ComboBox_out3.Select(0, 0)
        If ComboBox_out3.SelectedIndex = -1 Then
            ComboBox_out3.SelectedIndex = 0
        End If

        If (((ComboBox_out3.SelectedIndex = ComboBox_shutdown3.SelectedIndex) Or (ComboBox_out3.SelectedIndex = ComboBox_min3.SelectedIndex)) And (ComboBox_out3.SelectedIndex > 0)) Then
            ComboBox_out3.SelectedIndex = 0
            MessageBox.Show("Selected channel equals min3 channel or shutdown3 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

End Class
