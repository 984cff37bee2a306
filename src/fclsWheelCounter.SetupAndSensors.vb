' Configures a list of counting units and talks to them over the serial port to auto-detect bus
' addresses, run diagnostics, monitor counts and send coil settings. Every exchange follows the
' same order. The port is opened if closed, and ReceivedBytesThreshold is set to 4 plus a prefix
' length that applies only when mnuRS232 is checked. Both buffers are discarded, a frame of Stx,
' address byte, command byte(s) and Etx goes through UniRead, and blnReceived is checked before
' the 4 reply bytes after the prefix are used. The flags blnAutoDetect, g_blnAutoDetect and
' blnStopped are shared with the button handlers, and each long loop calls Application.DoEvents so
' Stop clicks can reach them.
Imports System.IO.Ports

Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

#Region "Setup Buttons"

    ''' <summary>
    ''' Validates the hex ID in txtMMIdNum, rejects duplicates through UnitExists, and appends the
    ''' entry built by NewUnit to lstSetup.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Cleared on every click, even one that is then rejected, so any attempted change counts
        ' as unsaved.
        blnSaved = False

        If txtMMIdNum.Text = "" Then

            MessageBox.Show("An ID number is required.", "Add", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub

        End If

        ' The ID is hex, as Auto-detect lists it, so "0A" is taken as 10; text that is not hex is 0,
        ' which is rejected.
        If Val("&H" & txtMMIdNum.Text) < 4 Then

            MessageBox.Show("ID number must be greater than/equal to 4.", "Add", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

            txtMMIdNum.Text = ""

            Exit Sub

        End If

        ' Runs only after both ID checks pass, so the duplicate test never sees an empty or
        ' too-small ID.
        If UnitExists() Then

            MessageBox.Show("That ID number already exists.", "Add", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            lstSetup.Items.Add(NewUnit)

            ' With at least one entry, the list buttons are usable again; btnDelete and
            ' btnDeleteAll turn them off when the list becomes empty.
            btnSendModSetup.Enabled = True
            btnReplace.Enabled = True
            btnDelete.Enabled = True
            btnDeleteAll.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Overwrites the selected entry in place with NewUnit, so the list order and the positions the
    ''' scan loops use are kept; the same lower bound of 4 as Add applies.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnReplace.Click

        Dim i As Integer

        i = lstSetup.SelectedIndex

        If i = -1 Then

            MessageBox.Show("Nothing selected to replace.", "Replace", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            If Val("&H" & txtMMIdNum.Text) < 4 Then

                MessageBox.Show("ID number must be greater than/equal to 4.", "Add", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                txtMMIdNum.Text = ""

                Exit Sub

            End If

            ' NewUnit is read from the current text boxes, so the replacement reflects whatever is
            ' typed now, not the old entry.
            lstSetup.Items(i) = NewUnit()

        End If

    End Sub

    ''' <summary>
    ''' Removes the selected entry; when the last one goes, the buttons that need entries are
    ''' disabled to match the empty list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim i As Integer

        i = lstSetup.SelectedIndex

        If i = -1 Then

            MessageBox.Show("Nothing selected to delete.", "Delete", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            lstSetup.Items.RemoveAt(i)

            If lstSetup.Items.Count = 0 Then

                btnSendModSetup.Enabled = False
                btnReplace.Enabled = False
                btnDelete.Enabled = False
                btnDeleteAll.Enabled = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Only No and Yes are offered, so any answer other than No clears the whole list, the module
    ''' count label and the list buttons.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnDeleteAll.Click

        Dim r As DialogResult

        r = MessageBox.Show("Are you sure?", "Confirm Delete", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If r = DialogResult.No Then

            Exit Sub

        Else

            lstSetup.Items.Clear()

            lblModCount.Text = ""

            btnSendModSetup.Enabled = False
            btnReplace.Enabled = False
            btnDelete.Enabled = False
            btnDeleteAll.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Asks before wiping the comments box; anything but Yes leaves it untouched.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnClear.Click

        Dim r As DialogResult

        r = MessageBox.Show("Are you sure?", "Confirm Clear", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If r = DialogResult.Yes Then

            txtComments.Text = ""

        End If

    End Sub

#End Region

#Region "AutoDetect"

    ''' <summary>
    ''' Probes each address from 4 to 31 with command byte 213 and lists each one that answers as
    ''' two-digit hex. The loop also ends early when g_blnAutoDetect goes False, which a second
    ''' click on the button does while DoEvents runs.
    ''' </summary>
    Public Sub AutoDetect()

        Dim strAddress As String = ""
        Dim bytCount As Byte
        Dim intCount As Integer
        Dim bytOffSet As Byte = 0
        Dim strTemp As String
        Dim strCommand As String

        blnfirstmonitor = False

        On Error GoTo MainErrorTrap

        Err.Clear()

        btnSendCoilData.Enabled = False
        btnReadCoilData.Enabled = False
        btnReadIdNum.Enabled = False

        btnAutoDetect.Text = "Stop"

        lstAutoDetect.Items.Clear()

        blnAutoDetect = True

        ' On the RS232 link each reply carries 4 extra leading bytes, so the threshold becomes 8
        ' and the reply is read from offset 4.
        If mnuRS232.Checked = True Then

            bytOffSet = 4

        End If

        srlPort.ReceivedBytesThreshold = 4 + bytOffSet

        If Not srlPort.IsOpen Then

            srlPort.Open()

        End If

        With lblAutoDetect

            .Text = "Auto-detecting. . .  Please wait."

            .Refresh()

        End With

        With lblWSStatus

            .Text = " Auto-detect in progress."

            .Refresh()

        End With

        ' That is 28 addresses, one progress-bar step each.
        For bytCount = 4 To 31

            ' Checked before each address, so a Stop takes effect after the current probe
            ' finishes.
            If Not g_blnAutoDetect Then Exit For

            With srlPort

                ' Clearing both buffers keeps a late reply from the previous address from being
                ' taken as this address's answer.
                .DiscardInBuffer()
                .DiscardOutBuffer()

            End With

            With pgbAutoDetect

                .Value = .Value + 1

                .Refresh()

            End With

            ' For example, address 10 sends Stx, Chr(10), Chr(213), Etx.
            strCommand = Stx & Chr(bytCount) & Chr(213) & Etx

            UniRead(strCommand, strAddress, blnAutoDetect)

            If blnReceived Then

                strAddress = strAddress.Substring(bytOffSet, 4)

                ' Hex(10) is "A", padded to "0A", the same hex form btnAdd reads back through
                ' Val("&H" & ...).
                strTemp = Hex(bytCount)

                strTemp = strTemp.PadLeft(2, "0"c)

                lstAutoDetect.Items.Add(strTemp)

                lstAutoDetect.Refresh()

                intCount = intCount + 1

            End If

            Application.DoEvents()

        Next

        If intCount = 0 Then

            lblAutoDetect.Text = "No sensors were detected."

        Else

            lblAutoDetect.Text = intCount & " sensor(s) were detected."

        End If

        ' The same restore steps run whether the loop finished or was stopped; btnAutoDetect is
        ' re-enabled because btnSendCoilData disables it.
        If srlPort.IsOpen Then

            srlPort.Close()

        End If

        pgbAutoDetect.Value = 0

        blnAutoDetect = False
        g_blnAutoDetect = False

        btnSendCoilData.Enabled = True
        btnReadCoilData.Enabled = True
        btnReadIdNum.Enabled = True
        btnAutoDetect.Enabled = True

        Cursor.Current = Cursors.Default

        lblWSStatus.Text = " Auto-detect complete."

        btnAutoDetect.Text = "Start"

        Exit Sub

' After MainErrorTrap reports the error, the flags and buttons are reset so the next click starts
' a fresh scan.
MainErrorTrap:

        MainErrorTrap()

        pgbAutoDetect.Value = 0

        blnAutoDetect = False
        g_blnAutoDetect = False

        btnSendCoilData.Enabled = True
        btnReadCoilData.Enabled = True
        btnReadIdNum.Enabled = True

        btnAutoDetect.Text = "Start"

    End Sub

    ''' <summary>
    ''' AutoDetect runs inside the first click, which sets the flag True. A second click during the
    ''' scan re-enters this handler through DoEvents and only flips the flag back to False, which
    ''' the running loop sees at its next address.
    ''' </summary>
    Private Sub btnAutoDetect_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnAutoDetect.Click

        g_blnAutoDetect = Not g_blnAutoDetect

        If g_blnAutoDetect = True Then AutoDetect()

    End Sub

#End Region

#Region "Diagnose"

    ''' <summary>
    ''' Probes each address 4 to 31 with 213. For each unit that answers, it sends the eight
    ''' commands in strCommand, records the reply bytes as hex, checks them against fixed limits and
    ''' adds one row with PASSED or FAILED.
    ''' </summary>
    Private Sub btnCheck_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCheck.Click

        Dim strAddress As String = "" : Dim bytOffSet As Byte = 0
        Dim bytCount As Byte
        Dim intCount As Integer
        ' Indexed by position in strCommand, not by command byte: slot 5 holds the reply to 170,
        ' slot 6 the reply to 165.
        Dim strLastReadValue(7) As String
        Dim strCommand(7) As String
        Dim bytStorage As Byte
        Dim strValue As String
        Dim strTemp As String
        ' Reset to True for each responding unit; any failed check among its eight reads leaves it
        ' False for the rest of that unit.
        Dim blnGoodDiag As Boolean = True
        Dim strResult As String = ""
        Dim strTempReadValue As String
        Dim bytValue As Byte
        Dim strTempAddress As String

        On Error GoTo MainErrorTrap

        Err.Clear()

        strCommand(0) = Chr(0)
        strCommand(1) = Chr(1)
        strCommand(2) = Chr(2)
        strCommand(3) = Chr(3)
        strCommand(4) = Chr(4)
        strCommand(5) = Chr(170)
        strCommand(6) = Chr(165)
        strCommand(7) = Chr(5)

        grpMonitor.Enabled = False
        btnCheck.Enabled = False

        blnfirstmonitor = False

        lstDiagnose.Items.Clear()

        ' The probe uses True, the eight reads use False, and it is set back to True before the
        ' next address.
        blnAutoDetect = True

        If Not srlPort.IsOpen Then

            srlPort.Open()

        End If

        If mnuRS232.Checked Then

            bytOffSet = 4

        End If

        srlPort.ReceivedBytesThreshold = 4 + bytOffSet

        With lblDiagStatus

            .Text = " Scanning . . .  Please wait."

            .Refresh()

        End With

        ' Unlike AutoDetect, this scan has no stop flag and always covers all 28 addresses unless
        ' a read fails or an error occurs.
        For bytCount = 4 To 31

            Application.DoEvents()

            With srlPort

                .DiscardInBuffer()
                .DiscardOutBuffer()

            End With

            strTempAddress = Chr(bytCount)

            With pgbScanDiag

                .Value = .Value + 1

            End With

            strValue = Stx & strTempAddress & Chr(213) & Etx

            UniRead(strValue, strAddress, blnAutoDetect)

            If blnReceived Then

                blnGoodDiag = True

                strAddress = strAddress.Substring(bytOffSet, 4)

                For bytStorage = 0 To 7

                    blnAutoDetect = False

                    strValue = Stx & strTempAddress & strCommand(bytStorage) & Etx

                    UniRead(strValue, strAddress, blnAutoDetect)

                    ' A missing diagnostic reply ends the whole scan: rows already added stay, and
                    ' the port and controls are restored here because Exit Sub skips the cleanup
                    ' further down.
                    If Not blnReceived Then

                        If srlPort.IsOpen Then srlPort.Close()

                        grpMonitor.Enabled = True
                        btnCheck.Enabled = True
                        pgbScanDiag.Value = 0

                        Exit Sub

                    End If

                    strAddress = strAddress.Substring(bytOffSet, 4)

                    Select Case bytStorage

                        ' These commands report one value, taken from the third reply byte (Mid is
                        ' 1-based) and stored as two hex digits.
                        Case 0 To 3, 5 To 6

                            strTemp = Hex(Asc(Mid(strAddress, 3, 1)))

                            If Len(strTemp) = 1 Then strTemp = "0" & strTemp

                            strLastReadValue(bytStorage) = strTemp

                            bytValue = Asc(Mid(strAddress, 3, 1))

                            ' bytValue is byte 3 as a number, so the limits below are decimal.
                            If bytStorage = 0 Then

                                'Lo carrier should be 10/5 * 100
                                If Not bytValue = 5 And Not bytValue = 10 Then blnGoodDiag = False

                            ElseIf bytStorage = 1 Then

                                'Lo cleave should be 14/8 * 255
                                If Not bytValue = 8 And Not bytValue = 14 Then blnGoodDiag = False

                            ElseIf bytStorage = 2 Then

                                'Hi carrier should be 10/5 * 100
                                If Not bytValue = 5 And Not bytValue = 10 Then blnGoodDiag = False

                            ElseIf bytStorage = 3 Then

                                'Hi cleave should be 14/8 * 255
                                If Not bytValue = 8 And Not bytValue = 14 Then blnGoodDiag = False

                            End If

                        ' These commands report two values, stored as "byte3/byte2" in hex.
                        Case Is = 4, 7

                            strTemp = Hex(Asc(Mid(strAddress, 3, 1)))

                            If Len(strTemp) = 1 Then strTemp = "0" & strTemp

                            strTempReadValue = Hex(Asc(Mid(strAddress, 2, 1)))

                            If Len(strTempReadValue) = 1 Then strTempReadValue = "0" & strTempReadValue

                            strLastReadValue(bytStorage) = strTemp & "/" & strTempReadValue

                            If bytStorage = 4 Then

                                ' Val of the hex text gives back the byte value. For example, byte
                                ' 2 of 0x30 is 48, inside 39 to 85; byte 3 must lie in 37 to 80.
                                If Val("&H" & strTempReadValue) < 39 Or Val("&H" & strTempReadValue) > 85 Then blnGoodDiag = False

                                If Val("&H" & strTemp) < 37 Or Val("&H" & strTemp) > 80 Then blnGoodDiag = False

                            ElseIf bytStorage = 7 Then

                                ' Byte 2 must be within 3 of the slot 5 reading and byte 3 within
                                ' 3 of the slot 6 reading. For example, "40" (64) against 0x43
                                ' (67) passes, while 0x44 (68) fails. The ElseIf skips the second
                                ' test once the first has failed.
                                If Math.Abs((Val("&H" & strLastReadValue(5))) - Val("&H" & strTempReadValue)) >= 4 Then

                                    blnGoodDiag = False

                                ElseIf Math.Abs((Val("&H" & strLastReadValue(6))) - Val("&H" & strTemp)) >= 4 Then

                                    blnGoodDiag = False

                                End If

                            End If

                    End Select

                    ' Recomputed after each command; because the flag never returns to True within
                    ' a unit, the value left after the eighth read covers all of them.
                    If blnGoodDiag = False Then

                        strResult = "FAILED"

                    Else

                        strResult = "PASSED"

                    End If

                Next

                ' Columns run in slot order 0, 1, 5, 2, 3, 6, 4, 7, with fixed spacing; the
                ' address is Hex without padding.
                strValue = Space(1) & Hex(bytCount) & Space(7) & strLastReadValue(0) & _
                           Space(2) & strLastReadValue(1) & Space(6) & strLastReadValue(5) & _
                           Space(6) & strLastReadValue(2) & Space(2) & strLastReadValue(3) & _
                           Space(6) & strLastReadValue(6) & Space(4) & strLastReadValue(4) & _
                           Space(4) & strLastReadValue(7)

                lstDiagnose.Items.Add(strValue & Space(3) & strResult)

                intCount = intCount + 1

                blnAutoDetect = True

            End If

        Next

        If intCount = 0 Then

            lblDiagStatus.Text = " No sensors were detected."

        Else

            lblDiagStatus.Text = " " & intCount & " sensor(s) were detected."

        End If

        If srlPort.IsOpen Then

            srlPort.Close()

        End If

        grpMonitor.Enabled = True
        btnCheck.Enabled = True
        pgbScanDiag.Value = 0
        blnAutoDetect = False

        Exit Sub

' Restores the same controls and flag as the normal exit, after MainErrorTrap has reported the
' error.
MainErrorTrap:

        MainErrorTrap()

        grpMonitor.Enabled = True
        btnCheck.Enabled = True
        pgbScanDiag.Value = 0
        blnAutoDetect = False

    End Sub

#End Region

#Region "Monitor"

    ''' <summary>
    ''' Reads every entry in lstSetup in turn, round and round, with command 173 until Stop is
    ''' pressed. Each count is written into the entry's text, and the net change is kept as a zone
    ''' total.
    ''' </summary>
    Private Sub btnScanAll_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnScanAll.Click

        Dim bytBlink As Byte
        Dim bytHiCount As Byte
        Dim bytLoCount As Byte
        Dim intCount As Integer
        Dim dblTimer As Double
        Dim strTemp As String = ""
        Dim strAddress As String
        Dim strMainCount As String = ""
        Dim strCount As String = ""
        Dim blnGoodMonitor As Boolean = True
        Dim bytComm As Byte = 0
        Dim intMainSum As Integer
        Dim intNewCount As Integer
        Dim intDiff As Integer
        Dim intPointer() As Integer
        Dim intMainPointer As Integer
        Dim intFinalSum As Integer

        On Error GoTo MainErrorTrap

        Err.Clear()

        If Not lstSetup.Items.Count > 0 Then

            MessageBox.Show("Nothing to scan.", "Scan All", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub

        End If

        btnScanSingle.Enabled = False
        btnScanAll.Enabled = False
        grpMainModSetup.Enabled = False
        btnAdd.Enabled = False
        btnReplace.Enabled = False
        btnDelete.Enabled = False
        btnDeleteAll.Enabled = False

        ' Holds the last count read for each entry, by list position; all start at 0.
        ReDim intPointer(lstSetup.Items.Count)

        If Not srlPort.IsOpen Then

            srlPort.Open()

        End If

        If mnuRS232.Checked = True Then bytComm = 4

        srlPort.ReceivedBytesThreshold = 4 + bytComm

        blnStopped = False

        Do Until blnStopped

            srlPort.DiscardInBuffer()

            srlPort.DiscardOutBuffer()

            ' Unlike btnScanSingle, which takes one character, this takes everything from position
            ' 1 of UnitInfo as the address bytes.
            strAddress = UnitInfo(intCount).Substring(1)

            ' Moves the list highlight to the unit being read.
            lstSetup.SelectedIndex = intCount

            strTemp = lstSetup.Items(intCount)

            Dim strCommand As String = Stx & strAddress & Chr(173) & Etx

            UniRead(strCommand, strMainCount, blnAutoDetect)

            ' A missing reply stops monitoring: controls are restored and the loop is left.
            If Not blnReceived Then

                If srlPort.IsOpen Then

                    srlPort.Close()

                End If

                btnScanSingle.Enabled = True
                btnScanAll.Enabled = True
                grpMainModSetup.Enabled = True
                btnAdd.Enabled = True
                btnReplace.Enabled = True
                btnDelete.Enabled = True
                btnDeleteAll.Enabled = True

                Exit Do

            Else

                ' Cleared after a reply so each pass starts with it False.
                blnReceived = False

            End If

            ' In the reply, byte 2 is the high part and byte 3 the low part of the count; CalCount
            ' turns them into the text strCount.
            strMainCount = strMainCount.Substring(bytComm, 4)

            bytLoCount = Asc(Mid(strMainCount, 3, 1))

            bytHiCount = Asc(Mid(strMainCount, 2, 1))

            CalCount(bytHiCount, bytLoCount, strCount)

            ' The Mid statement replaces the 5 characters from position 16 of the entry text in
            ' place, leaving its length unchanged.
            Mid(strTemp, 16, 5) = strCount

            lstSetup.Items(intCount) = strTemp

            intNewCount = Val(strCount)

            ' intMainPointer counts passes until every entry has been read once; until then
            ' intDiff is forced to 0, so the first round only seeds intPointer. With 3 entries,
            ' passes 1 to 3 raise the pointer to 3, and from pass 4 real differences count.
            intDiff = intNewCount - intPointer(intCount)

            If intMainPointer = lstSetup.Items.Count Then

                blnGoodMonitor = False

            Else

                intDiff = 0

                intMainPointer = intMainPointer + 1

            End If

            ' Count changes from units with an odd ID number are added to the zone total and
            ' the rest subtracted. A positive total shows "In Zone"; zero or below clears the
            ' label.
            If Odd(CStr(Asc(strAddress))) Then

                intMainSum = intMainSum + intDiff

            Else

                intMainSum = intMainSum - intDiff

            End If

            If intMainSum <= 0 Then

                lblInZone.Text = ""

            Else

                lblInZone.Text = "In Zone"

            End If

            ' Only the size of the total is shown, as four digits; a total of -7 shows "0007",
            ' with the In Zone label cleared.
            intFinalSum = Math.Abs(intMainSum)

            lblWheelCount.Text = Format(intFinalSum, "0000")

            intPointer(intCount) = intNewCount

            'Give it some time
            dblTimer = DateAndTime.Timer + 0.1

            ' While the 0.1 s wait runs, DoEvents lets a click on btnScanStop set blnStopped,
            ' which is checked at the top of the next pass.
            Do

                'Prevents window from freezing
                Application.DoEvents()

                ' Past midnight the Timer starts again from 0, and the deadline goes back a day with it.
                If DateAndTime.Timer + 86000 < dblTimer Then dblTimer = dblTimer - 86400

            Loop Until DateAndTime.Timer >= dblTimer

            ' Wraps to the first entry after the last one, so reading continues in a cycle.
            If intCount = lstSetup.Items.Count - 1 Then

                intCount = 0

            Else

                intCount = intCount + 1

            End If

            'Flashing red light
            If bytBlink = 0 Then

                Label3.ForeColor = Color.Black

                bytBlink = 1

            Else

                Label3.ForeColor = Color.Red

                bytBlink = 0

            End If

            ' Keeps focus on the Stop button, so it can be pressed from the keyboard as well.
            btnScanStop.Select()

        Loop

        If srlPort.IsOpen Then

            srlPort.Close()

        End If

        Label3.ForeColor = Color.Black

        btnScanSingle.Enabled = True
        btnScanAll.Enabled = True
        grpMainModSetup.Enabled = True
        btnAdd.Enabled = True
        btnReplace.Enabled = True
        btnDelete.Enabled = True
        btnDeleteAll.Enabled = True

        Exit Sub

' Restores the controls after MainErrorTrap has reported the error.
MainErrorTrap:

        MainErrorTrap()

        btnScanSingle.Enabled = True
        btnScanAll.Enabled = True
        grpMainModSetup.Enabled = True
        btnAdd.Enabled = True
        btnReplace.Enabled = True
        btnDelete.Enabled = True
        btnDeleteAll.Enabled = True

    End Sub

    ''' <summary>
    ''' Repeatedly reads the selected entry's count every 0.05 s and keeps the same zone total as
    ''' btnScanAll. The Finally block runs on every exit, including the early Exit Sub statements,
    ''' so the port is closed and the controls are restored each time.
    ''' </summary>
    Private Sub btnScanSingle_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnScanSingle.Click

        Dim intCount As Integer

        Dim bytOffSet As Byte
        Dim bytHiCount As Byte
        Dim bytLoCount As Byte
        Dim dblTimer As Double
        Dim intNewCount As Integer
        Dim intDiff As Integer
        Dim intPrevCount As Integer
        Dim intMainSum As Integer
        Dim strAddress As String
        Dim strTemp As String = ""
        Dim strCount As String = ""
        Dim strCommand As String
        Dim blnFirstScan As Boolean = True
        Dim strMainCount As String = ""

        Try

            If lstSetup.SelectedItems.Count <= 0 Then

                MessageBox.Show("Nothing selected to scan.", "Scan Single", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Because this is inside Try, the Finally still runs, so even an empty selection
                ' sets the status to "Sensor scan stopped."
                Exit Sub

            End If

            btnScanSingle.Enabled = False
            btnScanAll.Enabled = False
            grpMainModSetup.Enabled = False
            btnAdd.Enabled = False
            btnReplace.Enabled = False
            btnDelete.Enabled = False
            btnDeleteAll.Enabled = False

            lblWSStatus.Text = " Sensor scan active. . ."

            intCount = lstSetup.SelectedIndex

            ' Only the single character at position 1 of UnitInfo is used as the address.
            strAddress = UnitInfo(intCount).Substring(1, 1)

            strTemp = lstSetup.SelectedItem.ToString

            If Not srlPort.IsOpen Then srlPort.Open()

            If mnuRS232.Checked Then bytOffSet = 4

            srlPort.ReceivedBytesThreshold = 4 + bytOffSet

            blnStopped = False

            Dim intBlink As Integer = 0

            Do Until blnStopped

                blnReceived = False

                With srlPort

                    .DiscardInBuffer()

                    .DiscardOutBuffer()

                End With

                strCommand = Stx & strAddress & Chr(173) & Etx

                UniRead(strCommand, strMainCount, blnAutoDetect)

                ' When no reply arrives, Exit Sub leaves through Finally, which does the cleanup.
                If blnReceived = False Then Exit Sub

                strMainCount = strMainCount.Substring(bytOffSet, 4)

                ' Substring is zero-based, so (2, 1) is the third byte, the same byte btnScanAll
                ' reads with Mid(..., 3, 1).
                bytLoCount = Asc(strMainCount.Substring(2, 1))

                bytHiCount = Asc(strMainCount.Substring(1, 1))

                CalCount(bytHiCount, bytLoCount, strCount)

                Mid(strTemp, 16, 5) = strCount

                lstSetup.Items(intCount) = strTemp

                intNewCount = Val(strCount)

                intDiff = intNewCount - intPrevCount

                ' The first reading only sets intPrevCount, so the total starts at zero.
                If blnFirstScan = True Then

                    intDiff = 0

                    blnFirstScan = False

                End If

                If Odd(CStr(Asc(strAddress))) Then

                    intMainSum = intMainSum + intDiff

                Else

                    intMainSum = intMainSum - intDiff

                End If

                If intMainSum <= 0 Then

                    lblInZone.Text = ""

                Else

                    lblInZone.Text = "In Zone"

                End If

                Dim intFinalSum As Integer = Math.Abs(intMainSum)

                lblWheelCount.Text = Format(intFinalSum, "0000")

                intPrevCount = intNewCount

                'Give it some time
                dblTimer = DateAndTime.Timer + 0.05

                Do

                    'Prevents window from freezing
                    Application.DoEvents()

                    ' Past midnight the Timer starts again from 0, and the deadline goes back a day with it.
                    If DateAndTime.Timer + 86000 < dblTimer Then dblTimer = dblTimer - 86400

                Loop Until DateAndTime.Timer >= dblTimer

                ' Starting at 0, the counter reaches 3 and turns red (set to 4, then 5), reaches 6
                ' and turns black (set to 1, then 2), and the cycle repeats, so the colour changes
                ' every three passes.
                If intBlink = 6 Then

                    Label3.ForeColor = Color.Black
                    intBlink = 1

                ElseIf intBlink = 3 Then

                    Label3.ForeColor = Color.Red
                    intBlink = 4

                End If

                intBlink = intBlink + 1

                btnScanStop.Select()

            Loop

        Catch ex As Exception

            MainErrorTrap()

        Finally

            If srlPort.IsOpen Then srlPort.Close()

            btnScanSingle.Enabled = True
            btnScanAll.Enabled = True
            grpMainModSetup.Enabled = True
            btnAdd.Enabled = True
            btnReplace.Enabled = True
            btnDelete.Enabled = True
            btnDeleteAll.Enabled = True
            Label3.ForeColor = Color.Black
            lblWSStatus.Text = " Sensor scan stopped."

        End Try

    End Sub

    ''' <summary>
    ''' Sets the flag both scan loops check; the click is only processed while those loops call
    ''' DoEvents.
    ''' </summary>
    Private Sub btnScanStop_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnScanStop.Click

        blnStopped = True

    End Sub

#End Region

#Region "Import Data"

    ''' <summary>
    ''' Writes five settings to the unit whose hex ID is in txtIdNum: registers 0 to 3 get the four
    ''' thresholds, and register 4 gets two sensitivity bytes. Each write is checked against the
    ''' unit's echo, and the first mismatch or missing reply stops the rest.
    ''' </summary>
    Private Sub btnSendCoilData_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnSendCoilData.Click

        Dim bytOffSet As Byte = 0
        Dim bytCount As Byte
        Dim intTemp1 As Integer
        Dim intTemp2 As Integer
        Dim strTemp As String
        Dim strIdNum As String
        Dim strCommand As String
        Dim strAddress As String = ""

        Try

            If txtIdNum.Text = "" Then

                MessageBox.Show("ID number required.", "Send Coil Data", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub

            End If

            Cursor.Current = Cursors.WaitCursor

            btnSendCoilData.Enabled = False
            btnReadCoilData.Enabled = False
            btnReadIdNum.Enabled = False
            btnAutoDetect.Enabled = False

            With lblWSStatus

                .Text = " Downloading coil data. . ."

                .Refresh()

            End With

            ' The hex text becomes one address character; for example, "1F" gives Chr(31).
            strIdNum = Chr(Val("&H" & txtIdNum.Text))

            If Not srlPort.IsOpen Then

                srlPort.Open()

            End If

            If mnuRS232.Checked Then

                ' The prefix skipped on this link is 7 bytes here, not 4 as in the other
                ' operations.
                bytOffSet = 7

            End If

            srlPort.ReceivedBytesThreshold = 4 + bytOffSet

            For bytCount = 0 To 4

                blnReceived = False

                With srlPort

                    .DiscardInBuffer()
                    .DiscardOutBuffer()

                End With

                Select Case bytCount

                    Case Is = 0

                        ' A threshold above FF makes CByte throw an OverflowException, which the
                        ' Catch reports through MainErrorTrap. intTemp1 is still 0 for registers 0
                        ' to 3, because only register 4, the last one, sets it.
                        intTemp2 = CByte(Val("&H" & txtThreshold1P.Text))

                    Case Is = 1

                        intTemp2 = CByte(Val("&H" & txtThreshold1N.Text))

                    Case Is = 2

                        intTemp2 = CByte(Val("&H" & txtThreshold2P.Text))

                    Case Is = 3

                        intTemp2 = CByte(Val("&H" & txtThreshold2N.Text))

                    Case Is = 4

                        strTemp = lblSensitivity.Text

                        ' The label text holds two hex bytes at indexes 0 to 1 and 3 to 4, with
                        ' index 2 skipped. For example, "12?34" gives intTemp1 = 18 and intTemp2 =
                        ' 52.
                        intTemp2 = Val("&H" & strTemp.Substring(3, 2))

                        intTemp1 = Val("&H" & strTemp.Substring(0, 2))

                End Select

                strTemp = Chr(intTemp1) & Chr(intTemp2)

                ' The frame is Stx, ID, register number, ".", two data bytes, Etx.
                strCommand = Stx & strIdNum & Chr(bytCount) & "." & strTemp & Etx

                UniRead(strCommand, strAddress, blnAutoDetect)

                If blnReceived Then

                    strAddress = strAddress.Substring(bytOffSet, 4)

                    ' Reply bytes 1 and 2 of the 4-byte reply must equal the two data bytes just
                    ' sent for the write to count as verified.
                    strAddress = strAddress.Substring(1, 2)

                    If strAddress <> strTemp Then

                        MessageBox.Show("Verify Error.", "Communication Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)

                        lblWSStatus.Text = " Download failure."

                        ' Leaving here skips the remaining registers; the Finally still closes the
                        ' port and re-enables the buttons.
                        Exit Sub

                    Else

                        ' Set after each verified register, so it only stays once all five have
                        ' passed or a later one fails.
                        lblWSStatus.Text = " Download complete."

                    End If

                Else

                    lblWSStatus.Text = " Download failure."

                    Exit Sub

                End If

            Next

        Catch ex As Exception

            MainErrorTrap()

        Finally

            If srlPort.IsOpen Then

                srlPort.Close()

            End If

            btnSendCoilData.Enabled = True
            btnReadCoilData.Enabled = True
            btnReadIdNum.Enabled = True
            btnAutoDetect.Enabled = True

            Cursor.Current = Cursors.Default

        End Try

    End Sub
#End Region

End Class
