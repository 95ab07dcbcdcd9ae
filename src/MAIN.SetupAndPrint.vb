' Sets up the main configuration form and prints its settings. The constructor builds the designer
' controls, gives each combo box a starting selection, clears the save-as and port-in-use flags
' and attaches hover help to the inputs. The Print menu asks for a printer and hands
' PrintDocument1 to it, and the framework then raises PrintPage, which reads the current control
' texts into one monospaced page. CheckBox1 keeps high_current_flag in step with its checked
' state. The public datatowrite buffer is declared here, but no code in this file reads or writes
' it.
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An upper bound of 50 gives 51 bytes, at indexes 0 through 50.
    ''' </summary>
    Public datatowrite(50) As Byte

    Public Sub New()

        MyBase.New() 'This call is required by the Windows Form Designer.

        InitializeComponent()

        'Setup the all combobox
        Me.ComboBox_min1.SelectedIndex = 0
        ' Setting SelectedIndex throws if the index is not below the item count, so these lines
        ' must follow InitializeComponent, which fills the lists. Index 0 is the first entry of
        ' each list.
        Me.ComboBox_min2.SelectedIndex = 0
        Me.ComboBox_min3.SelectedIndex = 0
        Me.ComboBox_min4.SelectedIndex = 0
        Me.ComboBox_min5.SelectedIndex = 0
        Me.ComboBox_min6.SelectedIndex = 0

        Me.ComboBox_shutdown1.SelectedIndex = 0
        Me.ComboBox_shutdown2.SelectedIndex = 0
        Me.ComboBox_shutdown3.SelectedIndex = 0
        Me.ComboBox_shutdown4.SelectedIndex = 0
        Me.ComboBox_shutdown5.SelectedIndex = 0
        Me.ComboBox_shutdown6.SelectedIndex = 0

        ' Each channel box starts on its own index: outputs 1 to 6 on indexes 1 to 6 and inputs 1
        ' to 4 on indexes 7 to 10. No two of them default to the same entry, while the min and
        ' shutdown boxes above all share index 0.
        Me.ComboBox_out1.SelectedIndex = 1
        Me.ComboBox_out2.SelectedIndex = 2
        Me.ComboBox_out3.SelectedIndex = 3
        Me.ComboBox_out4.SelectedIndex = 4
        Me.ComboBox_out5.SelectedIndex = 5
        Me.ComboBox_out6.SelectedIndex = 6

        Me.ComboBox_in1.SelectedIndex = 7
        Me.ComboBox_in2.SelectedIndex = 8
        Me.ComboBox_in3.SelectedIndex = 9
        Me.ComboBox_in4.SelectedIndex = 10

        ' All four high/low choices start on their first entry.
        Me.ComboBox_in1_hl.SelectedIndex = 0
        Me.ComboBox_in2_hl.SelectedIndex = 0
        Me.ComboBox_in3_hl.SelectedIndex = 0
        Me.ComboBox_in4_hl.SelectedIndex = 0

        ' Both flags start at 0 for every new form.
        saveas_flag = 0
        port_in_use_flag = 0

        ' One ToolTip serves every control below. Delays are in milliseconds: a tip appears after
        ' 1 s of hovering, stays 5 s, and moving to another control reshows after 0.5 s.
        Dim tooltip1 As ToolTip = New ToolTip()
        tooltip1.AutoPopDelay = 5000
        tooltip1.InitialDelay = 1000
        tooltip1.ReshowDelay = 500

        tooltip1.SetToolTip(Me.CheckBox1, "Check box for High Current for Output1.")
        tooltip1.SetToolTip(Me.CheckBox2, "Selection of input led switch.")
        tooltip1.SetToolTip(Me.ComboBox_out1, "Select PMC channel to turn on output1.")
        tooltip1.SetToolTip(Me.ComboBox_out2, "Select PMC channel to turn on output2.")
        tooltip1.SetToolTip(Me.ComboBox_out3, "Select PMC channel to turn on output3.")
        tooltip1.SetToolTip(Me.ComboBox_out4, "Select PMC channel to turn on output4.")
        tooltip1.SetToolTip(Me.ComboBox_out5, "Select PMC channel to turn on output5.")
        tooltip1.SetToolTip(Me.ComboBox_out6, "Select PMC channel to turn on output6.")
        tooltip1.SetToolTip(Me.ComboBox_min1, "Select PMC channel to turn on when output1 current below minimum setting.")
        tooltip1.SetToolTip(Me.ComboBox_min2, "Select PMC channel to turn on when output2 current below minimum setting.")
        tooltip1.SetToolTip(Me.ComboBox_min3, "Select PMC channel to turn on when output3 current below minimum setting.")
        tooltip1.SetToolTip(Me.ComboBox_min4, "Select PMC channel to turn on when output4 current below minimum setting.")
        tooltip1.SetToolTip(Me.ComboBox_min5, "Select PMC channel to turn on when output5 current below minimum setting.")
        tooltip1.SetToolTip(Me.ComboBox_min6, "Select PMC channel to turn on when output6 current below minimum setting.")

        tooltip1.SetToolTip(Me.ComboBox_shutdown1, "Select PMC channel to turn on when output1 is shutdown from overcurrent")
        tooltip1.SetToolTip(Me.ComboBox_shutdown2, "Select PMC channel to turn on when output2 is shutdown from overcurrent")
        tooltip1.SetToolTip(Me.ComboBox_shutdown3, "Select PMC channel to turn on when output3 is shutdown from overcurrent")
        tooltip1.SetToolTip(Me.ComboBox_shutdown4, "Select PMC channel to turn on when output4 is shutdown from overcurrent")
        tooltip1.SetToolTip(Me.ComboBox_shutdown5, "Select PMC channel to turn on when output5 is shutdown from overcurrent")
        tooltip1.SetToolTip(Me.ComboBox_shutdown6, "Select PMC channel to turn on when output6 is shutdown from overcurrent")

        tooltip1.SetToolTip(Me.ComboBox_in1, "Select PMC channel to turn on when input1 is present.")
        tooltip1.SetToolTip(Me.ComboBox_in2, "Select PMC channel to turn on when input2 is present.")
        tooltip1.SetToolTip(Me.ComboBox_in3, "Select PMC channel to turn on when input3 is present.")
        tooltip1.SetToolTip(Me.ComboBox_in4, "Select PMC channel to turn on when input4 is present.")
        tooltip1.SetToolTip(Me.ComboBox_in1_hl, "Select Input 1 as High side(Battery input) or Low side (Ground input).")
        tooltip1.SetToolTip(Me.ComboBox_in2_hl, "Select Input 2 as High side(Battery input) or Low side (Ground input).")
        tooltip1.SetToolTip(Me.ComboBox_in3_hl, "Select Input 3 as High side(Battery input) or Low side (Ground input).")
        tooltip1.SetToolTip(Me.ComboBox_in4_hl, "Select Input 4 as High side(Battery input) or Low side (Ground input).")

        tooltip1.SetToolTip(Me.TextBox_min1, "Enter minimum current for Output1.")
        tooltip1.SetToolTip(Me.TextBox_min2, "Enter minimum current for Output2.")
        tooltip1.SetToolTip(Me.TextBox_min3, "Enter minimum current for Output3.")
        tooltip1.SetToolTip(Me.TextBox_min4, "Enter minimum current for Output4.")
        tooltip1.SetToolTip(Me.TextBox_min5, "Enter minimum current for Output5.")
        tooltip1.SetToolTip(Me.TextBox_min6, "Enter minimum current for Output6.")
        ' The three customer lines share the same tip text.
        tooltip1.SetToolTip(Me.TextBox_customer1, "Enter Customer Information to be stored in the Sealed Module.")
        tooltip1.SetToolTip(Me.TextBox_customer2, "Enter Customer Information to be stored in the Sealed Module.")
        tooltip1.SetToolTip(Me.TextBox_customer3, "Enter Customer Information to be stored in the Sealed Module.")
    End Sub

#Region "Menu"

    Private Sub ABOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABOUTToolStripMenuItem.Click
    ' The title and revision text are fixed strings, shown with a single OK button.
    MessageBox.Show("REVISION 1.0", "ABOUT", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Asks for the printer, then prints the current settings through PrintDocument1.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Attaching the document lets the printer and settings chosen in the dialog apply to
        ' PrintDocument1. Cancel or closing the dialog prints nothing.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Print raises PrintPage, which builds and draws the text.
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the settings as text, each value as the form shows it: the file, a line per output
    ''' and per input, the two check boxes and the three customer lines.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim page As String
        ' A fixed-width font keeps the PadRight columns lined up on paper.
        Dim pagefont As New Font("Courier New", 10)

        page = "00-00934-000 SEALED MODULE GUI" & vbCrLf
        ' The file line appears only when file_path is non-empty, so an unsaved form prints
        ' straight to the blank line.
        If file_path <> "" Then page = page & "FILE: " & file_path & vbCrLf
        page = page & vbCrLf
        ' Header spacing matches the row padding. Each row label is 9 characters, channel is
        ' padded to 9, and min current and min channel to 13 each. For example, a 3-character
        ' channel text gets 6 spaces after it. PadRight leaves longer text unchanged, so an
        ' over-long value pushes the later columns right.
        page = page & "         CHANNEL  MIN CURRENT  MIN CHANNEL  SHUTDOWN CHANNEL" & vbCrLf
        page = page & "OUTPUT 1 " & ComboBox_out1.Text.PadRight(9) & TextBox_min1.Text.PadRight(13) & ComboBox_min1.Text.PadRight(13) & ComboBox_shutdown1.Text & vbCrLf
        page = page & "OUTPUT 2 " & ComboBox_out2.Text.PadRight(9) & TextBox_min2.Text.PadRight(13) & ComboBox_min2.Text.PadRight(13) & ComboBox_shutdown2.Text & vbCrLf
        page = page & "OUTPUT 3 " & ComboBox_out3.Text.PadRight(9) & TextBox_min3.Text.PadRight(13) & ComboBox_min3.Text.PadRight(13) & ComboBox_shutdown3.Text & vbCrLf
        page = page & "OUTPUT 4 " & ComboBox_out4.Text.PadRight(9) & TextBox_min4.Text.PadRight(13) & ComboBox_min4.Text.PadRight(13) & ComboBox_shutdown4.Text & vbCrLf
        page = page & "OUTPUT 5 " & ComboBox_out5.Text.PadRight(9) & TextBox_min5.Text.PadRight(13) & ComboBox_min5.Text.PadRight(13) & ComboBox_shutdown5.Text & vbCrLf
        page = page & "OUTPUT 6 " & ComboBox_out6.Text.PadRight(9) & TextBox_min6.Text.PadRight(13) & ComboBox_min6.Text.PadRight(13) & ComboBox_shutdown6.Text & vbCrLf
        page = page & vbCrLf
        ' "INPUT 1  " uses two trailing spaces to reach the same 9-character label width as the
        ' output rows, keeping the channel column under its header.
        page = page & "         CHANNEL  HIGH/LOW" & vbCrLf
        page = page & "INPUT 1  " & ComboBox_in1.Text.PadRight(9) & ComboBox_in1_hl.Text & vbCrLf
        page = page & "INPUT 2  " & ComboBox_in2.Text.PadRight(9) & ComboBox_in2_hl.Text & vbCrLf
        page = page & "INPUT 3  " & ComboBox_in3.Text.PadRight(9) & ComboBox_in3_hl.Text & vbCrLf
        page = page & "INPUT 4  " & ComboBox_in4.Text.PadRight(9) & ComboBox_in4_hl.Text & vbCrLf
        page = page & vbCrLf
        ' The label comes from each check box's own Text, so renaming the control caption changes
        ' the printout.
        page = page & CheckBox1.Text & ": " & If(CheckBox1.Checked, "CHECKED", "NOT CHECKED") & vbCrLf
        page = page & CheckBox2.Text & ": " & If(CheckBox2.Checked, "CHECKED", "NOT CHECKED") & vbCrLf
        page = page & vbCrLf
        page = page & "CUSTOMER LINE 1: " & TextBox_customer1.Text & vbCrLf
        page = page & "CUSTOMER LINE 2: " & TextBox_customer2.Text & vbCrLf
        page = page & "CUSTOMER LINE 3: " & TextBox_customer3.Text & vbCrLf

        ' The whole page is drawn in one call from the margin's top-left corner. HasMorePages is
        ' never set, so the job always has one page and nothing carries text onto a second sheet.
        e.Graphics.DrawString(page, pagefont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        ' The font created above is released after drawing, while Brushes.Black is a shared system
        ' brush and is left alone.
        pagefont.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' high_current_flag mirrors CheckBox1, which the tooltip names as the high current choice for
    ''' Output1. It is 1 when checked and 0 when not. The two tests cover both states, so
    ''' high_current_flag is always 0 or 1 after any change.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If (Me.CheckBox1.Checked = True) Then
            high_current_flag = 1
        End If
        If (Me.CheckBox1.Checked = False) Then
            high_current_flag = 0
        End If
    End Sub
End Class
