<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MODULESTATUS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MODULESTATUS))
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
        Me.Label_out1 = New System.Windows.Forms.Label
        Me.Label_out2 = New System.Windows.Forms.Label
        Me.Label_out3 = New System.Windows.Forms.Label
        Me.Label_out4 = New System.Windows.Forms.Label
        Me.Label_out5 = New System.Windows.Forms.Label
        Me.Label_out6 = New System.Windows.Forms.Label
        Me.Label_in1 = New System.Windows.Forms.Label
        Me.Label_in2 = New System.Windows.Forms.Label
        Me.Label_in3 = New System.Windows.Forms.Label
        Me.Label_in4 = New System.Windows.Forms.Label
        Me.Label_out1a = New System.Windows.Forms.Label
        Me.Label_out2a = New System.Windows.Forms.Label
        Me.Label_out3a = New System.Windows.Forms.Label
        Me.Label_out4a = New System.Windows.Forms.Label
        Me.Label_out5a = New System.Windows.Forms.Label
        Me.Label_out6a = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_TOTAL = New System.Windows.Forms.Label
        Me.Label_sum = New System.Windows.Forms.Label
        Me.Label_warning = New System.Windows.Forms.Label
        Me.Label_total_warning = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OUTPUT #1 CURRENT ="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "OUTPUT #2 CURRENT ="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "OUTPUT #3 CURRENT ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "OUTPUT #4 CURRENT ="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "OUTPUT #5 CURRENT ="
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "OUTPUT #6 CURRENT ="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(92, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 20)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "INPUT #3 ="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(92, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "INPUT #4 ="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(92, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "INPUT #1 ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(92, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 20)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "INPUT #2 ="
        '
        'Label_out1
        '
        Me.Label_out1.AutoSize = True
        Me.Label_out1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out1.Location = New System.Drawing.Point(176, 24)
        Me.Label_out1.Name = "Label_out1"
        Me.Label_out1.Size = New System.Drawing.Size(16, 20)
        Me.Label_out1.TabIndex = 10
        Me.Label_out1.Text = "0"
        '
        'Label_out2
        '
        Me.Label_out2.AutoSize = True
        Me.Label_out2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out2.Location = New System.Drawing.Point(176, 44)
        Me.Label_out2.Name = "Label_out2"
        Me.Label_out2.Size = New System.Drawing.Size(16, 20)
        Me.Label_out2.TabIndex = 11
        Me.Label_out2.Text = "0"
        '
        'Label_out3
        '
        Me.Label_out3.AutoSize = True
        Me.Label_out3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out3.Location = New System.Drawing.Point(176, 64)
        Me.Label_out3.Name = "Label_out3"
        Me.Label_out3.Size = New System.Drawing.Size(16, 20)
        Me.Label_out3.TabIndex = 12
        Me.Label_out3.Text = "0"
        '
        'Label_out4
        '
        Me.Label_out4.AutoSize = True
        Me.Label_out4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out4.Location = New System.Drawing.Point(176, 84)
        Me.Label_out4.Name = "Label_out4"
        Me.Label_out4.Size = New System.Drawing.Size(16, 20)
        Me.Label_out4.TabIndex = 13
        Me.Label_out4.Text = "0"
        '
        'Label_out5
        '
        Me.Label_out5.AutoSize = True
        Me.Label_out5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out5.Location = New System.Drawing.Point(176, 104)
        Me.Label_out5.Name = "Label_out5"
        Me.Label_out5.Size = New System.Drawing.Size(16, 20)
        Me.Label_out5.TabIndex = 14
        Me.Label_out5.Text = "0"
        '
        'Label_out6
        '
        Me.Label_out6.AutoSize = True
        Me.Label_out6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out6.Location = New System.Drawing.Point(176, 124)
        Me.Label_out6.Name = "Label_out6"
        Me.Label_out6.Size = New System.Drawing.Size(16, 20)
        Me.Label_out6.TabIndex = 15
        Me.Label_out6.Text = "0"
        '
        'Label_in1
        '
        Me.Label_in1.AutoSize = True
        Me.Label_in1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_in1.Location = New System.Drawing.Point(176, 221)
        Me.Label_in1.Name = "Label_in1"
        Me.Label_in1.Size = New System.Drawing.Size(35, 20)
        Me.Label_in1.TabIndex = 16
        Me.Label_in1.Text = "OFF"
        '
        'Label_in2
        '
        Me.Label_in2.AutoSize = True
        Me.Label_in2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_in2.Location = New System.Drawing.Point(176, 241)
        Me.Label_in2.Name = "Label_in2"
        Me.Label_in2.Size = New System.Drawing.Size(35, 20)
        Me.Label_in2.TabIndex = 17
        Me.Label_in2.Text = "OFF"
        '
        'Label_in3
        '
        Me.Label_in3.AutoSize = True
        Me.Label_in3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_in3.Location = New System.Drawing.Point(176, 261)
        Me.Label_in3.Name = "Label_in3"
        Me.Label_in3.Size = New System.Drawing.Size(35, 20)
        Me.Label_in3.TabIndex = 18
        Me.Label_in3.Text = "OFF"
        '
        'Label_in4
        '
        Me.Label_in4.AutoSize = True
        Me.Label_in4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_in4.Location = New System.Drawing.Point(176, 281)
        Me.Label_in4.Name = "Label_in4"
        Me.Label_in4.Size = New System.Drawing.Size(35, 20)
        Me.Label_in4.TabIndex = 19
        Me.Label_in4.Text = "OFF"
        '
        'Label_out1a
        '
        Me.Label_out1a.AutoSize = True
        Me.Label_out1a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out1a.Location = New System.Drawing.Point(223, 24)
        Me.Label_out1a.Name = "Label_out1a"
        Me.Label_out1a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out1a.TabIndex = 20
        Me.Label_out1a.Text = "Amps"
        '
        'Label_out2a
        '
        Me.Label_out2a.AutoSize = True
        Me.Label_out2a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out2a.Location = New System.Drawing.Point(223, 44)
        Me.Label_out2a.Name = "Label_out2a"
        Me.Label_out2a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out2a.TabIndex = 21
        Me.Label_out2a.Text = "Amps"
        '
        'Label_out3a
        '
        Me.Label_out3a.AutoSize = True
        Me.Label_out3a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out3a.Location = New System.Drawing.Point(223, 64)
        Me.Label_out3a.Name = "Label_out3a"
        Me.Label_out3a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out3a.TabIndex = 22
        Me.Label_out3a.Text = "Amps"
        '
        'Label_out4a
        '
        Me.Label_out4a.AutoSize = True
        Me.Label_out4a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out4a.Location = New System.Drawing.Point(223, 84)
        Me.Label_out4a.Name = "Label_out4a"
        Me.Label_out4a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out4a.TabIndex = 23
        Me.Label_out4a.Text = "Amps"
        '
        'Label_out5a
        '
        Me.Label_out5a.AutoSize = True
        Me.Label_out5a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out5a.Location = New System.Drawing.Point(223, 104)
        Me.Label_out5a.Name = "Label_out5a"
        Me.Label_out5a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out5a.TabIndex = 24
        Me.Label_out5a.Text = "Amps"
        '
        'Label_out6a
        '
        Me.Label_out6a.AutoSize = True
        Me.Label_out6a.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_out6a.Location = New System.Drawing.Point(223, 124)
        Me.Label_out6a.Name = "Label_out6a"
        Me.Label_out6a.Size = New System.Drawing.Size(45, 20)
        Me.Label_out6a.TabIndex = 25
        Me.Label_out6a.Text = "Amps"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(36, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 20)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "TOTAL  CURRENT ="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(36, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 20)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = " CURRENT SQUARE SUM ="
        '
        'Label_TOTAL
        '
        Me.Label_TOTAL.AutoSize = True
        Me.Label_TOTAL.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TOTAL.Location = New System.Drawing.Point(176, 153)
        Me.Label_TOTAL.Name = "Label_TOTAL"
        Me.Label_TOTAL.Size = New System.Drawing.Size(16, 20)
        Me.Label_TOTAL.TabIndex = 28
        Me.Label_TOTAL.Text = "0"
        '
        'Label_sum
        '
        Me.Label_sum.AutoSize = True
        Me.Label_sum.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sum.Location = New System.Drawing.Point(223, 184)
        Me.Label_sum.Name = "Label_sum"
        Me.Label_sum.Size = New System.Drawing.Size(16, 20)
        Me.Label_sum.TabIndex = 29
        Me.Label_sum.Text = "0"
        '
        'Label_warning
        '
        Me.Label_warning.AutoSize = True
        Me.Label_warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_warning.Location = New System.Drawing.Point(272, 184)
        Me.Label_warning.Name = "Label_warning"
        Me.Label_warning.Size = New System.Drawing.Size(0, 20)
        Me.Label_warning.TabIndex = 30
        '
        'Label_total_warning
        '
        Me.Label_total_warning.AutoSize = True
        Me.Label_total_warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_total_warning.Location = New System.Drawing.Point(223, 153)
        Me.Label_total_warning.Name = "Label_total_warning"
        Me.Label_total_warning.Size = New System.Drawing.Size(0, 20)
        Me.Label_total_warning.TabIndex = 31
        '
        'MODULESTATUS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(427, 327)
        Me.Controls.Add(Me.Label_total_warning)
        Me.Controls.Add(Me.Label_warning)
        Me.Controls.Add(Me.Label_sum)
        Me.Controls.Add(Me.Label_TOTAL)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label_out6a)
        Me.Controls.Add(Me.Label_out5a)
        Me.Controls.Add(Me.Label_out4a)
        Me.Controls.Add(Me.Label_out3a)
        Me.Controls.Add(Me.Label_out2a)
        Me.Controls.Add(Me.Label_out1a)
        Me.Controls.Add(Me.Label_in4)
        Me.Controls.Add(Me.Label_in3)
        Me.Controls.Add(Me.Label_in2)
        Me.Controls.Add(Me.Label_in1)
        Me.Controls.Add(Me.Label_out6)
        Me.Controls.Add(Me.Label_out5)
        Me.Controls.Add(Me.Label_out4)
        Me.Controls.Add(Me.Label_out3)
        Me.Controls.Add(Me.Label_out2)
        Me.Controls.Add(Me.Label_out1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MODULESTATUS"
        Me.Text = "MODULE STATUS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label_out1 As System.Windows.Forms.Label
    Friend WithEvents Label_out2 As System.Windows.Forms.Label
    Friend WithEvents Label_out3 As System.Windows.Forms.Label
    Friend WithEvents Label_out4 As System.Windows.Forms.Label
    Friend WithEvents Label_out5 As System.Windows.Forms.Label
    Friend WithEvents Label_out6 As System.Windows.Forms.Label
    Friend WithEvents Label_in1 As System.Windows.Forms.Label
    Friend WithEvents Label_in2 As System.Windows.Forms.Label
    Friend WithEvents Label_in3 As System.Windows.Forms.Label
    Friend WithEvents Label_in4 As System.Windows.Forms.Label
    Friend WithEvents Label_out1a As System.Windows.Forms.Label
    Friend WithEvents Label_out2a As System.Windows.Forms.Label
    Friend WithEvents Label_out3a As System.Windows.Forms.Label
    Friend WithEvents Label_out4a As System.Windows.Forms.Label
    Friend WithEvents Label_out5a As System.Windows.Forms.Label
    Friend WithEvents Label_out6a As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_TOTAL As System.Windows.Forms.Label
    Friend WithEvents Label_sum As System.Windows.Forms.Label
    Friend WithEvents Label_warning As System.Windows.Forms.Label
    Friend WithEvents Label_total_warning As System.Windows.Forms.Label
End Class
