' Handles the form's events for talking to modules over srlPort, and for the port settings, the
' clock and saving to a file. Each send handler builds a frame and passes it to UniRead. A send
' counts as good only when blnReceived is set and the two data chars echoed in the reply match the
' two that were sent. The monitor handler instead loops on Application.DoEvents, waiting for
' blnReceived or blnStopped. It parses strRxdata into per-frame coil readings kept in
' intInitialCoilValues and intChange. Checking the RS232 menu item makes each send handler skip
' seven leading reply chars and wait for seven more bytes.
Option Strict On
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

    Private Sub btnSendDateTime_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendDateTime.Click
        'Purpose: To set the date and time in a module with time stamp option
        blnfirstmonitor = False
        Dim bytL As Byte
        Dim bytErrOffset As Byte = 0
        Dim strDaTi As String
        Dim strChar As String
        Dim strSendData As String
        Dim strData As String = ""
        Try
            ' Timer1 is stopped for the whole exchange so the clock does not tick during the
            ' download, and the Finally block always restarts it.
            Timer1.Enabled = False
            With lblDTStatus
                .Text = " Downloading. . ."
                .Refresh()
            End With
            btnSendDateTime.Enabled = False
            btnReadDateTime.Enabled = False
            grpDateTime.Refresh()
            Cursor.Current = Cursors.WaitCursor

            blnReceived = False
            lblUnitStamp.Text = ""
            ' MakeStamp runs once before the loop, which then reads three entries from stamp; the
            ' verify compares each entry with exactly two reply chars, so an entry that is not two
            ' chars long always fails.
            MakeStamp()
            ' The option only chooses the command char, 153 or 152; the rest of the frame is the
            ' same either way.
            If optWSDateTime.Checked Then
                strChar = Chr(153)
            Else
                strChar = Chr(152)
            End If

            ' The offset does two things: it raises the byte threshold and moves the start of the
            ' reply window, e.g. threshold 11 and window from index 7 in RS232 mode, threshold 4
            ' and index 0 otherwise.
            If mnuRS232.Checked Then bytErrOffset = 7

            srlPort.ReceivedBytesThreshold = 4 + bytErrOffset

            If srlPort.IsOpen = False Then srlPort.Open()
            ' There is one pass per stamp entry, tagged Chr(160 + bytL), so the index chars 160,
            ' 161 and 162 go out in that order; the first failure ends the handler and the later
            ' entries are never sent.
            For bytL = 0 To 2
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
                strDaTi = stamp(bytL)
                ' The frame is STX, command, index, ".", two stamp chars and ETX, seven chars in
                ' all.
                strSendData = ControlChars.Stx & strChar & Chr(160 + bytL) & "." & strDaTi & ControlChars.Etx
                UniRead(strSendData, strData, blnAutoDetect)
                If blnReceived Then
                    ' Of the four chars taken from the offset, the outer two are dropped, leaving
                    ' the echoed pair: zero-based reply chars 8 and 9 in RS232 mode, 1 and 2
                    ' otherwise. A reply shorter than offset plus four throws, and MainErrorTrap
                    ' handles it.
                    strData = strData.Substring(bytErrOffset, 4) 'justify valid data
                    strData = strData.Substring(1, 2)
                    lblDTStatus.Text = " Download complete."
                    If strData <> strDaTi Then
                        MessageBox.Show("Verify Error.", "Communication Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        lblDTStatus.Text = " Download failure."
                        With srlPort
                            .DiscardOutBuffer()
                            .DiscardInBuffer()
                        End With
                        Exit Sub
                    End If
                Else
                    lblDTStatus.Text = " Download failure."
                    With srlPort
                        .DiscardInBuffer()
                        .DiscardOutBuffer()
                    End With
                    ' The Finally block still runs after this Exit Sub, re-enabling the buttons
                    ' and the timer; its IsOpen check means the port is not closed a second time.
                    If srlPort.IsOpen Then srlPort.Close()
                    Exit Sub
                End If
                ' The flag is cleared so the next pass acts only on its own reply.
                blnReceived = False
            Next

        Catch ex As Exception
            ' Whichever way the handler ends, the Finally block closes the port and restores the
            ' cursor, the buttons and the timer.
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default
            btnSendDateTime.Enabled = True
            btnReadDateTime.Enabled = True
            Timer1.Enabled = True
        End Try
    End Sub


    Private Sub btnSendIdNum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendIdNum.Click
        'Purpose: To change the ID numbers in a module
        Dim bytErrOffset As Byte = 0
        Dim strSendData As String
        Dim strSetIDNum As String
        Dim strData As String = ""
        Dim bytNewIDnum As Byte
        Dim bytOldIDnum As Byte
        Try
            grpCoilData.Refresh()
            grpIdNumber.Refresh()
            grpAutoDetect.Refresh()
            ' Only the old ID box is checked for being empty. Exiting here still runs Finally,
            ' which re-enables four buttons that were never disabled.
            If txtIdNum.Text = "" Then
                MessageBox.Show("ID numbers required.", "Change ID number", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            btnSendCoilData.Enabled = False
            btnReadCoilData.Enabled = False
            btnReadIdNum.Enabled = False
            btnAutoDetect.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            blnReceived = False
            With lblWSStatus
                .Text = " Downloading. . ."
                .Refresh()
            End With


            ' Both boxes hold hex text, which Val reads through the "&H" prefix, e.g. "1A" gives
            ' 26 and "FF" gives 255; a value above 255 makes CByte throw an overflow, which lands
            ' in MainErrorTrap.
            bytNewIDnum = CByte(Val("&H" & txtNewIDNum.Text))
            strSetIDNum = Chr(0) & Chr(bytNewIDnum)
            bytOldIDnum = CByte(Val("&H" & txtIdNum.Text))
            ' The frame goes to the old ID with command char 213, and its data pair is Chr(0)
            ' followed by the new ID, so the echo must carry those same two chars.
            strSendData = ControlChars.Stx & Chr(bytOldIDnum) & Chr(213) & "." & strSetIDNum & ControlChars.Etx

            If mnuRS232.Checked Then bytErrOffset = 7

            If srlPort.IsOpen = False Then srlPort.Open()
            With srlPort
                .ReceivedBytesThreshold = 4 + bytErrOffset
                .DiscardInBuffer()
                .DiscardOutBuffer()
            End With
            UniRead(strSendData, strData, blnAutoDetect)
            If blnReceived Then
                ' The reply window is the same one the date-time send uses: four chars from the
                ' offset, then the middle two.
                strData = strData.Substring(bytErrOffset, 4) 'justify valid data
                strData = strData.Substring(1, 2)
                If strData <> strSetIDNum Then
                    MessageBox.Show("Verify Error.", "Communication Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    lblWSStatus.Text = " Download failure."
                    Exit Sub
                End If
            Else
                lblWSStatus.Text = " Download failure."
                Exit Sub
            End If

            txtMMIdNum.Text = txtIdNum.Text
            lblWSStatus.Text = " Download complete."

        Catch ex As Exception
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default
            btnSendCoilData.Enabled = True
            btnReadCoilData.Enabled = True
            btnReadIdNum.Enabled = True
            btnAutoDetect.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' Runs one pass per setup line plus one more pass. The extra pass sends two zero chars to mark
    ''' the end of the unit list. The first failed or mismatched echo stops the send, and the status
    ''' keeps its failure.
    ''' </summary>
    Private Sub btnSendModSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendModSetup.Click
        'Purpose: To send a list of Setme's from the setup listbox.
        Dim bytErrOffset As Byte = 0
        Dim bytL As Integer
        Dim strSetIDNum As String
        Dim strSendData As String
        Dim strData As String = ""
        blnfirstmonitor = False
        Try
            With lblMMStatus
                .Text = " Downloading. . ."
                .Refresh()
            End With
            blnReceived = False
            Cursor.Current = Cursors.WaitCursor
            If mnuRS232.Checked Then bytErrOffset = 7
            ' The threshold here is six bytes plus the offset, two more than the other sends, but
            ' the reply window read is still four chars from the offset.
            srlPort.ReceivedBytesThreshold = 6 + bytErrOffset
            If srlPort.IsOpen = False Then srlPort.Open()
            ' With an empty list the loop runs once, at index 0, and sends only the terminator
            ' pair.
            For bytL = 0 To lstSetup.Items.Count
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
                If bytL = lstSetup.Items.Count Then 'because we send an extra line here.
                    ' The guard matters because SetSelected(0, ...) throws on an empty list.
                    If lstSetup.Items.Count > 0 Then lstSetup.SetSelected(0, False)
                    strSetIDNum = Chr(0) & Chr(0) 'Setup.Units completed.
                Else
                    lstSetup.SetSelected(bytL, True)
                    ' UnitInfo(bytL) supplies the two data chars for setup line bytL; the echo
                    ' check compares exactly two chars, so it must return a two-char string.
                    strSetIDNum = UnitInfo(bytL)
                End If
                ' Chr(bytL) is the line index, so the terminator pass carries index Count: three
                ' lines send 0, 1 and 2 with unit data, then 3 with two zero chars.
                strSendData = ControlChars.Stx & Chr(152) & Chr(bytL) & "." & strSetIDNum & ControlChars.Etx
                UniRead(strSendData, strData, blnAutoDetect)
                If blnReceived Then
                    strData = strData.Substring(bytErrOffset, 4) 'justify valid data
                    strData = strData.Substring(1, 2)
                    If strData <> strSetIDNum Then
                        MsgBox("Verify Error.", MsgBoxStyle.Critical, "Communication Error")
                        lblMMStatus.Text = " Download failure."
                        Exit Sub
                    End If
                Else
                    lblMMStatus.Text = " Download failure."
                    Exit Sub
                End If
                blnReceived = False
            Next
            lblMMStatus.Text = " Download complete."

        Catch ex As Exception
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Private Sub btnStartMon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStartMon.Click
        'Purpose: To monitor coil conditions and modulewide
        blnfirstmonitor = True
        ' strRxdata and blnReceived are filled outside this handler while the loop waits, so both
        ' are cleared first and only data arriving after the start is parsed.
        strRxdata = ""
        Dim blnFound As Boolean = False
        Dim bytByte1 As Byte
        Dim bytByte2 As Byte
        Dim bytCoilStart As Byte
        Dim intCoilValue As Integer
        Dim intSignBit As Integer
        Dim bytItem As Integer
        Dim bytFrame As Integer
        Dim lstItem As ListViewItem
        Dim intDrift As Integer
        Dim strItemValue As String
        Dim strMonData As String = ""
        lstMonitor.Items.Clear()
        Try
            ' Both arrays are indexed by frame number and keep earlier values through ReDim
            ' Preserve; further down they grow whenever a higher frame number appears.
            ReDim Preserve intInitialCoilValues(bytMaxUnitMonitoring)
            ReDim Preserve intChange(bytMaxUnitMonitoring)
            blnStopped = False
            blnReceived = False
            btnStartMon.Enabled = False
            btnStopMon.Enabled = True
            btnResetMon.Enabled = False
            btnCheck.Enabled = False
            lblDiagStatus.Text = " On-Line monitor active. . ."

            ' The port is closed before ReadBufferSize changes, because SerialPort does not allow
            ' that property to be set while the port is open.
            If srlPort.IsOpen = True Then srlPort.Close()
            With srlPort
                ' 88 bytes are awaited per read, and 72 of them are parsed as nine 8-char frames.
                .ReceivedBytesThreshold = 88
                .ReadBufferSize = 128
            End With
            If srlPort.IsOpen = False Then srlPort.Open()
            With srlPort
                .DiscardInBuffer()
                .DiscardOutBuffer()
            End With
            ' The loop runs on the UI thread. DoEvents lets the Stop button and the receive side
            ' run, and the body acts only once blnStopped or blnReceived is set.
            Do
                Application.DoEvents()
                If blnStopped = True Or blnReceived = True Then
                    If blnStopped = True Then Exit Do
                    ' A reply under 80 chars ends monitoring at once: the port is closed, the
                    ' threshold and buffer go back to 1 and 16, the buttons are restored, and the
                    ' status label keeps its active text.
                    If Len(strRxdata) < 80 And blnStopped = False Then
                        If srlPort.IsOpen Then srlPort.Close()
                        With srlPort
                            .ReceivedBytesThreshold = 1
                            .ReadBufferSize = 16
                        End With
                        btnStartMon.Enabled = True
                        btnStopMon.Enabled = False
                        btnResetMon.Enabled = True
                        btnCheck.Enabled = True
                        Exit Sub
                    End If
                    blnReceived = False
                    blnprocessing = True
                    ' The 72-char slice is anchored at an STX: if the char three places after the
                    ' first STX is ETX, the slice starts there; otherwise the next STX is searched
                    ' for from two chars later. E.g. STX at 1 and ETX at 4 keeps position 1.
                    bytByte1 = CByte(InStr(strRxdata, ControlChars.Stx, CompareMethod.Binary))
                    If Mid(strRxdata, bytByte1 + 3, 1) = ControlChars.Etx Then
                        strRxdata = Mid(strRxdata, bytByte1, 72)
                    Else
                        bytByte2 = CByte(InStr(bytByte1 + 2, strRxdata, ControlChars.Stx, CompareMethod.Binary))
                        strRxdata = Mid(strRxdata, bytByte2, 72)
                    End If

                    ' Starts 1, 9, … 65 give nine frames. Within each frame, char 2 is the frame
                    ' number and chars 6 and 7 hold the reading.
                    For bytCoilStart = 1 To 65 Step 8 'The Frames
                        blnFound = False
                        strMonData = Mid(strRxdata, bytCoilStart, 8)
                        bytFrame = Asc(Mid(strMonData, 2, 1))
                        bytByte1 = CByte(Asc(Mid(strMonData, 6, 1))) 'MSB
                        bytByte2 = CByte(Asc(Mid(strMonData, 7, 1))) 'LSB
                        intSignBit = bytByte1 And &H80
                        ' The reading is the 16-bit value divided by 4 and truncated, e.g. MSB
                        ' &H12 and LSB &H34 give 4660 / 4 = 1165; MSB &HFF and LSB &HFC give
                        ' 16383, and since the top bit is set that becomes 16383 − 16384 = −1.
                        intCoilValue = CInt(Int(((bytByte1 * 256 + bytByte2)) / 4))
                        If intSignBit = &H80 Then
                            intCoilValue -= 16384 'because &HC000 is the offset used for negative numbers.
                        End If
                        strItemValue = CStr(intCoilValue)
                        If lstMonitor.Items.Count > 0 Then
                            ' Rows are matched on column 0, which holds the frame number as text;
                            ' the columns are frame, first reading, latest reading and drift.
                            For bytItem = 0 To lstMonitor.Items.Count - 1 'search our monitor for the data from the frame
                                If bytFrame = CInt(lstMonitor.Items(bytItem).Text) Then
                                    lstMonitor.Items(bytItem).SubItems(2).Text = strItemValue 'we found it, so lets update the treshold
                                    ' When Odd returns True for the frame number, drift is latest
                                    ' minus first; otherwise it is first minus latest. With first
                                    ' 100 and latest 90, that gives −10 in one case and 10 in the
                                    ' other.
                                    If Odd(CStr(bytFrame)) Then  'Coil readings are read in pairs.
                                        intDrift = (intCoilValue - intInitialCoilValues(bytFrame))
                                    Else
                                        intDrift = (intInitialCoilValues(bytFrame) - intCoilValue)
                                    End If
                                    lstMonitor.Items(bytItem).SubItems(3).Text = CStr(intDrift)
                                    intChange(bytFrame) = intCoilValue 'keep updating the frame on our array so we can see where coils stand individually
                                    blnFound = True
                                    Exit For
                                End If
                            Next
                        End If
                        ' The first time a frame is seen, it gets a row whose first reading
                        ' becomes the baseline for all later drift, with drift and the intChange
                        ' entry both starting at 0.
                        If blnFound = False Then
                            'if array dimensions are not big enough reset them.
                            If bytFrame > bytMaxUnitMonitoring Then
                                ' The arrays grow before being indexed with the new frame number,
                                ' and bytMaxUnitMonitoring tracks the largest frame seen so the
                                ' next start keeps that size.
                                ReDim Preserve intChange(bytFrame)
                                ReDim Preserve intInitialCoilValues(bytFrame)
                                bytMaxUnitMonitoring = CByte(bytFrame)
                            End If
                            lstItem = lstMonitor.Items.Add(CStr(bytFrame))
                            lstItem.SubItems.Add(strItemValue)
                            intInitialCoilValues(bytFrame) = CInt(strItemValue)
                            lstItem.SubItems.Add("0")
                            lstItem.SubItems.Add("0")
                            intChange(bytFrame) = 0
                        End If
                        ' DoEvents between frames keeps the form responsive, but a Stop click is
                        ' only acted on after the whole packet has been parsed.
                        Application.DoEvents()
                    Next
                    blnprocessing = False
                    ' strRxdata is emptied after each packet, so the next reply is parsed on its
                    ' own.
                    strRxdata = ""
                    If blnStopped = True Then Exit Do
                End If
            Loop 'monitor ends
            ' This point is reached only through a stop. The Stop handler has already disabled its
            ' own button, so only the other three buttons are re-enabled.
            With srlPort
                .DiscardInBuffer()
                .DiscardOutBuffer()
            End With
            If srlPort.IsOpen = True Then srlPort.Close()
            btnStartMon.Enabled = True
            btnResetMon.Enabled = True
            btnCheck.Enabled = True
            lblDiagStatus.Text = " Ok\Ready"

        Catch ex As Exception
            MainErrorTrap()
            ' The exception path restores the buttons but leaves the port as it was.
            btnStartMon.Enabled = True
            btnStopMon.Enabled = False
            btnResetMon.Enabled = True
            btnCheck.Enabled = True
        End Try
    End Sub


    Private Sub btnStopMon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStopMon.Click
        'Purpose: To stop monitoring events
        blnStopped = True
        ' The handler only raises the flag; the monitor loop sees it on its next DoEvents pass and
        ' does the port cleanup itself.
        btnStopMon.Enabled = False
    End Sub


    Private Sub fclsWheelCounter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Purpose: To initialize Main form
        InitRead()
        ' The title gets the Major.Minor part of the assembly version.
        Me.Text = Me.Text & " Version " & My.Application.Info.Version.Major & "." &
                                           My.Application.Info.Version.Minor
        ' Frame chars above 127, such as 152, 153 and 213, reach the port through this encoding.
        srlPort.Encoding = System.Text.Encoding.GetEncoding(gstrEncoding)
    End Sub

    Private Sub lstAutoDetect_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstAutoDetect.DoubleClick
        'Purpose: To enable the user to double click on a given ID # to autofill the ID # boxes
        txtMMIdNum.Text = CStr(lstAutoDetect.SelectedItem)
        txtIdNum.Text = CStr(lstAutoDetect.SelectedItem)
    End Sub

    Private Sub lstSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstSetup.Click
        'Purpose: To display information about each unit
        If lstSetup.SelectedItems.Count > 0 Then
            ' Each setup line starts with an 8-char mode name ("Normal  ", "Reverse " or
            ' "Disabled") and holds the ID in chars 12–13 (1-based); any other prefix leaves the
            ' option buttons unchanged.
            Dim strSelection As String = lstSetup.SelectedItem.ToString.Substring(0, 8)
            If strSelection = "Normal  " Then
                optAutoNormal.Checked = True
            ElseIf strSelection = "Reverse " Then
                optAutoReverse.Checked = True
            ElseIf strSelection = "Disabled" Then
                optAutoDisable.Checked = True
            End If
            txtMMIdNum.Text = Mid(CStr(lstSetup.SelectedItem), 12, 2)
            txtIdNum.Text = txtMMIdNum.Text
        End If
    End Sub

    ''' <summary>
    ''' The four COM handlers differ only in the port name. Each leaves exactly one COM item checked
    ''' and refreshes strLinetype from the RS485 item before InitWrite runs.
    ''' </summary>
    Private Sub mnuCom1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCom1.Click
        'Purpose: To save the serial port COM1
        mnuCom1.Checked = True
        mnuCom2.Checked = False
        mnuCom3.Checked = False
        mnuCom4.Checked = False
        srlPort.PortName = "COM1"
        If mnuRS485.Checked Then
            strLinetype = "RS485"
        Else
            strLinetype = "RS232"
        End If
        InitWrite()
    End Sub

    Private Sub mnuCom2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCom2.Click
        'Purpose: To save the serial port COM2
        mnuCom1.Checked = False
        mnuCom2.Checked = True
        mnuCom3.Checked = False
        mnuCom4.Checked = False
        srlPort.PortName = "COM2"
        If mnuRS485.Checked Then
            strLinetype = "RS485"
        Else
            strLinetype = "RS232"
        End If
        InitWrite()
    End Sub


    Private Sub mnuCom3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCom3.Click
        'Purpose: To save the serial port COM3
        mnuCom1.Checked = False
        mnuCom2.Checked = False
        mnuCom3.Checked = True
        mnuCom4.Checked = False
        srlPort.PortName = "COM3"
        If mnuRS485.Checked Then
            strLinetype = "RS485"
        Else
            strLinetype = "RS232"
        End If
        InitWrite()
    End Sub

    Private Sub mnuCom4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCom4.Click
        'Purpose: To save the serial port COM4
        mnuCom1.Checked = False
        mnuCom2.Checked = False
        mnuCom3.Checked = False
        mnuCom4.Checked = True
        srlPort.PortName = "COM4"
        If mnuRS485.Checked Then
            strLinetype = "RS485"
        Else
            strLinetype = "RS232"
        End If
        InitWrite()
    End Sub

    Private Sub mnuRS232_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRS232.Click
        ' Checking RS232 is also what makes the send handlers use the seven-char reply offset.
        mnuRS232.Checked = True
        mnuRS485.Checked = False
        strLinetype = "RS232"
        InitWrite()
    End Sub

    Private Sub mnuRS485_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRS485.Click
        mnuRS485.Checked = True
        mnuRS232.Checked = False
        strLinetype = "RS485"
        InitWrite()
    End Sub

    Private Sub tabMainModule_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tabMainModule.Leave
        'Purpose: To detect when the tab is changed
        btnScanStop.PerformClick()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        'Purpose: To update the clock
        Dim bytItem As Byte
        Dim dtmDateTime As Date = Now
        ' The "s" format gives yyyy-MM-ddTHH:mm:ss. Taking two chars at positions 3, 6, 9, 12, 15
        ' and 18 yields yyMMddHHmmss, twelve digits in the same layout the module stamp uses.
        Dim strDateTime As String = dtmDateTime.ToString("s")
        Dim strStamp As String = ""
        lblCurrentTime.Text = dtmDateTime.ToLongTimeString
        For bytItem = 3 To 18 Step 3
            strStamp += Mid(strDateTime, bytItem, 2)
        Next
        lblCurrentStamp.Text = strStamp
    End Sub

    Private Sub txtComments_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtComments.TextChanged
        ' Any edit to the comments marks the work unsaved; only a completed save sets blnSaved
        ' back to True.
        blnSaved = False
    End Sub

    Private Sub txtMMIdNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMMIdNum.KeyPress
        'Purpose: To filter what can be keyed in
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case 65 To 70
            Case 97 To 102
            Case Else
                e.Handled = True
        End Select
    End Sub


    Private Sub txtMMIdNum_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMMIdNum.LostFocus
        'Purpose: To add a zero when a single number is entered
        txtMMIdNum.Text = txtMMIdNum.Text.PadLeft(2, "0"c)
        txtIdNum.Text = txtMMIdNum.Text
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim dtmNow As Date = Now
        ' The clock runs only while page 2 is selected, and it starts with a cleared unit stamp
        ' and fresh date and time labels.
        If TabControl1.SelectedIndex = 2 Then
            lblUnitStamp.Text = ""
            lblCurrentDate.Text = dtmNow.ToLongDateString
            lblCurrentTime.Text = dtmNow.ToLongTimeString
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub txtIdNum_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtIdNum.DoubleClick
        ' The keypad is shown modeless, so the form stays usable while it is open; IntTextIndex is
        ' set to 1 here and on focus alike.
        IntTextIndex = 1
        dlgKeyPad.Show()
    End Sub

    Private Sub txtIdNum_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIdNum.GotFocus
        IntTextIndex = 1
    End Sub

    ''' <summary>
    ''' One handler filters both the old and the new ID boxes with the same hex rule as the module
    ''' ID box.
    ''' </summary>
    Private Sub txtIdNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewIDNum.KeyPress, txtIdNum.KeyPress
        'Purpose: To filter what can be keyed in
        Select Case Asc(e.KeyChar)
            Case 8 'Backspace
            Case 48 To 57 'numbers 0 - 9
            Case 65 To 70 'letters A - F
            Case 97 To 102
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub txtThreshold1N_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtThreshold1N.LostFocus
        'Purpose: To add a zero when a single number is entered
        txtThreshold1N.Text = txtThreshold1N.Text.PadLeft(2, "0"c)
    End Sub

    Private Sub txtThreshold1P_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtThreshold1P.LostFocus
        'Purpose: To add a zero when a single number is entered
        txtThreshold1P.Text = txtThreshold1P.Text.PadLeft(2, "0"c)
    End Sub

    Private Sub txtThreshold2N_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtThreshold2N.LostFocus
        'Purpose: To add a zero when a single number is entered
        txtThreshold2N.Text = txtThreshold2N.Text.PadLeft(2, "0"c)
    End Sub

    Private Sub txtThreshold2P_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtThreshold2P.LostFocus
        'Purpose: To add a zero when a single number is entered
        txtThreshold2P.Text = txtThreshold2P.Text.PadLeft(2, "0"c)
    End Sub

    Private Sub tabDiagnostics_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tabDiagnostics.Leave
        'Purpose: If user clicks off of the scan tab, scan should stop
        btnStopMon.PerformClick()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSave.Click
        'Purpose: To save various settings in a radiolist format
        Dim intItem As Integer
        Dim strUnitsCount As String
        Dim strDia As String
        Dim strMwc As String
        Dim strFileName As String
        Dim strMsg As String
        Dim bytWheelComp As Byte
        Try
            ' MWC is written as 1 only when the box is checked; otherwise the Byte keeps its
            ' default of 0.
            If chkWheelComp.Checked = True Then bytWheelComp = 1
            ' The diagnose list alone is not enough to save; the save goes ahead only if there are
            ' setup lines or comment text.
            If lstSetup.Items.Count = 0 And txtComments.Text = "" Then
                MessageBox.Show("Nothing to save.", "File Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If dlgSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The file starts with three header lines: the setup count, the diagnose count and
                ' the MWC flag. Then come that many setup lines, that many diagnose lines, and
                ' finally the comment, which is written only when it is not empty.
                strUnitsCount = "SITEM=" & lstSetup.Items.Count.ToString
                strDia = "DITEM=" & lstDiagnose.Items.Count.ToString
                strMwc = "MWC=" & bytWheelComp.ToString
                strFileName = dlgSaveFile.FileName
                ' File number 1 is fixed, and Output mode replaces any existing file of that name.
                FileOpen(1, strFileName, OpenMode.Output, OpenAccess.Write)
                WriteLine(1, strUnitsCount)
                WriteLine(1, strDia)
                WriteLine(1, strMwc)
                For intItem = 0 To lstSetup.Items.Count - 1
                    ' WriteLine writes each item in the VB file format, with strings enclosed in
                    ' quotes, so a reader must use the matching Input functions.
                    WriteLine(1, lstSetup.Items(intItem))
                Next
                If lstDiagnose.Items.Count <> 0 Then
                    For intItem = 0 To lstDiagnose.Items.Count - 1
                        WriteLine(1, lstDiagnose.Items(intItem))
                    Next
                End If
                If txtComments.Text <> "" Then
                    WriteLine(1, txtComments.Text)
                End If
                FileClose(1)
                With lblMMStatus
                    .Text = " " & strFileName
                    .ForeColor = Color.Black
                End With
                blnSaved = True
            End If

        Catch ex As Exception
            ' File number 1 is closed here too, so a failed save does not keep it open for the
            ' next attempt.
            FileClose(1)
            ' Err.Number and Err.Description are filled by the VB runtime from the caught
            ' exception.
            strMsg = "Error #" & CStr(Err.Number) & vbCr
            strMsg = strMsg & Err.Description
            MessageBox.Show(strMsg, "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
