' Declares a Windows Forms window: its controls, a serial port, two timers, file and print
' dialogs, a print document, a few public state fields, and the Dispose override that releases
' them. The controls come in numbered sets: six each of the out, min and shutdown combo boxes and
' of the min text boxes, four each of the in and in_hl combo boxes, and three customer text boxes,
' so code that walks one set must cover every index. Partial lets other declarations of MAIN add
' the handlers that use these fields. Importing System.IO.Path lets its shared members be called
' without the Path prefix.
Imports System.IO.Path
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components so Dispose can release them together; it stays
    ''' Nothing when none were registered, which is why Dispose tests it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields are declared WithEvents so handler methods can bind to their events with Handles
    ''' clauses, and Friend so other code in the assembly can reach them; assigning a new instance
    ''' moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents TextBox_customer1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_out2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_out3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_out4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_out5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_out6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_min6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_min5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_min4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_min3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_min2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The serial port raises DataReceived on a worker thread rather than the UI thread, so a
    ''' handler that touches these controls must marshal back through Invoke; the timers raise Tick
    ''' on the UI thread.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox_min1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_min2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_min3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_min4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_min5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_min6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_in4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_in4_hl As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in3_hl As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in2_hl As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_in1_hl As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FILEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FILESAVEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FILESAVEASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COMMUNICATIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SETPORTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WRITETOMODULEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents READALLFROMMODULEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents READOUTPUTCURRENTONLYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_shutdown6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_shutdown5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_shutdown4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_shutdown3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_shutdown2 As System.Windows.Forms.ComboBox
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FILEOPENToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COM1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COM2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_customer2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_customer3 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_min1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_shutdown1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_out1 As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ABOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' At construction file_path is Nothing and every Integer flag is 0, so a test such as
    ''' saveas_flag = 0 holds until something assigns it.
    ''' </summary>
    Public file_path As String
    Public saveas_flag As Integer              ' save-as flag
    Public high_current_flag As Integer

    Public timer1_flag As Integer
    Public timer2_flag As Integer

    Public port_in_use_flag As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call; during finalization it is False,
        ' and managed objects such as components are left alone because they may already be
        ' finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base Form still releases its window handle and child controls,
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
