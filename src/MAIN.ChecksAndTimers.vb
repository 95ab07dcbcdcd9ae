Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    '----- BEGIN lost focus procedures for combo boxes -----

    Private Sub ComboBox_out4_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_out4.LostFocus
        
        ' Runs when Output4 loses focus. An entry that matches no list item becomes OFF (index 0),
        ' and a channel already taken by min4 or shutdown4 is refused.
        ComboBox_out4.DroppedDown = True                            'Drop down list
        ComboBox_out4.DroppedDown = False                           'Hide the list
        ComboBox_out4.Select(0, 0)                                  'No text is selected

        ' SelectedIndex is -1 when the text matches no list item or the box is empty. Setting it
        ' here raises SelectedIndexChanged like any other change.
        If (ComboBox_out4.SelectedIndex = -1) Then                  'Set to OFF when index = -1
            ComboBox_out4.SelectedIndex = 0
        End If

        ' Channels are compared by list position. This works only while the out, min and shutdown
        ' lists give each channel the same index. Index 0 is left out so that several fields can
        ' all be OFF at once.
        If ((ComboBox_out4.SelectedIndex = ComboBox_shutdown4.SelectedIndex) Or (ComboBox_out4.SelectedIndex = ComboBox_min4.SelectedIndex)) And (ComboBox_out4.SelectedIndex > 0) Then
            ' The field is reset before the message box, so it already shows OFF while the dialog
            ' is open.
            ComboBox_out4.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals min4 channel or shutdown4 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same checks as Output4, made against min5 and shutdown5.
    ''' </summary>
    Private Sub ComboBox_out5_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_out5.LostFocus

        ComboBox_out5.DroppedDown = True                            'Drop down list
        ComboBox_out5.DroppedDown = False                           'Hide the list
        ComboBox_out5.Select(0, 0)                                  'No text is selected

        If (ComboBox_out5.SelectedIndex = -1) Then                  'Set to OFF when index = -1
            ComboBox_out5.SelectedIndex = 0
        End If

        If ((ComboBox_out5.SelectedIndex = ComboBox_shutdown5.SelectedIndex) Or (ComboBox_out5.SelectedIndex = ComboBox_min5.SelectedIndex)) And (ComboBox_out5.SelectedIndex > 0) Then
            ComboBox_out5.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals min5 channel or shutdown5 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same checks as Output4, made against min6 and shutdown6.
    ''' </summary>
    Private Sub ComboBox_out6_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_out6.LostFocus

        ComboBox_out6.DroppedDown = True                            'Drop down list
        ComboBox_out6.DroppedDown = False                           'Hide the list
        ComboBox_out6.Select(0, 0)                                  'No text is selected

        If (ComboBox_out6.SelectedIndex = -1) Then                  'Set to OFF when index = -1
            ComboBox_out6.SelectedIndex = 0
        End If

        If ((ComboBox_out6.SelectedIndex = ComboBox_shutdown6.SelectedIndex) Or (ComboBox_out6.SelectedIndex = ComboBox_min6.SelectedIndex)) And (ComboBox_out6.SelectedIndex > 0) Then
            ComboBox_out6.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals min6 channel or shutdown6 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Runs when Shutdown1 loses focus. An unmatched entry becomes OFF, and the channel chosen for
    ''' Output1 is refused.
    ''' </summary>
    Private Sub ComboBox_shutdown1_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown1.LostFocus

        ComboBox_shutdown1.DroppedDown = True                            'Drop down list
        ComboBox_shutdown1.DroppedDown = False                           'Hide the list
        ComboBox_shutdown1.Select(0, 0)                                  'No text is selected

        If (ComboBox_shutdown1.SelectedIndex = -1) Then                  'Set to OFF when index = -1
            ComboBox_shutdown1.SelectedIndex = 0
        End If

        ' Shutdown1 has already been forced to 0 or more above. So an Output1 still at index -1
        ' never matches it.
        If (ComboBox_out1.SelectedIndex = ComboBox_shutdown1.SelectedIndex) And (ComboBox_shutdown1.SelectedIndex > 0) Then
            ComboBox_shutdown1.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output1 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same check as Shutdown1, made against Output2 only.
    ''' </summary>
    Private Sub ComboBox_shutdown2_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown2.LostFocus

        ComboBox_shutdown2.DroppedDown = True                            'Drop down list
        ComboBox_shutdown2.DroppedDown = False                           'Hide the list
        ComboBox_shutdown2.Select(0, 0)                                  'No text is selected

        If (ComboBox_shutdown2.SelectedIndex = -1) Then                  'Set to OFF when index = -1
            ComboBox_shutdown2.SelectedIndex = 0
        End If

        If (ComboBox_out2.SelectedIndex = ComboBox_shutdown2.SelectedIndex) And (ComboBox_shutdown2.SelectedIndex > 0) Then
            ComboBox_shutdown2.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output2 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same check as Shutdown1, made against Output3 only.
    ''' </summary>
    Private Sub ComboBox_shutdown3_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown3.LostFocus

        ComboBox_shutdown3.DroppedDown = True                           'Drop down list
        ComboBox_shutdown3.DroppedDown = False                          'Hide the list
        ComboBox_shutdown3.Select(0, 0)                                 'No text is selected

        If (ComboBox_shutdown3.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_shutdown3.SelectedIndex =0
        End If

        If (ComboBox_out3.SelectedIndex = ComboBox_shutdown3.SelectedIndex) And (ComboBox_shutdown3.SelectedIndex > 0) Then
            ComboBox_shutdown3.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output3 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Only Output4 is compared here. A Shutdown4 equal to min4 is not refused by this handler.
    ''' </summary>
    Private Sub ComboBox_shutdown4_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown4.LostFocus

        ComboBox_shutdown4.DroppedDown = True                           'Drop down list
        ComboBox_shutdown4.DroppedDown = False                          'Hide the list
        ComboBox_shutdown4.Select(0, 0)                                 'No text is selected

        If (ComboBox_shutdown4.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_shutdown4.SelectedIndex = 0
        End If

        If (ComboBox_out4.SelectedIndex = ComboBox_shutdown4.SelectedIndex) And (ComboBox_shutdown4.SelectedIndex > 0) Then
            ComboBox_shutdown4.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output4 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same check as Shutdown1, made against Output5 only; min5 is not compared.
    ''' </summary>
    Private Sub ComboBox_shutdown5_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown5.LostFocus

        ComboBox_shutdown5.DroppedDown = True                           'Drop down list
        ComboBox_shutdown5.DroppedDown = False                          'Hide the list
        ComboBox_shutdown5.Select(0, 0)                                 'No text is selected

        If (ComboBox_shutdown5.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_shutdown5.SelectedIndex = 0
        End If

        If (ComboBox_out5.SelectedIndex = ComboBox_shutdown5.SelectedIndex) And (ComboBox_shutdown5.SelectedIndex > 0) Then
            ComboBox_shutdown5.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output5 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Same check as Shutdown1, made against Output6 only; min6 is not compared.
    ''' </summary>
    Private Sub ComboBox_shutdown6_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_shutdown6.LostFocus

        ComboBox_shutdown6.DroppedDown = True                           'Drop down list
        ComboBox_shutdown6.DroppedDown = False                          'Hide the list
        ComboBox_shutdown6.Select(0, 0)                                 'No text is selected

        If (ComboBox_shutdown6.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_shutdown6.SelectedIndex = 0
        End If

        If (ComboBox_out6.SelectedIndex = ComboBox_shutdown6.SelectedIndex) And (ComboBox_shutdown6.SelectedIndex > 0) Then
            ComboBox_shutdown6.SelectedIndex = 0                        ' Set to 0 if two channel numbers match 
            MessageBox.Show("Selected channel equals Output6 channel ", " Channel Selection Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Input channels are only reset to OFF when unmatched. They are not checked against outputs or
    ''' shutdowns.
    ''' </summary>
    Private Sub ComboBox_in1_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in1.LostFocus
        ComboBox_in1.DroppedDown = True                           'Drop down list
        ComboBox_in1.DroppedDown = False                          'Hide the list
        ComboBox_in1.Select(0, 0)                                 'No text is selected

        If (ComboBox_in1.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_in1.SelectedIndex = 0
        End If
    End Sub
    Private Sub ComboBox_in2_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in2.LostFocus
        ComboBox_in2.DroppedDown = True                           'Drop down list
        ComboBox_in2.DroppedDown = False                          'Hide the list
        ComboBox_in2.Select(0, 0)                                 'No text is selected

        If (ComboBox_in2.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_in2.SelectedIndex = 0
        End If
    End Sub
    Private Sub ComboBox_in3_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in3.LostFocus
        ComboBox_in3.DroppedDown = True                           'Drop down list
        ComboBox_in3.DroppedDown = False                          'Hide the list
        ComboBox_in3.Select(0, 0)                                 'No text is selected

        If (ComboBox_in3.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_in3.SelectedIndex = 0
        End If
    End Sub
    Private Sub ComboBox_in4_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in4.LostFocus
        ComboBox_in4.DroppedDown = True                           'Drop down list
        ComboBox_in4.DroppedDown = False                          'Hide the list
        ComboBox_in4.Select(0, 0)                                 'No text is selected

        If (ComboBox_in4.SelectedIndex = -1) Then                 'Set to OFF when index = -1
            ComboBox_in4.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The _hl boxes are reset the same way: an unmatched entry becomes the first list item.
    ''' </summary>
    Private Sub ComboBox_in1_hl_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in1_hl.LostFocus
        ComboBox_in1_hl.DroppedDown = True                           'Drop down list
        ComboBox_in1_hl.DroppedDown = False                          'Hide the list
        ComboBox_in1_hl.Select(0, 0)                                 'No text is selected

        If (ComboBox_in1_hl.SelectedIndex = -1) Then                 'Set to 0 when index = -1
            ComboBox_in1_hl.SelectedIndex = 0
        End If

    End Sub
    Private Sub ComboBox_in2_hl_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in2_hl.LostFocus
        ComboBox_in2_hl.DroppedDown = True                           'Drop down list
        ComboBox_in2_hl.DroppedDown = False                          'Hide the list
        ComboBox_in2_hl.Select(0, 0)                                 'No text is selected

        If (ComboBox_in2_hl.SelectedIndex = -1) Then                 'Set to 0 when index = -1
            ComboBox_in2_hl.SelectedIndex = 0
        End If

    End Sub
    Private Sub ComboBox_in3_hl_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in3_hl.LostFocus
        ComboBox_in3_hl.DroppedDown = True                           'Drop down list
        ComboBox_in3_hl.DroppedDown = False                          'Hide the list
        ComboBox_in3_hl.Select(0, 0)                                 'No text is selected

        If (ComboBox_in3_hl.SelectedIndex = -1) Then                 'Set to 0 when index = -1
            ComboBox_in3_hl.SelectedIndex = 0
        End If

    End Sub
    Private Sub ComboBox_in4_hl_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_in4_hl.LostFocus
        ComboBox_in4_hl.DroppedDown = True                           'Drop down list
        ComboBox_in4_hl.DroppedDown = False                          'Hide the list
        ComboBox_in4_hl.Select(0, 0)                                 'No text is selected

        If (ComboBox_in4_hl.SelectedIndex = -1) Then                 'Set to 0 when index = -1
            ComboBox_in4_hl.SelectedIndex = 0
        End If
    End Sub


    '----- BEGIN end focus procedures for text boxes -----

    Private Sub TextBox_min1_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min1.LostFocus
        ' Keeps a minimum current of either 0 or 3 to 25.5 amps, rounded to one decimal place. Any
        ' other value becomes 0.
        Dim tempstr As String
        Dim temp_val As Single

        ' Val reads the leading number and ignores the rest, so "12.34A" gives 12.34 and text with
        ' no number gives 0. CInt rounds half to even: 12.34 -> 123.4 -> 123 -> 12.3, but 2.25 ->
        ' 22.5 -> 22 -> 2.2. If ten times the input is outside the Integer range, CInt throws
        ' OverflowException.
        temp_val = CInt(Val(TextBox_min1.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        ' Only values between 0 and 3 give a warning. Negative values and values above 25.5 are
        ' also set to 0, but without any message.
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
        ' Both bounds are inclusive: 3 and 25.5 are kept, while 2.9 and 25.6 become 0. Zero itself
        ' passes through unchanged as 0.
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        ' The cleaned value is written back, so later reads of Text see the rounded number: "7.04"
        ' becomes "7", and "abc" becomes "0".
        TextBox_min1.Text = tempstr
    End Sub
    Private Sub TextBox_min2_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min2.LostFocus
        Dim tempstr As String
        Dim temp_val As Single

        temp_val = CInt(Val(TextBox_min2.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            ' MessageBoxIcon.Information and Asterisk are the same icon value, so this box looks
            ' the same as the one for min1.
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        TextBox_min2.Text = tempstr
    End Sub
    Private Sub TextBox_min3_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min3.LostFocus
        Dim tempstr As String
        Dim temp_val As Single

        temp_val = CInt(Val(TextBox_min3.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        TextBox_min3.Text = tempstr
    End Sub
    Private Sub TextBox_min4_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min4.LostFocus
        Dim tempstr As String
        Dim temp_val As Single

        temp_val = CInt(Val(TextBox_min4.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        TextBox_min4.Text = tempstr
    End Sub
    Private Sub TextBox_min5_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min5.LostFocus
        Dim tempstr As String
        Dim temp_val As Single

        temp_val = CInt(Val(TextBox_min5.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        TextBox_min5.Text = tempstr
    End Sub
    Private Sub TextBox_min6_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_min6.LostFocus
        Dim tempstr As String
        Dim temp_val As Single

        temp_val = CInt(Val(TextBox_min6.Text) * 10) / 10                          'make sure floating point is 1 decimal place
        If temp_val > 0 And temp_val < 3 Then                                           'Create warning message
            MessageBox.Show("Value below 3 Amps. Value set to 0. ", " Value Below 3 Amps ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If temp_val < 3 Or temp_val > 25.5 Then
            temp_val = 0
        End If

        tempstr = CStr(temp_val)
        TextBox_min6.Text = tempstr
    End Sub

    ''' <summary>
    ''' Lines longer than 32 characters are cut to their first 32 after a notice. A line of exactly
    ''' 32 is kept, and an empty box has length 0 and passes.
    ''' </summary>
    Private Sub TextBox_customer1_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_customer1.LostFocus

        Dim tempstrLen As Integer
        Dim tempstr As String

        tempstrLen = Len(TextBox_customer1.Text)
        tempstr = TextBox_customer1.Text

        If tempstrLen > 32 Then
            MessageBox.Show("Customer Line 1 has > 32 Characters", " Characters > 32 ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Len and Substring count UTF-16 code units, so the limit of 32 is in code units, not
            ' visible characters.
            TextBox_customer1.Text = tempstr.Substring(0, 32)
        End If
    End Sub
    Private Sub TextBox_customer2_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_customer2.LostFocus
        Dim tempstrLen As Integer
        Dim tempstr As String

        tempstrLen = Len(TextBox_customer2.Text)
        tempstr = TextBox_customer2.Text

        If tempstrLen > 32 Then
            MessageBox.Show("Customer Line 2 has > 32 Characters", " Characters > 32 ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBox_customer2.Text = tempstr.Substring(0, 32)
        End If
    End Sub
    Private Sub TextBox_customer3_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_customer3.LostFocus
        Dim tempstrLen As Integer
        Dim tempstr As String

        tempstrLen = Len(TextBox_customer3.Text)
        tempstr = TextBox_customer3.Text

        If tempstrLen > 32 Then
            MessageBox.Show("Customer Line 3 has > 32 Characters", " Characters > 32 ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBox_customer3.Text = tempstr.Substring(0, 32)
        End If
    End Sub


    ''' <summary>
    ''' One-shot: the timer disables itself on its first tick, so the flag is raised once each time
    ''' the timer is enabled. Tick runs on the UI thread, so it never runs at the same time as the
    ''' form's other handlers.
    ''' </summary>
    Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        timer1_flag = 1
        Timer1.Enabled = False

    End Sub
    ''' <summary>
    ''' Same one-shot pattern as Timer1, raising timer2_flag.
    ''' </summary>
    Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        timer2_flag = 1
        Timer2.Enabled = False

    End Sub

    '---------------------------------------------------------------------------

End Class
