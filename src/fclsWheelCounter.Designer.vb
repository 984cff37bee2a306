Partial Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsWheelCounter))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabMainModule = New System.Windows.Forms.TabPage
        Me.grpAutoDetect = New System.Windows.Forms.GroupBox
        Me.lblAutoDetect = New System.Windows.Forms.Label
        Me.btnAutoDetect = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lstAutoDetect = New System.Windows.Forms.ListBox
        Me.pgbAutoDetect = New System.Windows.Forms.ProgressBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstSetup = New System.Windows.Forms.ListBox
        Me.lblModCount = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.btnReplace = New System.Windows.Forms.Button
        Me.lblMMStatus = New System.Windows.Forms.Label
        Me.grpMainModSetup = New System.Windows.Forms.GroupBox
        Me.txtMMIdNum = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkWheelComp = New System.Windows.Forms.CheckBox
        Me.optAutoDisable = New System.Windows.Forms.RadioButton
        Me.optAutoNormal = New System.Windows.Forms.RadioButton
        Me.optAutoReverse = New System.Windows.Forms.RadioButton
        Me.btnSendModSetup = New System.Windows.Forms.Button
        Me.btnReadModSetup = New System.Windows.Forms.Button
        Me.tabWheelSensor = New System.Windows.Forms.TabPage
        Me.grpSensorScan = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblInZone = New System.Windows.Forms.Label
        Me.lblWheelCount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnScanStop = New System.Windows.Forms.Button
        Me.btnScanAll = New System.Windows.Forms.Button
        Me.btnScanSingle = New System.Windows.Forms.Button
        Me.grpIdNumber = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNewIDNum = New System.Windows.Forms.TextBox
        Me.btnReadIdNum = New System.Windows.Forms.Button
        Me.btnSendIdNum = New System.Windows.Forms.Button
        Me.txtIdNum = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.grpCoilData = New System.Windows.Forms.GroupBox
        Me.chkMonitor = New System.Windows.Forms.CheckBox
        Me.lblDiff1 = New System.Windows.Forms.Label
        Me.lblDiff2 = New System.Windows.Forms.Label
        Me.btnReadCoilData = New System.Windows.Forms.Button
        Me.btnSendCoilData = New System.Windows.Forms.Button
        Me.lblBaseline = New System.Windows.Forms.Label
        Me.lblSensitivity = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtThreshold2N = New System.Windows.Forms.TextBox
        Me.txtThreshold2P = New System.Windows.Forms.TextBox
        Me.txtThreshold1N = New System.Windows.Forms.TextBox
        Me.txtThreshold1P = New System.Windows.Forms.TextBox
        Me.lblAnalog2 = New System.Windows.Forms.Label
        Me.lblAnalog1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblWSStatus = New System.Windows.Forms.Label
        Me.tabDateTime = New System.Windows.Forms.TabPage
        Me.grpDateTime = New System.Windows.Forms.GroupBox
        Me.btnReadDateTime = New System.Windows.Forms.Button
        Me.btnSendDateTime = New System.Windows.Forms.Button
        Me.optWSDateTime = New System.Windows.Forms.RadioButton
        Me.optMMDateTime = New System.Windows.Forms.RadioButton
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblUnitStamp = New System.Windows.Forms.Label
        Me.lblCurrentStamp = New System.Windows.Forms.Label
        Me.lblCurrentTime = New System.Windows.Forms.Label
        Me.lblCurrentDate = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblWSVersion = New System.Windows.Forms.Label
        Me.lblMMVersion = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.lblDTStatus = New System.Windows.Forms.Label
        Me.tabDiagnostics = New System.Windows.Forms.TabPage
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.lstDiagnose = New System.Windows.Forms.ListBox
        Me.grpMonitor = New System.Windows.Forms.GroupBox
        Me.lstMonitor = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.btnResetMon = New System.Windows.Forms.Button
        Me.btnStopMon = New System.Windows.Forms.Button
        Me.btnStartMon = New System.Windows.Forms.Button
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.lblWhlCnt1 = New System.Windows.Forms.Label
        Me.lblWhlCnt8 = New System.Windows.Forms.Label
        Me.lblWhlCnt7 = New System.Windows.Forms.Label
        Me.lblWhlCnt6 = New System.Windows.Forms.Label
        Me.lblWhlCnt5 = New System.Windows.Forms.Label
        Me.lblWhlCnt4 = New System.Windows.Forms.Label
        Me.lblWhlCnt3 = New System.Windows.Forms.Label
        Me.lblWhlCnt2 = New System.Windows.Forms.Label
        Me.lblCurrCnt1 = New System.Windows.Forms.Label
        Me.lblCurrCnt8 = New System.Windows.Forms.Label
        Me.lblCurrCnt7 = New System.Windows.Forms.Label
        Me.lblCurrCnt6 = New System.Windows.Forms.Label
        Me.lblCurrCnt5 = New System.Windows.Forms.Label
        Me.lblCurrCnt4 = New System.Windows.Forms.Label
        Me.lblCurrCnt3 = New System.Windows.Forms.Label
        Me.lblCurrCnt2 = New System.Windows.Forms.Label
        Me.lblBaseCnt1 = New System.Windows.Forms.Label
        Me.lblBaseCnt8 = New System.Windows.Forms.Label
        Me.lblBaseCnt7 = New System.Windows.Forms.Label
        Me.lblBaseCnt6 = New System.Windows.Forms.Label
        Me.lblBaseCnt5 = New System.Windows.Forms.Label
        Me.lblBaseCnt4 = New System.Windows.Forms.Label
        Me.lblBaseCnt3 = New System.Windows.Forms.Label
        Me.lblBaseCnt2 = New System.Windows.Forms.Label
        Me.lblIDNo1 = New System.Windows.Forms.Label
        Me.lblIDNo8 = New System.Windows.Forms.Label
        Me.lblIDNo7 = New System.Windows.Forms.Label
        Me.lblIDNo6 = New System.Windows.Forms.Label
        Me.lblIDNo5 = New System.Windows.Forms.Label
        Me.lblIDNo4 = New System.Windows.Forms.Label
        Me.lblIDNo3 = New System.Windows.Forms.Label
        Me.lblIDNo2 = New System.Windows.Forms.Label
        Me.grpScanDiag = New System.Windows.Forms.GroupBox
        Me.btnCheck = New System.Windows.Forms.Button
        Me.pgbScanDiag = New System.Windows.Forms.ProgressBar
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblDiagStatus = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.docPrinter = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCommunication = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuComport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCom1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCom2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCom3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCom4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLinetype = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRS232 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRS485 = New System.Windows.Forms.ToolStripMenuItem
        Me.srlPort = New System.IO.Ports.SerialPort(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tabMainModule.SuspendLayout()
        Me.grpAutoDetect.SuspendLayout()
        Me.grpMainModSetup.SuspendLayout()
        Me.tabWheelSensor.SuspendLayout()
        Me.grpSensorScan.SuspendLayout()
        Me.grpIdNumber.SuspendLayout()
        Me.grpCoilData.SuspendLayout()
        Me.tabDateTime.SuspendLayout()
        Me.grpDateTime.SuspendLayout()
        Me.tabDiagnostics.SuspendLayout()
        Me.grpMonitor.SuspendLayout()
        Me.grpScanDiag.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabMainModule)
        Me.TabControl1.Controls.Add(Me.tabWheelSensor)
        Me.TabControl1.Controls.Add(Me.tabDateTime)
        Me.TabControl1.Controls.Add(Me.tabDiagnostics)
        Me.TabControl1.Location = New System.Drawing.Point(10, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(700, 452)
        Me.TabControl1.TabIndex = 0
        '
        'tabMainModule
        '
        Me.tabMainModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabMainModule.Controls.Add(Me.grpAutoDetect)
        Me.tabMainModule.Controls.Add(Me.Label9)
        Me.tabMainModule.Controls.Add(Me.Label8)
        Me.tabMainModule.Controls.Add(Me.lstSetup)
        Me.tabMainModule.Controls.Add(Me.lblModCount)
        Me.tabMainModule.Controls.Add(Me.Label6)
        Me.tabMainModule.Controls.Add(Me.btnAdd)
        Me.tabMainModule.Controls.Add(Me.btnDelete)
        Me.tabMainModule.Controls.Add(Me.btnDeleteAll)
        Me.tabMainModule.Controls.Add(Me.btnReplace)
        Me.tabMainModule.Controls.Add(Me.lblMMStatus)
        Me.tabMainModule.Controls.Add(Me.grpMainModSetup)
        Me.tabMainModule.Controls.Add(Me.btnSendModSetup)
        Me.tabMainModule.Controls.Add(Me.btnReadModSetup)
        Me.tabMainModule.Location = New System.Drawing.Point(4, 22)
        Me.tabMainModule.Name = "tabMainModule"
        Me.tabMainModule.Size = New System.Drawing.Size(692, 426)
        Me.tabMainModule.TabIndex = 0
        Me.tabMainModule.Text = "Main Module"
        '
        'grpAutoDetect
        '
        Me.grpAutoDetect.Controls.Add(Me.lblAutoDetect)
        Me.grpAutoDetect.Controls.Add(Me.btnAutoDetect)
        Me.grpAutoDetect.Controls.Add(Me.Label23)
        Me.grpAutoDetect.Controls.Add(Me.Label22)
        Me.grpAutoDetect.Controls.Add(Me.lstAutoDetect)
        Me.grpAutoDetect.Controls.Add(Me.pgbAutoDetect)
        Me.grpAutoDetect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAutoDetect.ForeColor = System.Drawing.Color.Navy
        Me.grpAutoDetect.Location = New System.Drawing.Point(13, 243)
        Me.grpAutoDetect.Name = "grpAutoDetect"
        Me.grpAutoDetect.Size = New System.Drawing.Size(296, 176)
        Me.grpAutoDetect.TabIndex = 13
        Me.grpAutoDetect.TabStop = False
        Me.grpAutoDetect.Text = "Wheel Sensor Auto-Detect"
        '
        'lblAutoDetect
        '
        Me.lblAutoDetect.ForeColor = System.Drawing.Color.Black
        Me.lblAutoDetect.Location = New System.Drawing.Point(16, 136)
        Me.lblAutoDetect.Name = "lblAutoDetect"
        Me.lblAutoDetect.Size = New System.Drawing.Size(272, 12)
        Me.lblAutoDetect.TabIndex = 5
        '
        'btnAutoDetect
        '
        Me.btnAutoDetect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoDetect.ForeColor = System.Drawing.Color.Black
        Me.btnAutoDetect.Location = New System.Drawing.Point(179, 63)
        Me.btnAutoDetect.Name = "btnAutoDetect"
        Me.btnAutoDetect.Size = New System.Drawing.Size(75, 23)
        Me.btnAutoDetect.TabIndex = 4
        Me.btnAutoDetect.Text = "Start"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(173, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(109, 28)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Click ""Start"" to begin auto-detect"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(28, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 12)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Sensor(s) detected"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lstAutoDetect
        '
        Me.lstAutoDetect.Location = New System.Drawing.Point(28, 48)
        Me.lstAutoDetect.Name = "lstAutoDetect"
        Me.lstAutoDetect.Size = New System.Drawing.Size(120, 69)
        Me.lstAutoDetect.TabIndex = 1
        '
        'pgbAutoDetect
        '
        Me.pgbAutoDetect.Location = New System.Drawing.Point(9, 151)
        Me.pgbAutoDetect.Maximum = 28
        Me.pgbAutoDetect.Name = "pgbAutoDetect"
        Me.pgbAutoDetect.Size = New System.Drawing.Size(273, 19)
        Me.pgbAutoDetect.Step = 1
        Me.pgbAutoDetect.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(564, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 37)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Module    Event    Count      Count"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(428, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Auto-Line      ID No."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstSetup
        '
        Me.lstSetup.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSetup.ItemHeight = 17
        Me.lstSetup.Location = New System.Drawing.Point(424, 117)
        Me.lstSetup.Name = "lstSetup"
        Me.lstSetup.Size = New System.Drawing.Size(248, 157)
        Me.lstSetup.TabIndex = 10
        '
        'lblModCount
        '
        Me.lblModCount.BackColor = System.Drawing.Color.White
        Me.lblModCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModCount.ForeColor = System.Drawing.Color.Black
        Me.lblModCount.Location = New System.Drawing.Point(332, 121)
        Me.lblModCount.Name = "lblModCount"
        Me.lblModCount.Size = New System.Drawing.Size(71, 28)
        Me.lblModCount.TabIndex = 9
        Me.lblModCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(316, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Module count"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(332, 176)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Add"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(332, 256)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Enabled = False
        Me.btnDeleteAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteAll.Location = New System.Drawing.Point(332, 298)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(75, 24)
        Me.btnDeleteAll.TabIndex = 5
        Me.btnDeleteAll.Text = "Delete All"
        Me.btnDeleteAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnReplace
        '
        Me.btnReplace.Enabled = False
        Me.btnReplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.Location = New System.Drawing.Point(332, 218)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(75, 24)
        Me.btnReplace.TabIndex = 4
        Me.btnReplace.Text = "Replace"
        '
        'lblMMStatus
        '
        Me.lblMMStatus.BackColor = System.Drawing.Color.White
        Me.lblMMStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMMStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMMStatus.ForeColor = System.Drawing.Color.Black
        Me.lblMMStatus.Location = New System.Drawing.Point(16, 16)
        Me.lblMMStatus.Name = "lblMMStatus"
        Me.lblMMStatus.Size = New System.Drawing.Size(296, 24)
        Me.lblMMStatus.TabIndex = 3
        Me.lblMMStatus.Text = " OK/Ready"
        Me.lblMMStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpMainModSetup
        '
        Me.grpMainModSetup.Controls.Add(Me.txtMMIdNum)
        Me.grpMainModSetup.Controls.Add(Me.Label1)
        Me.grpMainModSetup.Controls.Add(Me.chkWheelComp)
        Me.grpMainModSetup.Controls.Add(Me.optAutoDisable)
        Me.grpMainModSetup.Controls.Add(Me.optAutoNormal)
        Me.grpMainModSetup.Controls.Add(Me.optAutoReverse)
        Me.grpMainModSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainModSetup.ForeColor = System.Drawing.Color.Navy
        Me.grpMainModSetup.Location = New System.Drawing.Point(16, 52)
        Me.grpMainModSetup.Name = "grpMainModSetup"
        Me.grpMainModSetup.Size = New System.Drawing.Size(296, 180)
        Me.grpMainModSetup.TabIndex = 1
        Me.grpMainModSetup.TabStop = False
        Me.grpMainModSetup.Text = "Main Module Setup"
        '
        'txtMMIdNum
        '
        Me.txtMMIdNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMMIdNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMMIdNum.Location = New System.Drawing.Point(176, 24)
        Me.txtMMIdNum.MaxLength = 2
        Me.txtMMIdNum.Name = "txtMMIdNum"
        Me.txtMMIdNum.Size = New System.Drawing.Size(48, 26)
        Me.txtMMIdNum.TabIndex = 7
        Me.txtMMIdNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(53, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Sensor ID number :"
        '
        'chkWheelComp
        '
        Me.chkWheelComp.Checked = True
        Me.chkWheelComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWheelComp.ForeColor = System.Drawing.Color.Black
        Me.chkWheelComp.Location = New System.Drawing.Point(55, 55)
        Me.chkWheelComp.Name = "chkWheelComp"
        Me.chkWheelComp.Size = New System.Drawing.Size(185, 25)
        Me.chkWheelComp.TabIndex = 5
        Me.chkWheelComp.Text = " Missing wheel compensation"
        '
        'optAutoDisable
        '
        Me.optAutoDisable.Checked = True
        Me.optAutoDisable.ForeColor = System.Drawing.Color.Black
        Me.optAutoDisable.Location = New System.Drawing.Point(83, 87)
        Me.optAutoDisable.Name = "optAutoDisable"
        Me.optAutoDisable.Size = New System.Drawing.Size(129, 17)
        Me.optAutoDisable.TabIndex = 4
        Me.optAutoDisable.TabStop = True
        Me.optAutoDisable.Text = " Auto-Line Disabled"
        '
        'optAutoNormal
        '
        Me.optAutoNormal.ForeColor = System.Drawing.Color.Black
        Me.optAutoNormal.Location = New System.Drawing.Point(83, 118)
        Me.optAutoNormal.Name = "optAutoNormal"
        Me.optAutoNormal.Size = New System.Drawing.Size(129, 17)
        Me.optAutoNormal.TabIndex = 3
        Me.optAutoNormal.Text = " Auto-Line Normal"
        '
        'optAutoReverse
        '
        Me.optAutoReverse.ForeColor = System.Drawing.Color.Black
        Me.optAutoReverse.Location = New System.Drawing.Point(83, 149)
        Me.optAutoReverse.Name = "optAutoReverse"
        Me.optAutoReverse.Size = New System.Drawing.Size(129, 17)
        Me.optAutoReverse.TabIndex = 2
        Me.optAutoReverse.Text = " Auto-Line Reverse"
        '
        'btnSendModSetup
        '
        Me.btnSendModSetup.Enabled = False
        Me.btnSendModSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendModSetup.ForeColor = System.Drawing.Color.Black
        Me.btnSendModSetup.Location = New System.Drawing.Point(450, 318)
        Me.btnSendModSetup.Name = "btnSendModSetup"
        Me.btnSendModSetup.Size = New System.Drawing.Size(75, 23)
        Me.btnSendModSetup.TabIndex = 0
        Me.btnSendModSetup.Text = "Send"
        '
        'btnReadModSetup
        '
        Me.btnReadModSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadModSetup.ForeColor = System.Drawing.Color.Black
        Me.btnReadModSetup.Location = New System.Drawing.Point(573, 318)
        Me.btnReadModSetup.Name = "btnReadModSetup"
        Me.btnReadModSetup.Size = New System.Drawing.Size(75, 24)
        Me.btnReadModSetup.TabIndex = 1
        Me.btnReadModSetup.Text = "Read"
        '
        'tabWheelSensor
        '
        Me.tabWheelSensor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabWheelSensor.Controls.Add(Me.grpSensorScan)
        Me.tabWheelSensor.Controls.Add(Me.grpIdNumber)
        Me.tabWheelSensor.Controls.Add(Me.grpCoilData)
        Me.tabWheelSensor.Controls.Add(Me.lblWSStatus)
        Me.tabWheelSensor.Location = New System.Drawing.Point(4, 22)
        Me.tabWheelSensor.Name = "tabWheelSensor"
        Me.tabWheelSensor.Size = New System.Drawing.Size(692, 426)
        Me.tabWheelSensor.TabIndex = 1
        Me.tabWheelSensor.Text = "Wheel Sensor"
        '
        'grpSensorScan
        '
        Me.grpSensorScan.Controls.Add(Me.Label3)
        Me.grpSensorScan.Controls.Add(Me.lblInZone)
        Me.grpSensorScan.Controls.Add(Me.lblWheelCount)
        Me.grpSensorScan.Controls.Add(Me.Label2)
        Me.grpSensorScan.Controls.Add(Me.btnScanStop)
        Me.grpSensorScan.Controls.Add(Me.btnScanAll)
        Me.grpSensorScan.Controls.Add(Me.btnScanSingle)
        Me.grpSensorScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSensorScan.ForeColor = System.Drawing.Color.Navy
        Me.grpSensorScan.Location = New System.Drawing.Point(13, 213)
        Me.grpSensorScan.Name = "grpSensorScan"
        Me.grpSensorScan.Size = New System.Drawing.Size(313, 152)
        Me.grpSensorScan.TabIndex = 4
        Me.grpSensorScan.TabStop = False
        Me.grpSensorScan.Text = "Wheel Sensor Scan "
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(164, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 40)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "   Scan active(when blinking)"
        '
        'lblInZone
        '
        Me.lblInZone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInZone.ForeColor = System.Drawing.Color.Red
        Me.lblInZone.Location = New System.Drawing.Point(36, 69)
        Me.lblInZone.Name = "lblInZone"
        Me.lblInZone.Size = New System.Drawing.Size(84, 24)
        Me.lblInZone.TabIndex = 5
        Me.lblInZone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWheelCount
        '
        Me.lblWheelCount.BackColor = System.Drawing.Color.White
        Me.lblWheelCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWheelCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWheelCount.ForeColor = System.Drawing.Color.Black
        Me.lblWheelCount.Location = New System.Drawing.Point(44, 40)
        Me.lblWheelCount.Name = "lblWheelCount"
        Me.lblWheelCount.Size = New System.Drawing.Size(68, 23)
        Me.lblWheelCount.TabIndex = 4
        Me.lblWheelCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(37, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Wheel Count"
        '
        'btnScanStop
        '
        Me.btnScanStop.ForeColor = System.Drawing.Color.Black
        Me.btnScanStop.Location = New System.Drawing.Point(210, 104)
        Me.btnScanStop.Name = "btnScanStop"
        Me.btnScanStop.Size = New System.Drawing.Size(88, 35)
        Me.btnScanStop.TabIndex = 2
        Me.btnScanStop.Text = "Stop Scan"
        '
        'btnScanAll
        '
        Me.btnScanAll.ForeColor = System.Drawing.Color.Black
        Me.btnScanAll.Location = New System.Drawing.Point(112, 104)
        Me.btnScanAll.Name = "btnScanAll"
        Me.btnScanAll.Size = New System.Drawing.Size(88, 35)
        Me.btnScanAll.TabIndex = 1
        Me.btnScanAll.Text = "Scan All"
        '
        'btnScanSingle
        '
        Me.btnScanSingle.ForeColor = System.Drawing.Color.Black
        Me.btnScanSingle.Location = New System.Drawing.Point(13, 104)
        Me.btnScanSingle.Name = "btnScanSingle"
        Me.btnScanSingle.Size = New System.Drawing.Size(89, 35)
        Me.btnScanSingle.TabIndex = 0
        Me.btnScanSingle.Text = "Scan Single"
        '
        'grpIdNumber
        '
        Me.grpIdNumber.Controls.Add(Me.Label7)
        Me.grpIdNumber.Controls.Add(Me.txtNewIDNum)
        Me.grpIdNumber.Controls.Add(Me.btnReadIdNum)
        Me.grpIdNumber.Controls.Add(Me.btnSendIdNum)
        Me.grpIdNumber.Controls.Add(Me.txtIdNum)
        Me.grpIdNumber.Controls.Add(Me.Label21)
        Me.grpIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIdNumber.ForeColor = System.Drawing.Color.Navy
        Me.grpIdNumber.Location = New System.Drawing.Point(13, 61)
        Me.grpIdNumber.Name = "grpIdNumber"
        Me.grpIdNumber.Size = New System.Drawing.Size(313, 144)
        Me.grpIdNumber.TabIndex = 2
        Me.grpIdNumber.TabStop = False
        Me.grpIdNumber.Text = "Wheel Sensor ID Number"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(52, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 14)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "New sensor ID number :"
        '
        'txtNewIDNum
        '
        Me.txtNewIDNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewIDNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewIDNum.Location = New System.Drawing.Point(213, 68)
        Me.txtNewIDNum.MaxLength = 2
        Me.txtNewIDNum.Name = "txtNewIDNum"
        Me.txtNewIDNum.Size = New System.Drawing.Size(44, 26)
        Me.txtNewIDNum.TabIndex = 9
        Me.txtNewIDNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnReadIdNum
        '
        Me.btnReadIdNum.ForeColor = System.Drawing.Color.Black
        Me.btnReadIdNum.Location = New System.Drawing.Point(182, 107)
        Me.btnReadIdNum.Name = "btnReadIdNum"
        Me.btnReadIdNum.Size = New System.Drawing.Size(75, 31)
        Me.btnReadIdNum.TabIndex = 8
        Me.btnReadIdNum.Text = "Read"
        '
        'btnSendIdNum
        '
        Me.btnSendIdNum.Enabled = False
        Me.btnSendIdNum.ForeColor = System.Drawing.Color.Black
        Me.btnSendIdNum.Location = New System.Drawing.Point(45, 107)
        Me.btnSendIdNum.Name = "btnSendIdNum"
        Me.btnSendIdNum.Size = New System.Drawing.Size(75, 31)
        Me.btnSendIdNum.TabIndex = 7
        Me.btnSendIdNum.Text = "Send"
        '
        'txtIdNum
        '
        Me.txtIdNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdNum.Location = New System.Drawing.Point(213, 27)
        Me.txtIdNum.MaxLength = 2
        Me.txtIdNum.Name = "txtIdNum"
        Me.txtIdNum.Size = New System.Drawing.Size(44, 26)
        Me.txtIdNum.TabIndex = 6
        Me.txtIdNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(37, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(166, 16)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Current sensor ID number :"
        '
        'grpCoilData
        '
        Me.grpCoilData.Controls.Add(Me.chkMonitor)
        Me.grpCoilData.Controls.Add(Me.lblDiff1)
        Me.grpCoilData.Controls.Add(Me.lblDiff2)
        Me.grpCoilData.Controls.Add(Me.btnReadCoilData)
        Me.grpCoilData.Controls.Add(Me.btnSendCoilData)
        Me.grpCoilData.Controls.Add(Me.lblBaseline)
        Me.grpCoilData.Controls.Add(Me.lblSensitivity)
        Me.grpCoilData.Controls.Add(Me.Label18)
        Me.grpCoilData.Controls.Add(Me.Label17)
        Me.grpCoilData.Controls.Add(Me.txtThreshold2N)
        Me.grpCoilData.Controls.Add(Me.txtThreshold2P)
        Me.grpCoilData.Controls.Add(Me.txtThreshold1N)
        Me.grpCoilData.Controls.Add(Me.txtThreshold1P)
        Me.grpCoilData.Controls.Add(Me.lblAnalog2)
        Me.grpCoilData.Controls.Add(Me.lblAnalog1)
        Me.grpCoilData.Controls.Add(Me.Label15)
        Me.grpCoilData.Controls.Add(Me.Label14)
        Me.grpCoilData.Controls.Add(Me.Label13)
        Me.grpCoilData.Controls.Add(Me.Label12)
        Me.grpCoilData.Controls.Add(Me.Label11)
        Me.grpCoilData.Controls.Add(Me.Label5)
        Me.grpCoilData.Controls.Add(Me.Label10)
        Me.grpCoilData.Controls.Add(Me.Label4)
        Me.grpCoilData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCoilData.ForeColor = System.Drawing.Color.Navy
        Me.grpCoilData.Location = New System.Drawing.Point(353, 30)
        Me.grpCoilData.Name = "grpCoilData"
        Me.grpCoilData.Size = New System.Drawing.Size(316, 335)
        Me.grpCoilData.TabIndex = 1
        Me.grpCoilData.TabStop = False
        Me.grpCoilData.Text = "Sensor Coil Data"
        '
        'chkMonitor
        '
        Me.chkMonitor.Location = New System.Drawing.Point(129, 266)
        Me.chkMonitor.Name = "chkMonitor"
        Me.chkMonitor.Size = New System.Drawing.Size(80, 31)
        Me.chkMonitor.TabIndex = 26
        Me.chkMonitor.Text = " Monitor"
        '
        'lblDiff1
        '
        Me.lblDiff1.BackColor = System.Drawing.Color.Red
        Me.lblDiff1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDiff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiff1.ForeColor = System.Drawing.Color.Black
        Me.lblDiff1.Location = New System.Drawing.Point(243, 166)
        Me.lblDiff1.Name = "lblDiff1"
        Me.lblDiff1.Size = New System.Drawing.Size(44, 23)
        Me.lblDiff1.TabIndex = 22
        Me.lblDiff1.Text = "00"
        Me.lblDiff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiff2
        '
        Me.lblDiff2.BackColor = System.Drawing.Color.Red
        Me.lblDiff2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDiff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiff2.ForeColor = System.Drawing.Color.Black
        Me.lblDiff2.Location = New System.Drawing.Point(90, 166)
        Me.lblDiff2.Name = "lblDiff2"
        Me.lblDiff2.Size = New System.Drawing.Size(44, 23)
        Me.lblDiff2.TabIndex = 21
        Me.lblDiff2.Text = "00"
        Me.lblDiff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReadCoilData
        '
        Me.btnReadCoilData.ForeColor = System.Drawing.Color.Black
        Me.btnReadCoilData.Location = New System.Drawing.Point(217, 266)
        Me.btnReadCoilData.Name = "btnReadCoilData"
        Me.btnReadCoilData.Size = New System.Drawing.Size(82, 35)
        Me.btnReadCoilData.TabIndex = 20
        Me.btnReadCoilData.Text = "Read"
        '
        'btnSendCoilData
        '
        Me.btnSendCoilData.ForeColor = System.Drawing.Color.Black
        Me.btnSendCoilData.Location = New System.Drawing.Point(20, 266)
        Me.btnSendCoilData.Name = "btnSendCoilData"
        Me.btnSendCoilData.Size = New System.Drawing.Size(82, 35)
        Me.btnSendCoilData.TabIndex = 19
        Me.btnSendCoilData.Text = "Send"
        '
        'lblBaseline
        '
        Me.lblBaseline.BackColor = System.Drawing.Color.White
        Me.lblBaseline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseline.ForeColor = System.Drawing.Color.Black
        Me.lblBaseline.Location = New System.Drawing.Point(237, 197)
        Me.lblBaseline.Name = "lblBaseline"
        Me.lblBaseline.Size = New System.Drawing.Size(63, 24)
        Me.lblBaseline.TabIndex = 17
        Me.lblBaseline.Text = "00/00"
        Me.lblBaseline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSensitivity
        '
        Me.lblSensitivity.BackColor = System.Drawing.Color.White
        Me.lblSensitivity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitivity.ForeColor = System.Drawing.Color.Black
        Me.lblSensitivity.Location = New System.Drawing.Point(83, 197)
        Me.lblSensitivity.Name = "lblSensitivity"
        Me.lblSensitivity.Size = New System.Drawing.Size(64, 24)
        Me.lblSensitivity.TabIndex = 16
        Me.lblSensitivity.Text = "00/00"
        Me.lblSensitivity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(170, 197)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 17)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Baseline :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(3, 197)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 17)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Sensitivity :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThreshold2N
        '
        Me.txtThreshold2N.BackColor = System.Drawing.Color.White
        Me.txtThreshold2N.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold2N.Location = New System.Drawing.Point(90, 83)
        Me.txtThreshold2N.Name = "txtThreshold2N"
        Me.txtThreshold2N.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold2N.TabIndex = 13
        Me.txtThreshold2N.Text = "08"
        Me.txtThreshold2N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThreshold2P
        '
        Me.txtThreshold2P.BackColor = System.Drawing.Color.White
        Me.txtThreshold2P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold2P.Location = New System.Drawing.Point(90, 52)
        Me.txtThreshold2P.Name = "txtThreshold2P"
        Me.txtThreshold2P.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold2P.TabIndex = 12
        Me.txtThreshold2P.Text = "05"
        Me.txtThreshold2P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThreshold1N
        '
        Me.txtThreshold1N.BackColor = System.Drawing.Color.White
        Me.txtThreshold1N.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold1N.Location = New System.Drawing.Point(243, 83)
        Me.txtThreshold1N.Name = "txtThreshold1N"
        Me.txtThreshold1N.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold1N.TabIndex = 11
        Me.txtThreshold1N.Text = "08"
        Me.txtThreshold1N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThreshold1P
        '
        Me.txtThreshold1P.BackColor = System.Drawing.Color.White
        Me.txtThreshold1P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold1P.Location = New System.Drawing.Point(243, 52)
        Me.txtThreshold1P.Name = "txtThreshold1P"
        Me.txtThreshold1P.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold1P.TabIndex = 10
        Me.txtThreshold1P.Text = "05"
        Me.txtThreshold1P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAnalog2
        '
        Me.lblAnalog2.BackColor = System.Drawing.Color.White
        Me.lblAnalog2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalog2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalog2.ForeColor = System.Drawing.Color.Black
        Me.lblAnalog2.Location = New System.Drawing.Point(90, 145)
        Me.lblAnalog2.Name = "lblAnalog2"
        Me.lblAnalog2.Size = New System.Drawing.Size(44, 23)
        Me.lblAnalog2.TabIndex = 9
        Me.lblAnalog2.Text = "00"
        Me.lblAnalog2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnalog1
        '
        Me.lblAnalog1.BackColor = System.Drawing.Color.White
        Me.lblAnalog1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalog1.ForeColor = System.Drawing.Color.Black
        Me.lblAnalog1.Location = New System.Drawing.Point(243, 145)
        Me.lblAnalog1.Name = "lblAnalog1"
        Me.lblAnalog1.Size = New System.Drawing.Size(44, 23)
        Me.lblAnalog1.TabIndex = 8
        Me.lblAnalog1.Text = "00"
        Me.lblAnalog1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(33, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 12)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Coil #2 :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(187, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 12)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Coil #1 :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 12)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Coil #2 (-) :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(17, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 12)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Coil #2 (+) :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(168, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Coil #1 (-) :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(167, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Coil #1 (+) :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(107, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Analog value"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(107, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Threshold"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblWSStatus
        '
        Me.lblWSStatus.BackColor = System.Drawing.Color.White
        Me.lblWSStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWSStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWSStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWSStatus.ForeColor = System.Drawing.Color.Black
        Me.lblWSStatus.Location = New System.Drawing.Point(15, 30)
        Me.lblWSStatus.Name = "lblWSStatus"
        Me.lblWSStatus.Size = New System.Drawing.Size(296, 24)
        Me.lblWSStatus.TabIndex = 0
        Me.lblWSStatus.Text = " OK/Ready"
        Me.lblWSStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDateTime
        '
        Me.tabDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabDateTime.Controls.Add(Me.grpDateTime)
        Me.tabDateTime.Controls.Add(Me.Label29)
        Me.tabDateTime.Controls.Add(Me.Label28)
        Me.tabDateTime.Controls.Add(Me.lblWSVersion)
        Me.tabDateTime.Controls.Add(Me.lblMMVersion)
        Me.tabDateTime.Controls.Add(Me.Label27)
        Me.tabDateTime.Controls.Add(Me.Label26)
        Me.tabDateTime.Controls.Add(Me.Label25)
        Me.tabDateTime.Controls.Add(Me.btnClear)
        Me.tabDateTime.Controls.Add(Me.Label24)
        Me.tabDateTime.Controls.Add(Me.txtComments)
        Me.tabDateTime.Controls.Add(Me.lblDTStatus)
        Me.tabDateTime.Location = New System.Drawing.Point(4, 22)
        Me.tabDateTime.Name = "tabDateTime"
        Me.tabDateTime.Size = New System.Drawing.Size(692, 426)
        Me.tabDateTime.TabIndex = 2
        Me.tabDateTime.Text = "Date/Time Stamp - Comments"
        '
        'grpDateTime
        '
        Me.grpDateTime.Controls.Add(Me.btnReadDateTime)
        Me.grpDateTime.Controls.Add(Me.btnSendDateTime)
        Me.grpDateTime.Controls.Add(Me.optWSDateTime)
        Me.grpDateTime.Controls.Add(Me.optMMDateTime)
        Me.grpDateTime.Controls.Add(Me.Label37)
        Me.grpDateTime.Controls.Add(Me.lblUnitStamp)
        Me.grpDateTime.Controls.Add(Me.lblCurrentStamp)
        Me.grpDateTime.Controls.Add(Me.lblCurrentTime)
        Me.grpDateTime.Controls.Add(Me.lblCurrentDate)
        Me.grpDateTime.Controls.Add(Me.Label33)
        Me.grpDateTime.Controls.Add(Me.Label32)
        Me.grpDateTime.Controls.Add(Me.Label31)
        Me.grpDateTime.Controls.Add(Me.Label30)
        Me.grpDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDateTime.ForeColor = System.Drawing.Color.Navy
        Me.grpDateTime.Location = New System.Drawing.Point(364, 32)
        Me.grpDateTime.Name = "grpDateTime"
        Me.grpDateTime.Size = New System.Drawing.Size(312, 328)
        Me.grpDateTime.TabIndex = 13
        Me.grpDateTime.TabStop = False
        Me.grpDateTime.Text = "Date / Time Stamp"
        '
        'btnReadDateTime
        '
        Me.btnReadDateTime.ForeColor = System.Drawing.Color.Black
        Me.btnReadDateTime.Location = New System.Drawing.Point(184, 281)
        Me.btnReadDateTime.Name = "btnReadDateTime"
        Me.btnReadDateTime.Size = New System.Drawing.Size(86, 28)
        Me.btnReadDateTime.TabIndex = 12
        Me.btnReadDateTime.Text = "Read"
        '
        'btnSendDateTime
        '
        Me.btnSendDateTime.ForeColor = System.Drawing.Color.Black
        Me.btnSendDateTime.Location = New System.Drawing.Point(42, 281)
        Me.btnSendDateTime.Name = "btnSendDateTime"
        Me.btnSendDateTime.Size = New System.Drawing.Size(85, 28)
        Me.btnSendDateTime.TabIndex = 11
        Me.btnSendDateTime.Text = "Send"
        '
        'optWSDateTime
        '
        Me.optWSDateTime.ForeColor = System.Drawing.Color.Black
        Me.optWSDateTime.Location = New System.Drawing.Point(112, 240)
        Me.optWSDateTime.Name = "optWSDateTime"
        Me.optWSDateTime.Size = New System.Drawing.Size(101, 24)
        Me.optWSDateTime.TabIndex = 10
        Me.optWSDateTime.Text = " Wheel Sensor"
        '
        'optMMDateTime
        '
        Me.optMMDateTime.Checked = True
        Me.optMMDateTime.ForeColor = System.Drawing.Color.Black
        Me.optMMDateTime.Location = New System.Drawing.Point(112, 208)
        Me.optMMDateTime.Name = "optMMDateTime"
        Me.optMMDateTime.Size = New System.Drawing.Size(92, 24)
        Me.optMMDateTime.TabIndex = 9
        Me.optMMDateTime.TabStop = True
        Me.optMMDateTime.Text = " Main Module"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(72, 184)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(156, 16)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "Source / Destination"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUnitStamp
        '
        Me.lblUnitStamp.BackColor = System.Drawing.Color.White
        Me.lblUnitStamp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUnitStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitStamp.ForeColor = System.Drawing.Color.Black
        Me.lblUnitStamp.Location = New System.Drawing.Point(112, 143)
        Me.lblUnitStamp.Name = "lblUnitStamp"
        Me.lblUnitStamp.Size = New System.Drawing.Size(176, 20)
        Me.lblUnitStamp.TabIndex = 7
        Me.lblUnitStamp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentStamp
        '
        Me.lblCurrentStamp.BackColor = System.Drawing.Color.White
        Me.lblCurrentStamp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentStamp.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentStamp.Location = New System.Drawing.Point(112, 106)
        Me.lblCurrentStamp.Name = "lblCurrentStamp"
        Me.lblCurrentStamp.Size = New System.Drawing.Size(176, 20)
        Me.lblCurrentStamp.TabIndex = 6
        Me.lblCurrentStamp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.BackColor = System.Drawing.Color.White
        Me.lblCurrentTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentTime.Location = New System.Drawing.Point(112, 69)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(176, 20)
        Me.lblCurrentTime.TabIndex = 5
        Me.lblCurrentTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.BackColor = System.Drawing.Color.White
        Me.lblCurrentDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDate.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentDate.Location = New System.Drawing.Point(112, 32)
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(176, 20)
        Me.lblCurrentDate.TabIndex = 4
        Me.lblCurrentDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(20, 143)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 12)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Unit Stamp :"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(15, 106)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 12)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Current Stamp :"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(20, 69)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 14)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Current Time :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(20, 32)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Current Date :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(203, 328)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 15)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "< - Wheel Sensor"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(203, 296)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 16)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "< - Main Module"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWSVersion
        '
        Me.lblWSVersion.BackColor = System.Drawing.Color.White
        Me.lblWSVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWSVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWSVersion.Location = New System.Drawing.Point(148, 324)
        Me.lblWSVersion.Name = "lblWSVersion"
        Me.lblWSVersion.Size = New System.Drawing.Size(44, 23)
        Me.lblWSVersion.TabIndex = 10
        Me.lblWSVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMMVersion
        '
        Me.lblMMVersion.BackColor = System.Drawing.Color.White
        Me.lblMMVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMMVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMMVersion.Location = New System.Drawing.Point(148, 292)
        Me.lblMMVersion.Name = "lblMMVersion"
        Me.lblMMVersion.Size = New System.Drawing.Size(44, 23)
        Me.lblMMVersion.TabIndex = 9
        Me.lblMMVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(33, 296)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 16)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Firmware Version :"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(64, 248)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(264, 23)
        Me.Label26.TabIndex = 7
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(24, 252)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 12)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "File :"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(264, 60)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(64, 20)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(28, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 12)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Comments :"
        '
        'txtComments
        '
        Me.txtComments.Font = New System.Drawing.Font("Courier New", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(24, 80)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(304, 152)
        Me.txtComments.TabIndex = 2
        '
        'lblDTStatus
        '
        Me.lblDTStatus.BackColor = System.Drawing.Color.White
        Me.lblDTStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDTStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDTStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDTStatus.ForeColor = System.Drawing.Color.Black
        Me.lblDTStatus.Location = New System.Drawing.Point(16, 16)
        Me.lblDTStatus.Name = "lblDTStatus"
        Me.lblDTStatus.Size = New System.Drawing.Size(296, 24)
        Me.lblDTStatus.TabIndex = 1
        Me.lblDTStatus.Text = " OK/Ready"
        Me.lblDTStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDiagnostics
        '
        Me.tabDiagnostics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabDiagnostics.Controls.Add(Me.Label66)
        Me.tabDiagnostics.Controls.Add(Me.Label65)
        Me.tabDiagnostics.Controls.Add(Me.lstDiagnose)
        Me.tabDiagnostics.Controls.Add(Me.grpMonitor)
        Me.tabDiagnostics.Controls.Add(Me.grpScanDiag)
        Me.tabDiagnostics.Controls.Add(Me.lblDiagStatus)
        Me.tabDiagnostics.Location = New System.Drawing.Point(4, 22)
        Me.tabDiagnostics.Name = "tabDiagnostics"
        Me.tabDiagnostics.Size = New System.Drawing.Size(692, 426)
        Me.tabDiagnostics.TabIndex = 3
        Me.tabDiagnostics.Text = "Diagnostics"
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(24, 264)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(648, 12)
        Me.Label66.TabIndex = 7
        Me.Label66.Text = "                                     Coil #1                                             Coil #2"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Navy
        Me.Label65.Location = New System.Drawing.Point(24, 284)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(648, 14)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "ID No.                 Threshold (+/-)          Value              Threshold (+/-)        Value       Sensitivity        Baseline       Test Status    "
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstDiagnose
        '
        Me.lstDiagnose.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDiagnose.ItemHeight = 17
        Me.lstDiagnose.Location = New System.Drawing.Point(20, 304)
        Me.lstDiagnose.Name = "lstDiagnose"
        Me.lstDiagnose.Size = New System.Drawing.Size(652, 106)
        Me.lstDiagnose.TabIndex = 5
        '
        'grpMonitor
        '
        Me.grpMonitor.Controls.Add(Me.lstMonitor)
        Me.grpMonitor.Controls.Add(Me.btnResetMon)
        Me.grpMonitor.Controls.Add(Me.btnStopMon)
        Me.grpMonitor.Controls.Add(Me.btnStartMon)
        Me.grpMonitor.Controls.Add(Me.Label64)
        Me.grpMonitor.Controls.Add(Me.Label63)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt1)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt8)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt7)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt6)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt5)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt4)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt3)
        Me.grpMonitor.Controls.Add(Me.lblWhlCnt2)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt1)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt8)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt7)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt6)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt5)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt4)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt3)
        Me.grpMonitor.Controls.Add(Me.lblCurrCnt2)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt1)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt8)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt7)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt6)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt5)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt4)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt3)
        Me.grpMonitor.Controls.Add(Me.lblBaseCnt2)
        Me.grpMonitor.Controls.Add(Me.lblIDNo1)
        Me.grpMonitor.Controls.Add(Me.lblIDNo8)
        Me.grpMonitor.Controls.Add(Me.lblIDNo7)
        Me.grpMonitor.Controls.Add(Me.lblIDNo6)
        Me.grpMonitor.Controls.Add(Me.lblIDNo5)
        Me.grpMonitor.Controls.Add(Me.lblIDNo4)
        Me.grpMonitor.Controls.Add(Me.lblIDNo3)
        Me.grpMonitor.Controls.Add(Me.lblIDNo2)
        Me.grpMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMonitor.ForeColor = System.Drawing.Color.Navy
        Me.grpMonitor.Location = New System.Drawing.Point(360, 16)
        Me.grpMonitor.Name = "grpMonitor"
        Me.grpMonitor.Size = New System.Drawing.Size(325, 244)
        Me.grpMonitor.TabIndex = 4
        Me.grpMonitor.TabStop = False
        Me.grpMonitor.Text = "On-Line Monitor"
        '
        'lstMonitor
        '
        Me.lstMonitor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMonitor.GridLines = True
        Me.lstMonitor.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstMonitor.Location = New System.Drawing.Point(7, 18)
        Me.lstMonitor.Name = "lstMonitor"
        Me.lstMonitor.Size = New System.Drawing.Size(311, 192)
        Me.lstMonitor.TabIndex = 37
        Me.lstMonitor.UseCompatibleStateImageBehavior = False
        Me.lstMonitor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID No."
        Me.ColumnHeader1.Width = 55
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Base Count"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 73
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Current Count"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 84
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Wheel Count"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 90
        '
        'btnResetMon
        '
        Me.btnResetMon.ForeColor = System.Drawing.Color.Black
        Me.btnResetMon.Location = New System.Drawing.Point(212, 216)
        Me.btnResetMon.Name = "btnResetMon"
        Me.btnResetMon.Size = New System.Drawing.Size(68, 20)
        Me.btnResetMon.TabIndex = 36
        Me.btnResetMon.TabStop = False
        Me.btnResetMon.Text = "Reset"
        '
        'btnStopMon
        '
        Me.btnStopMon.ForeColor = System.Drawing.Color.Black
        Me.btnStopMon.Location = New System.Drawing.Point(120, 216)
        Me.btnStopMon.Name = "btnStopMon"
        Me.btnStopMon.Size = New System.Drawing.Size(68, 20)
        Me.btnStopMon.TabIndex = 35
        Me.btnStopMon.TabStop = False
        Me.btnStopMon.Text = "Stop"
        '
        'btnStartMon
        '
        Me.btnStartMon.ForeColor = System.Drawing.Color.Black
        Me.btnStartMon.Location = New System.Drawing.Point(28, 216)
        Me.btnStartMon.Name = "btnStartMon"
        Me.btnStartMon.Size = New System.Drawing.Size(68, 20)
        Me.btnStartMon.TabIndex = 34
        Me.btnStartMon.TabStop = False
        Me.btnStartMon.Text = "Monitor"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(44, 32)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(236, 12)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "No.            Count          Count               Count"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(44, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(236, 12)
        Me.Label63.TabIndex = 32
        Me.Label63.Text = "ID              Base           Current            Wheel"
        '
        'lblWhlCnt1
        '
        Me.lblWhlCnt1.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt1.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt1.Location = New System.Drawing.Point(224, 48)
        Me.lblWhlCnt1.Name = "lblWhlCnt1"
        Me.lblWhlCnt1.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt1.TabIndex = 31
        Me.lblWhlCnt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt8
        '
        Me.lblWhlCnt8.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt8.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt8.Location = New System.Drawing.Point(224, 188)
        Me.lblWhlCnt8.Name = "lblWhlCnt8"
        Me.lblWhlCnt8.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt8.TabIndex = 30
        Me.lblWhlCnt8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt7
        '
        Me.lblWhlCnt7.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt7.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt7.Location = New System.Drawing.Point(224, 168)
        Me.lblWhlCnt7.Name = "lblWhlCnt7"
        Me.lblWhlCnt7.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt7.TabIndex = 29
        Me.lblWhlCnt7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt6
        '
        Me.lblWhlCnt6.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt6.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt6.Location = New System.Drawing.Point(224, 148)
        Me.lblWhlCnt6.Name = "lblWhlCnt6"
        Me.lblWhlCnt6.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt6.TabIndex = 28
        Me.lblWhlCnt6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt5
        '
        Me.lblWhlCnt5.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt5.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt5.Location = New System.Drawing.Point(224, 128)
        Me.lblWhlCnt5.Name = "lblWhlCnt5"
        Me.lblWhlCnt5.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt5.TabIndex = 27
        Me.lblWhlCnt5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt4
        '
        Me.lblWhlCnt4.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt4.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt4.Location = New System.Drawing.Point(224, 108)
        Me.lblWhlCnt4.Name = "lblWhlCnt4"
        Me.lblWhlCnt4.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt4.TabIndex = 26
        Me.lblWhlCnt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt3
        '
        Me.lblWhlCnt3.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt3.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt3.Location = New System.Drawing.Point(224, 88)
        Me.lblWhlCnt3.Name = "lblWhlCnt3"
        Me.lblWhlCnt3.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt3.TabIndex = 25
        Me.lblWhlCnt3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhlCnt2
        '
        Me.lblWhlCnt2.BackColor = System.Drawing.Color.White
        Me.lblWhlCnt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhlCnt2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhlCnt2.ForeColor = System.Drawing.Color.Black
        Me.lblWhlCnt2.Location = New System.Drawing.Point(224, 68)
        Me.lblWhlCnt2.Name = "lblWhlCnt2"
        Me.lblWhlCnt2.Size = New System.Drawing.Size(44, 20)
        Me.lblWhlCnt2.TabIndex = 24
        Me.lblWhlCnt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt1
        '
        Me.lblCurrCnt1.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt1.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt1.Location = New System.Drawing.Point(156, 48)
        Me.lblCurrCnt1.Name = "lblCurrCnt1"
        Me.lblCurrCnt1.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt1.TabIndex = 23
        Me.lblCurrCnt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt8
        '
        Me.lblCurrCnt8.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt8.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt8.Location = New System.Drawing.Point(156, 188)
        Me.lblCurrCnt8.Name = "lblCurrCnt8"
        Me.lblCurrCnt8.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt8.TabIndex = 22
        Me.lblCurrCnt8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt7
        '
        Me.lblCurrCnt7.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt7.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt7.Location = New System.Drawing.Point(156, 168)
        Me.lblCurrCnt7.Name = "lblCurrCnt7"
        Me.lblCurrCnt7.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt7.TabIndex = 21
        Me.lblCurrCnt7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt6
        '
        Me.lblCurrCnt6.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt6.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt6.Location = New System.Drawing.Point(156, 148)
        Me.lblCurrCnt6.Name = "lblCurrCnt6"
        Me.lblCurrCnt6.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt6.TabIndex = 20
        Me.lblCurrCnt6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt5
        '
        Me.lblCurrCnt5.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt5.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt5.Location = New System.Drawing.Point(156, 128)
        Me.lblCurrCnt5.Name = "lblCurrCnt5"
        Me.lblCurrCnt5.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt5.TabIndex = 19
        Me.lblCurrCnt5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt4
        '
        Me.lblCurrCnt4.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt4.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt4.Location = New System.Drawing.Point(156, 108)
        Me.lblCurrCnt4.Name = "lblCurrCnt4"
        Me.lblCurrCnt4.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt4.TabIndex = 18
        Me.lblCurrCnt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt3
        '
        Me.lblCurrCnt3.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt3.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt3.Location = New System.Drawing.Point(156, 88)
        Me.lblCurrCnt3.Name = "lblCurrCnt3"
        Me.lblCurrCnt3.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt3.TabIndex = 17
        Me.lblCurrCnt3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrCnt2
        '
        Me.lblCurrCnt2.BackColor = System.Drawing.Color.White
        Me.lblCurrCnt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrCnt2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrCnt2.ForeColor = System.Drawing.Color.Black
        Me.lblCurrCnt2.Location = New System.Drawing.Point(156, 68)
        Me.lblCurrCnt2.Name = "lblCurrCnt2"
        Me.lblCurrCnt2.Size = New System.Drawing.Size(44, 20)
        Me.lblCurrCnt2.TabIndex = 16
        Me.lblCurrCnt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt1
        '
        Me.lblBaseCnt1.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt1.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt1.Location = New System.Drawing.Point(92, 48)
        Me.lblBaseCnt1.Name = "lblBaseCnt1"
        Me.lblBaseCnt1.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt1.TabIndex = 15
        Me.lblBaseCnt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt8
        '
        Me.lblBaseCnt8.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt8.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt8.Location = New System.Drawing.Point(92, 188)
        Me.lblBaseCnt8.Name = "lblBaseCnt8"
        Me.lblBaseCnt8.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt8.TabIndex = 14
        Me.lblBaseCnt8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt7
        '
        Me.lblBaseCnt7.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt7.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt7.Location = New System.Drawing.Point(92, 168)
        Me.lblBaseCnt7.Name = "lblBaseCnt7"
        Me.lblBaseCnt7.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt7.TabIndex = 13
        Me.lblBaseCnt7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt6
        '
        Me.lblBaseCnt6.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt6.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt6.Location = New System.Drawing.Point(92, 148)
        Me.lblBaseCnt6.Name = "lblBaseCnt6"
        Me.lblBaseCnt6.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt6.TabIndex = 12
        Me.lblBaseCnt6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt5
        '
        Me.lblBaseCnt5.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt5.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt5.Location = New System.Drawing.Point(92, 128)
        Me.lblBaseCnt5.Name = "lblBaseCnt5"
        Me.lblBaseCnt5.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt5.TabIndex = 11
        Me.lblBaseCnt5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt4
        '
        Me.lblBaseCnt4.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt4.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt4.Location = New System.Drawing.Point(92, 108)
        Me.lblBaseCnt4.Name = "lblBaseCnt4"
        Me.lblBaseCnt4.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt4.TabIndex = 10
        Me.lblBaseCnt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt3
        '
        Me.lblBaseCnt3.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt3.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt3.Location = New System.Drawing.Point(92, 88)
        Me.lblBaseCnt3.Name = "lblBaseCnt3"
        Me.lblBaseCnt3.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt3.TabIndex = 9
        Me.lblBaseCnt3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseCnt2
        '
        Me.lblBaseCnt2.BackColor = System.Drawing.Color.White
        Me.lblBaseCnt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseCnt2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseCnt2.ForeColor = System.Drawing.Color.Black
        Me.lblBaseCnt2.Location = New System.Drawing.Point(92, 68)
        Me.lblBaseCnt2.Name = "lblBaseCnt2"
        Me.lblBaseCnt2.Size = New System.Drawing.Size(44, 20)
        Me.lblBaseCnt2.TabIndex = 8
        Me.lblBaseCnt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo1
        '
        Me.lblIDNo1.BackColor = System.Drawing.Color.White
        Me.lblIDNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo1.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo1.Location = New System.Drawing.Point(36, 48)
        Me.lblIDNo1.Name = "lblIDNo1"
        Me.lblIDNo1.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo1.TabIndex = 7
        Me.lblIDNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo8
        '
        Me.lblIDNo8.BackColor = System.Drawing.Color.White
        Me.lblIDNo8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo8.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo8.Location = New System.Drawing.Point(36, 188)
        Me.lblIDNo8.Name = "lblIDNo8"
        Me.lblIDNo8.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo8.TabIndex = 6
        Me.lblIDNo8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo7
        '
        Me.lblIDNo7.BackColor = System.Drawing.Color.White
        Me.lblIDNo7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo7.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo7.Location = New System.Drawing.Point(36, 168)
        Me.lblIDNo7.Name = "lblIDNo7"
        Me.lblIDNo7.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo7.TabIndex = 5
        Me.lblIDNo7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo6
        '
        Me.lblIDNo6.BackColor = System.Drawing.Color.White
        Me.lblIDNo6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo6.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo6.Location = New System.Drawing.Point(36, 148)
        Me.lblIDNo6.Name = "lblIDNo6"
        Me.lblIDNo6.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo6.TabIndex = 4
        Me.lblIDNo6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo5
        '
        Me.lblIDNo5.BackColor = System.Drawing.Color.White
        Me.lblIDNo5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo5.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo5.Location = New System.Drawing.Point(36, 128)
        Me.lblIDNo5.Name = "lblIDNo5"
        Me.lblIDNo5.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo5.TabIndex = 3
        Me.lblIDNo5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo4
        '
        Me.lblIDNo4.BackColor = System.Drawing.Color.White
        Me.lblIDNo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo4.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo4.Location = New System.Drawing.Point(36, 108)
        Me.lblIDNo4.Name = "lblIDNo4"
        Me.lblIDNo4.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo4.TabIndex = 2
        Me.lblIDNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo3
        '
        Me.lblIDNo3.BackColor = System.Drawing.Color.White
        Me.lblIDNo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo3.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo3.Location = New System.Drawing.Point(36, 88)
        Me.lblIDNo3.Name = "lblIDNo3"
        Me.lblIDNo3.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo3.TabIndex = 1
        Me.lblIDNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIDNo2
        '
        Me.lblIDNo2.BackColor = System.Drawing.Color.White
        Me.lblIDNo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDNo2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDNo2.ForeColor = System.Drawing.Color.Black
        Me.lblIDNo2.Location = New System.Drawing.Point(36, 68)
        Me.lblIDNo2.Name = "lblIDNo2"
        Me.lblIDNo2.Size = New System.Drawing.Size(36, 20)
        Me.lblIDNo2.TabIndex = 0
        Me.lblIDNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpScanDiag
        '
        Me.grpScanDiag.Controls.Add(Me.btnCheck)
        Me.grpScanDiag.Controls.Add(Me.pgbScanDiag)
        Me.grpScanDiag.Controls.Add(Me.Label38)
        Me.grpScanDiag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScanDiag.ForeColor = System.Drawing.Color.Navy
        Me.grpScanDiag.Location = New System.Drawing.Point(16, 52)
        Me.grpScanDiag.Name = "grpScanDiag"
        Me.grpScanDiag.Size = New System.Drawing.Size(328, 164)
        Me.grpScanDiag.TabIndex = 3
        Me.grpScanDiag.TabStop = False
        Me.grpScanDiag.Text = "Scan and Diagnose"
        '
        'btnCheck
        '
        Me.btnCheck.ForeColor = System.Drawing.Color.Black
        Me.btnCheck.Location = New System.Drawing.Point(112, 80)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(108, 24)
        Me.btnCheck.TabIndex = 2
        Me.btnCheck.Text = "Check Now . . ."
        '
        'pgbScanDiag
        '
        Me.pgbScanDiag.Location = New System.Drawing.Point(20, 128)
        Me.pgbScanDiag.Maximum = 28
        Me.pgbScanDiag.Name = "pgbScanDiag"
        Me.pgbScanDiag.Size = New System.Drawing.Size(288, 23)
        Me.pgbScanDiag.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(12, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(304, 40)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Click ""Check Now. . ."" to scan for all connected sensors and diagnose the condit" & _
            "ion of each. BE SURE ALL SENSORS ARE UNBLOCKED before continuing."
        '
        'lblDiagStatus
        '
        Me.lblDiagStatus.BackColor = System.Drawing.Color.White
        Me.lblDiagStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDiagStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiagStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiagStatus.ForeColor = System.Drawing.Color.Black
        Me.lblDiagStatus.Location = New System.Drawing.Point(16, 16)
        Me.lblDiagStatus.Name = "lblDiagStatus"
        Me.lblDiagStatus.Size = New System.Drawing.Size(296, 24)
        Me.lblDiagStatus.TabIndex = 2
        Me.lblDiagStatus.Text = " OK/Ready"
        Me.lblDiagStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'dlgSaveFile
        '
        Me.dlgSaveFile.CreatePrompt = True
        Me.dlgSaveFile.DefaultExt = "dat"
        Me.dlgSaveFile.FileName = "Default1.dat"
        Me.dlgSaveFile.Filter = "Data files(*.dat)|*.dat"
        Me.dlgSaveFile.InitialDirectory = "c:\archives"
        Me.dlgSaveFile.RestoreDirectory = True
        Me.dlgSaveFile.Title = "Save Setup"
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.DefaultExt = "dat"
        Me.dlgOpenFile.Filter = "Data files(*.dat)|*.dat"
        Me.dlgOpenFile.InitialDirectory = "c:\archives"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuCommunication})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(720, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuOpen, Me.ToolStripMenuItem1, Me.mnuPrint, Me.ToolStripMenuItem2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(131, 22)
        Me.mnuSave.Text = "Save As. . ."
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(131, 22)
        Me.mnuOpen.Text = "Open. . ."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(128, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(131, 22)
        Me.mnuPrint.Text = "Print. . ."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(128, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(131, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuCommunication
        '
        Me.mnuCommunication.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuComport, Me.mnuLinetype})
        Me.mnuCommunication.Name = "mnuCommunication"
        Me.mnuCommunication.Size = New System.Drawing.Size(91, 20)
        Me.mnuCommunication.Text = "Communication"
        '
        'mnuComport
        '
        Me.mnuComport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCom1, Me.mnuCom2, Me.mnuCom3, Me.mnuCom4})
        Me.mnuComport.Name = "mnuComport"
        Me.mnuComport.Size = New System.Drawing.Size(115, 22)
        Me.mnuComport.Text = "Comport"
        '
        'mnuCom1
        '
        Me.mnuCom1.Name = "mnuCom1"
        Me.mnuCom1.Size = New System.Drawing.Size(101, 22)
        Me.mnuCom1.Text = "Com1"
        '
        'mnuCom2
        '
        Me.mnuCom2.Name = "mnuCom2"
        Me.mnuCom2.Size = New System.Drawing.Size(101, 22)
        Me.mnuCom2.Text = "Com2"
        '
        'mnuCom3
        '
        Me.mnuCom3.Name = "mnuCom3"
        Me.mnuCom3.Size = New System.Drawing.Size(101, 22)
        Me.mnuCom3.Text = "Com3"
        '
        'mnuCom4
        '
        Me.mnuCom4.Name = "mnuCom4"
        Me.mnuCom4.Size = New System.Drawing.Size(101, 22)
        Me.mnuCom4.Text = "Com4"
        '
        'mnuLinetype
        '
        Me.mnuLinetype.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRS232, Me.mnuRS485})
        Me.mnuLinetype.Name = "mnuLinetype"
        Me.mnuLinetype.Size = New System.Drawing.Size(115, 22)
        Me.mnuLinetype.Text = "Linetype"
        '
        'mnuRS232
        '
        Me.mnuRS232.Name = "mnuRS232"
        Me.mnuRS232.Size = New System.Drawing.Size(105, 22)
        Me.mnuRS232.Text = "RS232"
        '
        'mnuRS485
        '
        Me.mnuRS485.Name = "mnuRS485"
        Me.mnuRS485.Size = New System.Drawing.Size(105, 22)
        Me.mnuRS485.Text = "RS485"
        '
        'srlPort
        '
        Me.srlPort.BaudRate = 2400
        Me.srlPort.ReadBufferSize = 256
        Me.srlPort.WriteBufferSize = 256
        '
        'fclsWheelCounter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 494)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "fclsWheelCounter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wheel Detector System Setup -  "
        Me.TabControl1.ResumeLayout(False)
        Me.tabMainModule.ResumeLayout(False)
        Me.grpAutoDetect.ResumeLayout(False)
        Me.grpMainModSetup.ResumeLayout(False)
        Me.grpMainModSetup.PerformLayout()
        Me.tabWheelSensor.ResumeLayout(False)
        Me.grpSensorScan.ResumeLayout(False)
        Me.grpIdNumber.ResumeLayout(False)
        Me.grpIdNumber.PerformLayout()
        Me.grpCoilData.ResumeLayout(False)
        Me.grpCoilData.PerformLayout()
        Me.tabDateTime.ResumeLayout(False)
        Me.tabDateTime.PerformLayout()
        Me.grpDateTime.ResumeLayout(False)
        Me.tabDiagnostics.ResumeLayout(False)
        Me.grpMonitor.ResumeLayout(False)
        Me.grpScanDiag.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
