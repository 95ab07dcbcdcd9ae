Imports System.IO.Ports
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox_out1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_out2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_out3 = New System.Windows.Forms.ComboBox
        Me.ComboBox_out4 = New System.Windows.Forms.ComboBox
        Me.ComboBox_out5 = New System.Windows.Forms.ComboBox
        Me.ComboBox_out6 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min3 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min4 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min5 = New System.Windows.Forms.ComboBox
        Me.ComboBox_min6 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown3 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown4 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown5 = New System.Windows.Forms.ComboBox
        Me.ComboBox_shutdown6 = New System.Windows.Forms.ComboBox
        Me.ComboBox_in1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_in2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_in3 = New System.Windows.Forms.ComboBox
        Me.ComboBox_in4 = New System.Windows.Forms.ComboBox
        Me.ComboBox_in1_hl = New System.Windows.Forms.ComboBox
        Me.ComboBox_in2_hl = New System.Windows.Forms.ComboBox
        Me.ComboBox_in3_hl = New System.Windows.Forms.ComboBox
        Me.ComboBox_in4_hl = New System.Windows.Forms.ComboBox
        Me.TextBox_min1 = New System.Windows.Forms.TextBox
        Me.TextBox_min2 = New System.Windows.Forms.TextBox
        Me.TextBox_min3 = New System.Windows.Forms.TextBox
        Me.TextBox_min4 = New System.Windows.Forms.TextBox
        Me.TextBox_min5 = New System.Windows.Forms.TextBox
        Me.TextBox_min6 = New System.Windows.Forms.TextBox
        Me.TextBox_customer1 = New System.Windows.Forms.TextBox
        Me.TextBox_customer2 = New System.Windows.Forms.TextBox
        Me.TextBox_customer3 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FILEOPENToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FILESAVEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FILESAVEASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COMMUNICATIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SETPORTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COM1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COM2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WRITETOMODULEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.READALLFROMMODULEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.READOUTPUTCURRENTONLYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OUTPUT 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "OUTPUT 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "OUTPUT 3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "OUTPUT 4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "OUTPUT 5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "OUTPUT 6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(100, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "PMC CHANNEL"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(190, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "MIN CHANNEL"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(280, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "MIN AMPS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 386)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "CUSTOMER INFORMATION"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 265)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "INPUT 1"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 293)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "INPUT 2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 321)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "INPUT 3"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 349)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "INPUT 4"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(190, 238)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "HIGH / LOW"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(100, 238)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "PMC CHANNEL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(360, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "SHUTDOWN CHANNEL"
        '
        'ComboBox_out1
        '
        Me.ComboBox_out1.FormattingEnabled = True
        Me.ComboBox_out1.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out1.Location = New System.Drawing.Point(100, 60)
        Me.ComboBox_out1.Name = "ComboBox_out1"
        Me.ComboBox_out1.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out1.TabIndex = 17
        '
        'ComboBox_min1
        '
        Me.ComboBox_min1.FormattingEnabled = True
        Me.ComboBox_min1.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min1.Location = New System.Drawing.Point(190, 60)
        Me.ComboBox_min1.Name = "ComboBox_min1"
        Me.ComboBox_min1.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min1.TabIndex = 18
        '
        'TextBox_min1
        '
        Me.TextBox_min1.Location = New System.Drawing.Point(280, 60)
        Me.TextBox_min1.Name = "TextBox_min1"
        Me.TextBox_min1.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min1.TabIndex = 19
        '
        'ComboBox_shutdown1
        '
        Me.ComboBox_shutdown1.FormattingEnabled = True
        Me.ComboBox_shutdown1.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown1.Location = New System.Drawing.Point(360, 60)
        Me.ComboBox_shutdown1.Name = "ComboBox_shutdown1"
        Me.ComboBox_shutdown1.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown1.TabIndex = 20
        '
        'ComboBox_out2
        '
        Me.ComboBox_out2.FormattingEnabled = True
        Me.ComboBox_out2.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out2.Location = New System.Drawing.Point(100, 88)
        Me.ComboBox_out2.Name = "ComboBox_out2"
        Me.ComboBox_out2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out2.TabIndex = 21
        '
        'ComboBox_min2
        '
        Me.ComboBox_min2.FormattingEnabled = True
        Me.ComboBox_min2.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min2.Location = New System.Drawing.Point(190, 88)
        Me.ComboBox_min2.Name = "ComboBox_min2"
        Me.ComboBox_min2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min2.TabIndex = 22
        '
        'TextBox_min2
        '
        Me.TextBox_min2.Location = New System.Drawing.Point(280, 88)
        Me.TextBox_min2.Name = "TextBox_min2"
        Me.TextBox_min2.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min2.TabIndex = 23
        '
        'ComboBox_shutdown2
        '
        Me.ComboBox_shutdown2.FormattingEnabled = True
        Me.ComboBox_shutdown2.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown2.Location = New System.Drawing.Point(360, 88)
        Me.ComboBox_shutdown2.Name = "ComboBox_shutdown2"
        Me.ComboBox_shutdown2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown2.TabIndex = 24
        '
        'ComboBox_out3
        '
        Me.ComboBox_out3.FormattingEnabled = True
        Me.ComboBox_out3.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out3.Location = New System.Drawing.Point(100, 116)
        Me.ComboBox_out3.Name = "ComboBox_out3"
        Me.ComboBox_out3.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out3.TabIndex = 25
        '
        'ComboBox_min3
        '
        Me.ComboBox_min3.FormattingEnabled = True
        Me.ComboBox_min3.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min3.Location = New System.Drawing.Point(190, 116)
        Me.ComboBox_min3.Name = "ComboBox_min3"
        Me.ComboBox_min3.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min3.TabIndex = 26
        '
        'TextBox_min3
        '
        Me.TextBox_min3.Location = New System.Drawing.Point(280, 116)
        Me.TextBox_min3.Name = "TextBox_min3"
        Me.TextBox_min3.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min3.TabIndex = 27
        '
        'ComboBox_shutdown3
        '
        Me.ComboBox_shutdown3.FormattingEnabled = True
        Me.ComboBox_shutdown3.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown3.Location = New System.Drawing.Point(360, 116)
        Me.ComboBox_shutdown3.Name = "ComboBox_shutdown3"
        Me.ComboBox_shutdown3.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown3.TabIndex = 28
        '
        'ComboBox_out4
        '
        Me.ComboBox_out4.FormattingEnabled = True
        Me.ComboBox_out4.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out4.Location = New System.Drawing.Point(100, 144)
        Me.ComboBox_out4.Name = "ComboBox_out4"
        Me.ComboBox_out4.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out4.TabIndex = 29
        '
        'ComboBox_min4
        '
        Me.ComboBox_min4.FormattingEnabled = True
        Me.ComboBox_min4.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min4.Location = New System.Drawing.Point(190, 144)
        Me.ComboBox_min4.Name = "ComboBox_min4"
        Me.ComboBox_min4.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min4.TabIndex = 30
        '
        'TextBox_min4
        '
        Me.TextBox_min4.Location = New System.Drawing.Point(280, 144)
        Me.TextBox_min4.Name = "TextBox_min4"
        Me.TextBox_min4.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min4.TabIndex = 31
        '
        'ComboBox_shutdown4
        '
        Me.ComboBox_shutdown4.FormattingEnabled = True
        Me.ComboBox_shutdown4.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown4.Location = New System.Drawing.Point(360, 144)
        Me.ComboBox_shutdown4.Name = "ComboBox_shutdown4"
        Me.ComboBox_shutdown4.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown4.TabIndex = 32
        '
        'ComboBox_out5
        '
        Me.ComboBox_out5.FormattingEnabled = True
        Me.ComboBox_out5.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out5.Location = New System.Drawing.Point(100, 172)
        Me.ComboBox_out5.Name = "ComboBox_out5"
        Me.ComboBox_out5.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out5.TabIndex = 33
        '
        'ComboBox_min5
        '
        Me.ComboBox_min5.FormattingEnabled = True
        Me.ComboBox_min5.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min5.Location = New System.Drawing.Point(190, 172)
        Me.ComboBox_min5.Name = "ComboBox_min5"
        Me.ComboBox_min5.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min5.TabIndex = 34
        '
        'TextBox_min5
        '
        Me.TextBox_min5.Location = New System.Drawing.Point(280, 172)
        Me.TextBox_min5.Name = "TextBox_min5"
        Me.TextBox_min5.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min5.TabIndex = 35
        '
        'ComboBox_shutdown5
        '
        Me.ComboBox_shutdown5.FormattingEnabled = True
        Me.ComboBox_shutdown5.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown5.Location = New System.Drawing.Point(360, 172)
        Me.ComboBox_shutdown5.Name = "ComboBox_shutdown5"
        Me.ComboBox_shutdown5.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown5.TabIndex = 36
        '
        'ComboBox_out6
        '
        Me.ComboBox_out6.FormattingEnabled = True
        Me.ComboBox_out6.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_out6.Location = New System.Drawing.Point(100, 200)
        Me.ComboBox_out6.Name = "ComboBox_out6"
        Me.ComboBox_out6.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_out6.TabIndex = 37
        '
        'ComboBox_min6
        '
        Me.ComboBox_min6.FormattingEnabled = True
        Me.ComboBox_min6.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_min6.Location = New System.Drawing.Point(190, 200)
        Me.ComboBox_min6.Name = "ComboBox_min6"
        Me.ComboBox_min6.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_min6.TabIndex = 38
        '
        'TextBox_min6
        '
        Me.TextBox_min6.Location = New System.Drawing.Point(280, 200)
        Me.TextBox_min6.Name = "TextBox_min6"
        Me.TextBox_min6.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_min6.TabIndex = 39
        '
        'ComboBox_shutdown6
        '
        Me.ComboBox_shutdown6.FormattingEnabled = True
        Me.ComboBox_shutdown6.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_shutdown6.Location = New System.Drawing.Point(360, 200)
        Me.ComboBox_shutdown6.Name = "ComboBox_shutdown6"
        Me.ComboBox_shutdown6.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_shutdown6.TabIndex = 40
        '
        'ComboBox_in1
        '
        Me.ComboBox_in1.FormattingEnabled = True
        Me.ComboBox_in1.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_in1.Location = New System.Drawing.Point(100, 262)
        Me.ComboBox_in1.Name = "ComboBox_in1"
        Me.ComboBox_in1.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in1.TabIndex = 41
        '
        'ComboBox_in1_hl
        '
        Me.ComboBox_in1_hl.FormattingEnabled = True
        Me.ComboBox_in1_hl.Items.AddRange(New Object() {"HIGH", "LOW"})
        Me.ComboBox_in1_hl.Location = New System.Drawing.Point(190, 262)
        Me.ComboBox_in1_hl.Name = "ComboBox_in1_hl"
        Me.ComboBox_in1_hl.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in1_hl.TabIndex = 42
        '
        'ComboBox_in2
        '
        Me.ComboBox_in2.FormattingEnabled = True
        Me.ComboBox_in2.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_in2.Location = New System.Drawing.Point(100, 290)
        Me.ComboBox_in2.Name = "ComboBox_in2"
        Me.ComboBox_in2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in2.TabIndex = 43
        '
        'ComboBox_in2_hl
        '
        Me.ComboBox_in2_hl.FormattingEnabled = True
        Me.ComboBox_in2_hl.Items.AddRange(New Object() {"HIGH", "LOW"})
        Me.ComboBox_in2_hl.Location = New System.Drawing.Point(190, 290)
        Me.ComboBox_in2_hl.Name = "ComboBox_in2_hl"
        Me.ComboBox_in2_hl.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in2_hl.TabIndex = 44
        '
        'ComboBox_in3
        '
        Me.ComboBox_in3.FormattingEnabled = True
        Me.ComboBox_in3.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_in3.Location = New System.Drawing.Point(100, 318)
        Me.ComboBox_in3.Name = "ComboBox_in3"
        Me.ComboBox_in3.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in3.TabIndex = 45
        '
        'ComboBox_in3_hl
        '
        Me.ComboBox_in3_hl.FormattingEnabled = True
        Me.ComboBox_in3_hl.Items.AddRange(New Object() {"HIGH", "LOW"})
        Me.ComboBox_in3_hl.Location = New System.Drawing.Point(190, 318)
        Me.ComboBox_in3_hl.Name = "ComboBox_in3_hl"
        Me.ComboBox_in3_hl.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in3_hl.TabIndex = 46
        '
        'ComboBox_in4
        '
        Me.ComboBox_in4.FormattingEnabled = True
        Me.ComboBox_in4.Items.AddRange(New Object() {"OFF", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160"})
        Me.ComboBox_in4.Location = New System.Drawing.Point(100, 346)
        Me.ComboBox_in4.Name = "ComboBox_in4"
        Me.ComboBox_in4.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in4.TabIndex = 47
        '
        'ComboBox_in4_hl
        '
        Me.ComboBox_in4_hl.FormattingEnabled = True
        Me.ComboBox_in4_hl.Items.AddRange(New Object() {"HIGH", "LOW"})
        Me.ComboBox_in4_hl.Location = New System.Drawing.Point(190, 346)
        Me.ComboBox_in4_hl.Name = "ComboBox_in4_hl"
        Me.ComboBox_in4_hl.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox_in4_hl.TabIndex = 48
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Location = New System.Drawing.Point(450, 62)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox1.TabIndex = 49
        Me.CheckBox1.Text = "HIGH CURRENT OUTPUT 1"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Location = New System.Drawing.Point(450, 264)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox2.TabIndex = 50
        Me.CheckBox2.Text = "INPUT LED SWITCH"
        '
        'TextBox_customer1
        '
        Me.TextBox_customer1.Location = New System.Drawing.Point(12, 404)
        Me.TextBox_customer1.Name = "TextBox_customer1"
        Me.TextBox_customer1.Size = New System.Drawing.Size(300, 20)
        Me.TextBox_customer1.TabIndex = 51
        '
        'TextBox_customer2
        '
        Me.TextBox_customer2.Location = New System.Drawing.Point(12, 430)
        Me.TextBox_customer2.Name = "TextBox_customer2"
        Me.TextBox_customer2.Size = New System.Drawing.Size(300, 20)
        Me.TextBox_customer2.TabIndex = 52
        '
        'TextBox_customer3
        '
        Me.TextBox_customer3.Location = New System.Drawing.Point(12, 456)
        Me.TextBox_customer3.Name = "TextBox_customer3"
        Me.TextBox_customer3.Size = New System.Drawing.Size(300, 20)
        Me.TextBox_customer3.TabIndex = 53
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 7200
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.COMMUNICATIONToolStripMenuItem, Me.ABOUTToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(640, 24)
        Me.MenuStrip1.TabIndex = 54
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEOPENToolStripMenuItem, Me.FILESAVEToolStripMenuItem, Me.FILESAVEASToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'FILEOPENToolStripMenuItem
        '
        Me.FILEOPENToolStripMenuItem.Name = "FILEOPENToolStripMenuItem"
        Me.FILEOPENToolStripMenuItem.Text = "OPEN"
        '
        'FILESAVEToolStripMenuItem
        '
        Me.FILESAVEToolStripMenuItem.Name = "FILESAVEToolStripMenuItem"
        Me.FILESAVEToolStripMenuItem.Text = "SAVE"
        '
        'FILESAVEASToolStripMenuItem
        '
        Me.FILESAVEASToolStripMenuItem.Name = "FILESAVEASToolStripMenuItem"
        Me.FILESAVEASToolStripMenuItem.Text = "SAVE AS"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "PRINT"
        '
        'COMMUNICATIONToolStripMenuItem
        '
        Me.COMMUNICATIONToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SETPORTToolStripMenuItem, Me.WRITETOMODULEToolStripMenuItem, Me.READALLFROMMODULEToolStripMenuItem, Me.READOUTPUTCURRENTONLYToolStripMenuItem})
        Me.COMMUNICATIONToolStripMenuItem.Name = "COMMUNICATIONToolStripMenuItem"
        Me.COMMUNICATIONToolStripMenuItem.Text = "COMMUNICATION"
        '
        'SETPORTToolStripMenuItem
        '
        Me.SETPORTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COM1ToolStripMenuItem, Me.COM2ToolStripMenuItem})
        Me.SETPORTToolStripMenuItem.Name = "SETPORTToolStripMenuItem"
        Me.SETPORTToolStripMenuItem.Text = "SET PORT"
        '
        'COM1ToolStripMenuItem
        '
        Me.COM1ToolStripMenuItem.Checked = True
        Me.COM1ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.COM1ToolStripMenuItem.Name = "COM1ToolStripMenuItem"
        Me.COM1ToolStripMenuItem.Text = "COM1"
        '
        'COM2ToolStripMenuItem
        '
        Me.COM2ToolStripMenuItem.Name = "COM2ToolStripMenuItem"
        Me.COM2ToolStripMenuItem.Text = "COM2"
        '
        'WRITETOMODULEToolStripMenuItem
        '
        Me.WRITETOMODULEToolStripMenuItem.Name = "WRITETOMODULEToolStripMenuItem"
        Me.WRITETOMODULEToolStripMenuItem.Text = "WRITE TO MODULE"
        '
        'READALLFROMMODULEToolStripMenuItem
        '
        Me.READALLFROMMODULEToolStripMenuItem.Name = "READALLFROMMODULEToolStripMenuItem"
        Me.READALLFROMMODULEToolStripMenuItem.Text = "READ ALL FROM MODULE"
        '
        'READOUTPUTCURRENTONLYToolStripMenuItem
        '
        Me.READOUTPUTCURRENTONLYToolStripMenuItem.Name = "READOUTPUTCURRENTONLYToolStripMenuItem"
        Me.READOUTPUTCURRENTONLYToolStripMenuItem.Text = "READ OUTPUT CURRENT ONLY"
        '
        'ABOUTToolStripMenuItem
        '
        Me.ABOUTToolStripMenuItem.Name = "ABOUTToolStripMenuItem"
        Me.ABOUTToolStripMenuItem.Text = "ABOUT"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "00-00934-000"
        '
        'MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 490)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TextBox_customer3)
        Me.Controls.Add(Me.TextBox_customer2)
        Me.Controls.Add(Me.TextBox_customer1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ComboBox_in4_hl)
        Me.Controls.Add(Me.ComboBox_in4)
        Me.Controls.Add(Me.ComboBox_in3_hl)
        Me.Controls.Add(Me.ComboBox_in3)
        Me.Controls.Add(Me.ComboBox_in2_hl)
        Me.Controls.Add(Me.ComboBox_in2)
        Me.Controls.Add(Me.ComboBox_in1_hl)
        Me.Controls.Add(Me.ComboBox_in1)
        Me.Controls.Add(Me.ComboBox_shutdown6)
        Me.Controls.Add(Me.TextBox_min6)
        Me.Controls.Add(Me.ComboBox_min6)
        Me.Controls.Add(Me.ComboBox_out6)
        Me.Controls.Add(Me.ComboBox_shutdown5)
        Me.Controls.Add(Me.TextBox_min5)
        Me.Controls.Add(Me.ComboBox_min5)
        Me.Controls.Add(Me.ComboBox_out5)
        Me.Controls.Add(Me.ComboBox_shutdown4)
        Me.Controls.Add(Me.TextBox_min4)
        Me.Controls.Add(Me.ComboBox_min4)
        Me.Controls.Add(Me.ComboBox_out4)
        Me.Controls.Add(Me.ComboBox_shutdown3)
        Me.Controls.Add(Me.TextBox_min3)
        Me.Controls.Add(Me.ComboBox_min3)
        Me.Controls.Add(Me.ComboBox_out3)
        Me.Controls.Add(Me.ComboBox_shutdown2)
        Me.Controls.Add(Me.TextBox_min2)
        Me.Controls.Add(Me.ComboBox_min2)
        Me.Controls.Add(Me.ComboBox_out2)
        Me.Controls.Add(Me.ComboBox_shutdown1)
        Me.Controls.Add(Me.TextBox_min1)
        Me.Controls.Add(Me.ComboBox_min1)
        Me.Controls.Add(Me.ComboBox_out1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MAIN"
        Me.Text = "00-00934-000 SEALED MODULE GUI"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
