Option Explicit On
Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------
    'The declarations section of the form class.
    '----------------------------------------------------------------------------
    '-------------------
    'The list of form level variables:
    '-------------------
    Private strOption As String
    ''' <summary>
    ''' Like every String field here it has no initializer, so it starts as Nothing, and calling an
    ''' instance member such as .Length or .Substring on it throws NullReferenceException until
    ''' something assigns it. VB functions such as Len and Mid treat Nothing as zero length instead.
    ''' </summary>
    Private strRxdata As String
    Private strLinetype As String
    ''' <summary>
    ''' All four flags start as False.
    ''' </summary>
    Private blnReceived As Boolean
    ''' <summary>
    ''' Writes to a Boolean field are atomic, but nothing here marks these flags volatile or guards
    ''' them with a lock. If one thread loops polling a flag while another sets it, the loop may
    ''' keep reading a stale value.
    ''' </summary>
    Private blnStopped As Boolean
    Private blnAutoDetect As Boolean
    Private blnSaved As Boolean

    ''' <summary>
    ''' Fields declared WithEvents rewire their Handles clauses whenever they are reassigned.
    ''' Setting one to Nothing silently detaches every handler bound to it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' These menu fields are Friend, so any code in the same assembly can read them or reassign
    ''' them, not just this form.
    ''' </summary>
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field is typed as a ToolStripSeparator despite its name. A separator only draws a
    ''' divider line, so it takes no text and offers nothing to click.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCommunication As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComport As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These four items are separate fields with no array or collection tying them together, so
    ''' code that treats them as one set must name each one. SerialPort.PortName cannot be changed
    ''' while the port is open; setting it then throws InvalidOperationException, so a port switch
    ''' needs Close first.
    ''' </summary>
    Friend WithEvents mnuCom1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCom2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCom3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCom4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLinetype As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRS232 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRS485 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This port is declared WithEvents, and SerialPort raises DataReceived on a thread-pool thread
    ''' rather than the UI thread. Any handler that reads strRxdata or updates controls from that
    ''' event must marshal to the form, for example with Invoke, or Windows Forms will throw a
    ''' cross-thread exception.
    ''' </summary>
    Friend WithEvents srlPort As System.IO.Ports.SerialPort
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text holds whatever the user typed. CInt or CLng on non-numeric text throws
    ''' InvalidCastException, while Val stops at the first character it cannot read and can return
    ''' 0.
    ''' </summary>
    Friend WithEvents txtNewIDNum As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Components placed in this container are disposed together when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnSendModSetup As System.Windows.Forms.Button
    Friend WithEvents btnReadModSetup As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpMainModSetup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons with AutoCheck left on clear each other only when they share the same parent
    ''' control. These three act as one exclusive choice only if they sit in the same container.
    ''' </summary>
    Friend WithEvents optAutoReverse As System.Windows.Forms.RadioButton
    Friend WithEvents optAutoNormal As System.Windows.Forms.RadioButton
    Friend WithEvents optAutoDisable As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Checked is a plain Boolean unless ThreeState is turned on. Then CheckState can also be
    ''' Indeterminate, which Checked reports as True.
    ''' </summary>
    Friend WithEvents chkWheelComp As System.Windows.Forms.CheckBox
    Friend WithEvents lblMMStatus As System.Windows.Forms.Label
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListBox.SelectedIndex is -1 when no row is selected. Indexing Items with it, or passing it
    ''' to RemoveAt, then throws ArgumentOutOfRangeException, so code acting on the selected row
    ''' must check it first. Items are indexed from zero.
    ''' </summary>
    Friend WithEvents lstSetup As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblWSStatus As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAnalog1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four threshold boxes are separate TextBoxes with no shared validation declared here, so
    ''' each value has to be parsed and range-checked on its own before use.
    ''' </summary>
    Friend WithEvents txtThreshold1P As System.Windows.Forms.TextBox
    Friend WithEvents txtThreshold2P As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblSensitivity As System.Windows.Forms.Label
    Friend WithEvents lblBaseline As System.Windows.Forms.Label
    Friend WithEvents btnSendCoilData As System.Windows.Forms.Button
    Friend WithEvents btnReadCoilData As System.Windows.Forms.Button
    Friend WithEvents grpIdNumber As System.Windows.Forms.GroupBox
    Friend WithEvents grpCoilData As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnSendIdNum As System.Windows.Forms.Button
    Friend WithEvents lblDTStatus As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick runs on the UI thread. Its handler can touch controls
    ''' directly, unlike the serial port handlers. A long-running Tick will freeze the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblMMVersion As System.Windows.Forms.Label
    Friend WithEvents lblWSVersion As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grpDateTime As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' This button and optMMDateTime are declared apart, but what decides whether they act as one
    ''' choice is their shared parent, not where they are declared.
    ''' </summary>
    Friend WithEvents optWSDateTime As System.Windows.Forms.RadioButton
    Friend WithEvents btnSendDateTime As System.Windows.Forms.Button
    Friend WithEvents btnReadDateTime As System.Windows.Forms.Button
    Friend WithEvents lblDiagStatus As System.Windows.Forms.Label
    Friend WithEvents grpScanDiag As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' ProgressBar.Value must lie between Minimum and Maximum inclusive, or
    ''' ArgumentOutOfRangeException is thrown. With the default range of 0 to 100, setting 101
    ''' fails, so any computed progress must be clamped to the range.
    ''' </summary>
    Friend WithEvents pgbScanDiag As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents lblIDNo2 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo3 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo4 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo5 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo6 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo7 As System.Windows.Forms.Label
    Friend WithEvents lblIDNo8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered label sets (IDNo, WhlCnt, CurrCnt, BaseCnt) are not declared in 1 to 8 order.
    ''' Code that picks a label by channel number must match it by name, not by declaration
    ''' position.
    ''' </summary>
    Friend WithEvents lblIDNo1 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents btnStartMon As System.Windows.Forms.Button
    Friend WithEvents btnStopMon As System.Windows.Forms.Button
    Friend WithEvents btnResetMon As System.Windows.Forms.Button
    ''' <summary>
    ''' Each Items.Add can repaint the list. Wrapping bulk adds in BeginUpdate and EndUpdate avoids
    ''' flicker, and items accumulate until Items.Clear is called.
    ''' </summary>
    Friend WithEvents lstDiagnose As System.Windows.Forms.ListBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents btnReadIdNum As System.Windows.Forms.Button
    Friend WithEvents lblWhlCnt1 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt8 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt7 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt6 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt5 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt4 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt3 As System.Windows.Forms.Label
    Friend WithEvents lblWhlCnt2 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt8 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt7 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt6 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt5 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt4 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt3 As System.Windows.Forms.Label
    Friend WithEvents lblCurrCnt2 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt1 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt8 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt7 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt6 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt5 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt4 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt3 As System.Windows.Forms.Label
    Friend WithEvents lblBaseCnt2 As System.Windows.Forms.Label
    Friend WithEvents lblModCount As System.Windows.Forms.Label
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents grpMonitor As System.Windows.Forms.GroupBox
    Friend WithEvents tabMainModule As System.Windows.Forms.TabPage
    Friend WithEvents tabWheelSensor As System.Windows.Forms.TabPage
    Friend WithEvents tabDateTime As System.Windows.Forms.TabPage
    Friend WithEvents tabDiagnostics As System.Windows.Forms.TabPage
    Friend WithEvents lblUnitStamp As System.Windows.Forms.Label
    Friend WithEvents lblCurrentStamp As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTime As System.Windows.Forms.Label
    Friend WithEvents lblCurrentDate As System.Windows.Forms.Label
    Friend WithEvents txtThreshold2N As System.Windows.Forms.TextBox
    Friend WithEvents txtThreshold1N As System.Windows.Forms.TextBox
    Friend WithEvents lblAnalog2 As System.Windows.Forms.Label
    Friend WithEvents optMMDateTime As System.Windows.Forms.RadioButton
    Friend WithEvents txtMMIdNum As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ListView shows column headers only when View is Details. SubItems(0) is the item's own
    ''' text, so the second column reads from SubItems(1), the third from SubItems(2), and so on.
    ''' </summary>
    Friend WithEvents lstMonitor As System.Windows.Forms.ListView
    ''' <summary>
    ''' ShowDialog returns DialogResult.Cancel when the user dismisses the dialog, and FileName then
    ''' keeps whatever value it held before. Code must check the result, not just FileName, before
    ''' writing.
    ''' </summary>
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' CheckFileExists defaults to True for an OpenFileDialog, so the dialog itself refuses a name
    ''' that does not exist. The file can still be removed or locked between choosing it and opening
    ''' it.
    ''' </summary>
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page and keeps going only while the handler sets
    ''' e.HasMorePages to True. A handler that always sets it to True never ends the job.
    ''' </summary>
    Friend WithEvents docPrinter As System.Drawing.Printing.PrintDocument
    Friend WithEvents grpSensorScan As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblInZone As System.Windows.Forms.Label
    Friend WithEvents lblWheelCount As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnScanStop As System.Windows.Forms.Button
    Friend WithEvents btnScanAll As System.Windows.Forms.Button
    Friend WithEvents btnScanSingle As System.Windows.Forms.Button
    Friend WithEvents grpAutoDetect As System.Windows.Forms.GroupBox
    Friend WithEvents lblAutoDetect As System.Windows.Forms.Label
    Friend WithEvents btnAutoDetect As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lstAutoDetect As System.Windows.Forms.ListBox
    ''' <summary>
    ''' This bar follows the same Minimum and Maximum rule as pgbScanDiag but keeps its own range
    ''' and value, so the two must be set separately.
    ''' </summary>
    Friend WithEvents pgbAutoDetect As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' VB identifiers are case-insensitive, so a new field differing only in case from txtIdNum,
    ''' txtMMIdNum or txtNewIDNum would clash. These three are distinct controls with separate Text
    ''' values.
    ''' </summary>
    Friend WithEvents txtIdNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDiff2 As System.Windows.Forms.Label
    Friend WithEvents lblDiff1 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires whether the user clicks the box or code sets Checked, so a handler that
    ''' changes Checked again can re-enter itself.
    ''' </summary>
    Friend WithEvents chkMonitor As System.Windows.Forms.CheckBox

End Class
