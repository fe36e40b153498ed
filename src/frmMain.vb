' Declares the main window's menu items, buttons, labels, layout panels, serial port, timer and
' printing components for the Windows Forms designer. Every field except the component container
' is Friend WithEvents, so any method in the class with a Handles clause naming one of them is
' attached to that object's events. Assigning a new object to such a field moves those attachments
' to it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Under the designer convention, this container gathers the non-visual components so they can
    ''' be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents divider1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Quit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadRadioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramRadioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TerminalModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpgradeFirmwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioPersonalityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelcallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PTuneRadioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewAboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SerialPort raises DataReceived and its other events on a thread-pool thread, not the UI
    ''' thread, so any handler that updates these labels or buttons has to marshal the update
    ''' through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly, but a long-running handler freezes the window.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' PrintDocument raises PrintPage once for each page; a handler keeps printing further pages
    ''' only by setting HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdMonitor As System.Windows.Forms.Button
    Friend WithEvents cmdCommitROM As System.Windows.Forms.Button
    Friend WithEvents cmdClone As System.Windows.Forms.Button
    Friend WithEvents cmdReadRadio As System.Windows.Forms.Button
    Friend WithEvents cmdTX_RX As System.Windows.Forms.Button
    Friend WithEvents pnllSumBandFrerq As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSumLowBandEdge As System.Windows.Forms.Label
    Friend WithEvents lblSumUpperBandEdge As System.Windows.Forms.Label
    Friend WithEvents lblFreqProgLim As System.Windows.Forms.Label
    Friend WithEvents lblSumLowBandEdge2 As System.Windows.Forms.Label
    Friend WithEvents lblSumUpperBandEdge2 As System.Windows.Forms.Label
    Friend WithEvents lblSumBandFrerq As System.Windows.Forms.Label
    Friend WithEvents cmdTestCTS As System.Windows.Forms.Button

End Class
