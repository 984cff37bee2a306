Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form
#Region " Code"

    Public Function ParseWord() As String

        ParseWord = ""
        If curcharindex >= stbData.Length Then Exit Function

        While Not Char.IsLetterOrDigit(stbData.Chars(curcharindex))
            ParseWord = ParseWord & stbData.Chars(curcharindex)
            curcharindex = curcharindex + 1
            If curcharindex >= stbData.Length Then Exit Function
        End While

        While Not Char.IsWhiteSpace(stbData.Chars(curcharindex))
            ParseWord = ParseWord & stbData.Chars(curcharindex)
            curcharindex = curcharindex + 1
            If curcharindex >= stbData.Length Then Exit Function
        End While

    End Function

    Public Function BinByte(ByVal strHexbyte As String) As String

        Dim sbBinByte As Text.StringBuilder  'Binary byte as StringBuilder
        Dim intBitValue As Integer           'Value of the current bit
        Dim bytBitIndex As Byte              'Index of the current bit
        Dim intRemainder As Integer          'Remaining value to convert

        intBitValue = 128
        intRemainder = CInt(Val("&H" & strHexbyte))
        sbBinByte = New Text.StringBuilder("00000000")
        'Strings of text (such as sbBinByte) are zero-based

        For bytBitIndex = 0 To 7
            If intRemainder >= intBitValue Then
                'Replace the character at index bytBitIndex with a "1"
                sbBinByte.Replace("0", "1", bytBitIndex, 1)
                intRemainder = intRemainder - intBitValue
            End If
            'Divide intBitValue by 2
            intBitValue /= 2
        Next
        Return sbBinByte.ToString

    End Function

    Public Function NewUnit() As String

        'Enough to normalize a unit for duplicating MM settings.

        Dim strAuto As String = ""

        If optAutoNormal.Checked Then
            strAuto = "Normal  "
        ElseIf optAutoReverse.Checked Then
            strAuto = "Reverse "
        ElseIf optAutoDisable.Checked Then
            strAuto = "Disabled"
        End If
        NewUnit = strAuto & Space(3) & txtMMIdNum.Text _
            & Space(3) & "0000" & Space(2) & "0000"

    End Function

    Public Function Odd(ByVal strIdNum As String) As Boolean

        Dim intIdNum As Integer  'Numeric ID number

        'Determines if given ID number is odd.

        intIdNum = CInt(Val(strIdNum))
        Odd = True
        If intIdNum Mod 2 < 1 Then Odd = False

    End Function

    Public Function UnitExists() As Boolean

        Dim intI As Integer     'Index
        Dim strInfo As String   'Unit info

        UnitExists = False
        '
        'Compare new ID number to those on the setup list.
        'If it already exists, exit function with True.
        '
        For intI = 0 To lstSetup.Items.Count - 1
            strInfo = lstSetup.Items(intI)
            If txtMMIdNum.Text = Mid(strInfo, 12, 2) Then
                UnitExists = True
                Exit For
            End If
        Next

    End Function

    Public Function UnitInfo(ByVal intIndex As Integer) As String

        'Create a string based upon the line of text
        'at the given index within the listbox.

        Dim bytWheelComp As Byte   'Whether wheel comp value must be altered
        Dim strAuto As String                 'Autodetect type
        Dim intIdNum As Integer

        UnitInfo = ""
        If chkWheelComp.Checked Then
            bytWheelComp = 128
        Else
            bytWheelComp = 0
        End If

        strAuto = lstSetup.Items(intIndex)
        Select Case strAuto.Substring(0, 1)

            Case "D"
                UnitInfo = Chr(0 + bytWheelComp)
            Case "N"
                UnitInfo = Chr(1 + bytWheelComp)
            Case "R"
                UnitInfo = Chr(16 + bytWheelComp)

        End Select
        intIdNum = Val("&H" & strAuto.Substring(11, 2))
        UnitInfo = UnitInfo & Chr(intIdNum)

    End Function

    Public Sub UniRead(ByVal strTxd As String, ByRef strRxd As String, ByVal blnAutoDetect As Boolean)

        Dim dblEndtime As Double    'The number of seconds that may pass before the dialog box pops

        'Reads data from serial port with a time limit.

        dblEndtime = 0
        strRxd = ""
        blnReceived = False
        srlPort.Write(strTxd)
        While srlPort.BytesToWrite <> 0
        End While
        dblEndtime = DateAndTime.Timer + 2
        While DateAndTime.Timer < dblEndtime And blnReceived = False
            ' Past midnight the Timer starts again from 0, and the deadline goes back a day with it.
            If DateAndTime.Timer + 86000 < dblEndtime Then dblEndtime = dblEndtime - 86400
        End While
        If Not blnAutoDetect Then
            If Not blnReceived Then
                MessageBox.Show("Device has stopped responding.", _
                    "Communication Error", MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        strRxd = strRxdata
        strRxdata = ""

    End Sub

    Public Sub CalCount(ByVal hibyte As Byte, ByVal lobyte As Byte, _
        ByRef displayvalue As String)

        Dim blnNegative As Boolean          'True if count is negative
        Dim wheelcount As Long              'Count of wheel passes
        'Receives the two bytes of a count from an
        'upload.  Calculates a value from the
        'bytes and returns it in the displayvalue
        'variable.

        blnNegative = False


        If BinByte(Hex(hibyte)).Substring(0, 1) = "1" Then
            blnNegative = True
        End If

        wheelcount = hibyte * 256 + lobyte

        If blnNegative Then
            wheelcount = 65536 - wheelcount
        End If

        displayvalue = Format(Fix(wheelcount / 4), "0000")

        If displayvalue = "0000" Then
            displayvalue = " " & displayvalue
        ElseIf blnNegative Then
            displayvalue = "-" & displayvalue
        Else
            displayvalue = "+" & displayvalue
        End If


    End Sub

    Public Sub InitRead()

        'Reads initialization data from the "CUSTOMER.INI" file

        Dim strComport As String      'Line containing comport selection
        Dim strSoftware As String     'Line containing software mode
        Dim strCustomer As String     'Line containing customer-specific changes

        strComport = ""
        strSoftware = ""
        strCustomer = ""

        FileOpen(1, "CUSTOMER.INI", OpenMode.Input, OpenAccess.Read)
        Input(1, strComport)
        Input(1, strSoftware)
        Input(1, strCustomer)
        FileClose(1)
        strComport = strComport.Substring(8, 4)
        srlPort.PortName = strComport
        Select Case strComport
            Case "COM1"
                mnuCom1.Checked = True
            Case "COM2"
                mnuCom2.Checked = True
            Case "COM3"
                mnuCom3.Checked = True
            Case "COM4"
                mnuCom4.Checked = True
        End Select

        If strSoftware.Substring(8, 5) = "RS232" Then
            mnuRS232.Checked = True
        Else
            mnuRS485.Checked = True
        End If

        strOption = strCustomer.Substring(8, 1)
        If strOption = "C" Then
            btnSendDateTime.Enabled = False ' No send date and time to coil card.
        End If

    End Sub

    Public Sub InitWrite()

        'Writes initialization data to the "CUSTOMER.INI" file

        FileOpen(1, "CUSTOMER.INI", OpenMode.Output, OpenAccess.Write)
        WriteLine(1, "COMPORT=" & srlPort.PortName)
        WriteLine(1, "SETTING=" & strLinetype)
        WriteLine(1, "OPTIONS=" & strOption)
        FileClose(1)

    End Sub

    Public Sub MakeStamp()

        Dim bytArray(5) As Byte         'Holds the six bytes that make up the time and date stamp
        Dim intIndex As Integer         'Serves as an index as the for-next loop cycles
        Dim strVal As String            'Contains string representation of time/date stamp data
        '
        'Here, the current time and date stamp is converted from a string of numeric digits to a
        'few bytes that will fill a character string used in a transmission.
        '
        intIndex = 0
        strVal = lblCurrentStamp.Text
        For bytIndex As Byte = 0 To 10 Step 2
            bytArray(intIndex) = strVal.Substring(bytIndex, 2)
            intIndex += 1
        Next
        stamp(0) = Chr(bytArray(0)) & Chr(bytArray(1))
        stamp(1) = Chr(bytArray(2)) & Chr(bytArray(3))
        stamp(2) = Chr(bytArray(4)) & Chr(bytArray(5))

    End Sub

    Public Sub MainErrorTrap()

        Dim strError As String      'Message to be displayed to person
        '
        'This procedure points to wherever the program should
        'go when no specific on error has been coded.
        '
        If srlPort.IsOpen Then srlPort.Close()
        strError = "Error #" & CStr(Err.Number)
        strError = strError & vbCrLf & Err.Description
        If Err.Number = 8006 Or Err.Number = 8010 Then
            strError = strError & ". Change serial port and retry"
        End If
        MessageBox.Show(strError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        If MessageBox.Show("Are you sure?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        Else
            Application.Exit()
            End
        End If

    End Sub

    Private Sub btnReadCoilData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReadCoilData.Click

        Dim bytI As Byte                                     'Integer counter
        Dim intCoilData As Integer                           'Integer value of data
        Dim intLowbyte As Integer                            'Integer value of low byte of 2-byte data
        Dim intDiff As Integer                               'Difference of analog value and baseline byte
        Dim intHighbyte As Integer
        Dim bytNum As Byte                                   'Number of leading bytes to skip (RS-232)
        Dim strData As String = ""                           'Data from serial port
        Dim strHexCoilData As String                         'Hex and string form of data
        Dim strLowByte As String                             'Hex and string form of low byte of old data
        Dim strHighByte As String                            'Hex and string form of high byte of old data
        Dim strST(7) As String
        Dim strRxd(7) As String
        Dim strCommand As String

        bytNum = 0


        Try
            If txtIdNum.Text = "" Then
                MessageBox.Show("ID number required.", "Missing ID Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub 'No ID number present
            End If

            strCommand = Chr(Val("&H" & txtIdNum.Text))

            strST(0) = Stx & strCommand & Chr(0) & Etx 'First byte of coil card data
            strST(1) = Stx & strCommand & Chr(1) & Etx 'Second Etc. . .
            strST(2) = Stx & strCommand & Chr(2) & Etx
            strST(3) = Stx & strCommand & Chr(3) & Etx
            strST(4) = Stx & strCommand & Chr(4) & Etx 'Sensitivity value (2 bytes including low and high values)
            strST(5) = Stx & strCommand & Chr(5) & Etx 'Baseline value (2 bytes including low and high values)
            strST(6) = Stx & strCommand & Chr(170) & Etx 'Analog 1 data
            strST(7) = Stx & strCommand & Chr(165) & Etx 'Analog 2 data

            btnSendCoilData.Enabled = False 'Protect
            btnReadCoilData.Enabled = False 'from a user
            btnReadIdNum.Enabled = False    'wanting to do the wrong thing at the wrong
            grpSensorScan.Enabled = False   'time.

            chkMonitor.Select()

            lblWSStatus.Text = " Reading coil data. . ."
            lblWSStatus.Refresh()
            Cursor.Current = Cursors.WaitCursor
            If srlPort.IsOpen = False Then
                srlPort.Open()
            End If
            If mnuRS232.Checked Then
                bytNum = 4
            End If
            srlPort.ReceivedBytesThreshold = 4 + bytNum


Cycle:      For bytI = 0 To 7
                Application.DoEvents()
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With

                UniRead(strST(bytI), strData, blnAutoDetect)
                If blnReceived = False Then
                    lblWSStatus.Text = " Read failure."

                    Exit Sub
                End If
                strData = strData.Substring(bytNum, 4)
                strRxd(bytI) = strData
            Next
Display:    For bytI = 0 To 7
                Application.DoEvents()
                intCoilData = Asc(strRxd(bytI).Substring(2, 1))

                strHexCoilData = Hex(intCoilData)
                If Len(strHexCoilData) = 1 Then strHexCoilData = "0" & strHexCoilData

                Select Case bytI

                    Case 0 To 3
                        Select Case bytI
                            Case 0
                                txtThreshold1P.Text = strHexCoilData
                            Case 1
                                txtThreshold1N.Text = strHexCoilData
                            Case 2
                                txtThreshold2P.Text = strHexCoilData
                            Case 3
                                txtThreshold2N.Text = strHexCoilData
                        End Select

                    Case 4 To 5
                        intHighbyte = Asc(strRxd(bytI).Substring(2, 1))
                        intLowbyte = Asc(strRxd(bytI).Substring(1, 1))
                        strHighByte = Hex(intHighbyte)
                        strLowByte = Hex(intLowbyte)
                        If Len(strHighByte) = 1 Then strHighByte = "0" & strHighByte
                        If Len(strLowByte) = 1 Then strLowByte = "0" & strLowByte
                        strHexCoilData = strHighByte & "/" & strLowByte
                        Select Case bytI
                            Case 4
                                lblSensitivity.Text = strHexCoilData
                            Case 5
                                lblBaseline.Text = strHexCoilData
                        End Select
                    Case 6 To 7
                        strHexCoilData = Hex(intCoilData)
                        If Len(strHexCoilData) = 1 Then strHexCoilData = "0" & strHexCoilData
                        Select Case bytI
                            Case 6
                                lblAnalog1.Text = strHexCoilData
                                intDiff = Math.Abs(intCoilData - intLowbyte)
                                lblDiff1.Text = intDiff.ToString
                                If intDiff < 8 Then
                                    lblDiff1.BackColor = Color.Red
                                ElseIf intDiff = 8 Then
                                    lblDiff1.BackColor = Color.Yellow
                                ElseIf intDiff > 8 Then
                                    lblDiff1.BackColor = Color.Green
                                End If
                            Case 7
                                lblAnalog2.Text = strHexCoilData
                                intDiff = Math.Abs(intCoilData - intHighbyte)
                                lblDiff2.Text = intDiff.ToString
                                If intDiff < 8 Then
                                    lblDiff2.BackColor = Color.Red
                                ElseIf intDiff = 8 Then
                                    lblDiff2.BackColor = Color.Yellow
                                ElseIf intDiff > 8 Then
                                    lblDiff2.BackColor = Color.Green
                                End If
                        End Select
                End Select
            Next
            If chkMonitor.Checked Then GoTo Cycle
            lblWSStatus.Text = " Read complete."

        Catch ex As Exception
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default
            btnSendCoilData.Enabled = True  'Re-establishes
            btnReadCoilData.Enabled = True  'the ability of the user to hit
            btnReadIdNum.Enabled = True     'buttons to his heart's content.
            grpSensorScan.Enabled = True
            chkMonitor.Checked = False

        End Try

    End Sub

    Private Sub btnReadDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadDateTime.Click

        Dim bytI As Byte            'Integer counter
        Dim bytNum As Byte          'whether to use the 4th byte of the transmission (necessary for RS-232 as first byte is just garbage)
        Dim strCommand As String    'Data sent in packet to operate desired function
        Dim strTxd As String        'Serial port transmission string
        Dim strData As String = ""       'Data field in serial port string
        Dim strRxdw(3) As String    'Array of words received from the unit

        bytNum = 0
        blnfirstmonitor = False

        Try
            Timer1.Enabled = False
            lblDTStatus.Text = " Uploading. . ."
            lblDTStatus.Refresh()
            btnSendDateTime.Enabled = False
            btnReadDateTime.Enabled = False
            grpDateTime.Refresh()

            Cursor.Current = Cursors.WaitCursor

            Dim strWSDateTime As String
            Dim strFirst As String
            Dim strSecond As String
            lblUnitStamp.Text = ""
            lblUnitStamp.Refresh()

            If optWSDateTime.Checked Then
                strWSDateTime = Chr(153)
            Else
                strWSDateTime = Chr(152)
            End If

            If mnuRS232.Checked Then
                bytNum = 4
            End If
            srlPort.ReceivedBytesThreshold = 4 + bytNum
            If srlPort.IsOpen = False Then
                srlPort.Open()
            End If


            For bytI = 0 To 3
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
READ:
                strCommand = Chr(160 + bytI)
                If bytI = 3 Then
                    strCommand = Chr(255)
                End If
                strTxd = Stx & strWSDateTime & strCommand & Etx

                UniRead(strTxd, strData, blnAutoDetect)
                If blnReceived = False Then
                    If srlPort.IsOpen Then srlPort.Close()
                    lblDTStatus.Text = " Upload failure."
                    Exit For

                End If
                strData = strData.Substring(bytNum, 4)
                strRxdw(bytI) = strData
            Next
            If blnReceived Then
                For bytI = 0 To 2 'there are only 3 data values for the time stamp
                    strFirst = Format(Asc(strRxdw(bytI).Substring(1, 1)), "00")
                    strSecond = Format(Asc(strRxdw(bytI).Substring(2, 1)), "00")
                    lblUnitStamp.Text = lblUnitStamp.Text & strFirst & strSecond
                Next

                If optWSDateTime.Checked Then
                    lblWSVersion.Text = strData.Substring(1, 2)
                Else
                    lblMMVersion.Text = strData.Substring(1, 2)
                End If
                lblDTStatus.Text = " Upload complete."
            End If

        Catch ex As Exception
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default
            btnSendDateTime.Enabled = True
            btnReadDateTime.Enabled = True
            Timer1.Enabled = True
        End Try


    End Sub

    Private Sub btnReadIdNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadIdNum.Click

        Dim bytI As Byte                               'Integer counter
        Dim bytNum As Byte                             'Used to determine whether the extra byte is transmitted from RS-232 port
        Dim strCommand As String                       'Word sent to serial port to effect read of data
        Dim strData As String = ""                     'Data from serial port
        Dim strTxdw(2) As String                       'Array to hold validation words to be sent to serial port

        bytNum = 0

        Try
            strTxdw(0) = Chr(&HD5)
            strTxdw(1) = Chr(&HFF)


            grpCoilData.Refresh()
            grpIdNumber.Refresh()
            grpAutoDetect.Refresh()

            Cursor.Current = Cursors.WaitCursor
            lblWSStatus.Text = " Uploading ID number. . ."
            lblWSStatus.Refresh()

            btnSendCoilData.Enabled = False 'Protect
            btnReadCoilData.Enabled = False 'from a user
            btnReadIdNum.Enabled = False    'deciding to do the wrong thing at the wrong
            btnAutoDetect.Enabled = False   'time.
            txtNewIDNum.Text = ""           'sure to clear.

            If mnuRS232.Checked Then
                bytNum = 4
            End If
            srlPort.ReceivedBytesThreshold = 4 + bytNum
            If srlPort.IsOpen = False Then
                srlPort.Open()
            End If

            With txtIdNum
                .Text = ""
                .Refresh()
            End With

            For bytI = 0 To 1
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
READ:
                strCommand = Stx & Chr(&H99) & strTxdw(bytI) & Etx
                UniRead(strCommand, strData, blnAutoDetect)
                If blnReceived = False Then
                    lblWSStatus.Text = " Upload failure."
                    Exit Sub
                End If
                strData = strData.Substring(bytNum, 4)

                Select Case bytI
                    Case 0
                        strData = Hex(Asc(strData.Substring(2, 1)))
                        If strData.Length = 1 Then strData = "0" & strData
                        txtIdNum.Text = strData
                        txtMMIdNum.Text = txtIdNum.Text
                    Case 1
                        lblWSVersion.Text = strData.Substring(1, 2)
                        lblWSStatus.Text = " Upload complete."
                End Select
            Next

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

    Private Sub btnReadModSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadModSetup.Click

        blnfirstmonitor = False

        Dim blnReadMode As Boolean
        Dim bytNum As Byte                             'Number of leading bytes to skip (RS-232)
        Dim bytWordNumber As Byte                      'Number of word to be uploaded--to serve as the loop limit
        Dim strTransmission As String                  'Package sent to the wheel sensor
        Dim strData As String = ""                     'Info. returned from wheel sensor
        Dim bytMMCountHigh As Byte                     'High byte of mod count
        Dim bytMMCountLow As Byte                      'Low byte of mod count
        Dim strMModCount As String = ""                'Module count
        Dim strDetect As String                        'Autodetect type for a given index
        Dim bytCompValue As Byte                       'Low byte of wheel comp
        Dim bytCompCount As Byte                       'High byte of wheel comp
        Dim strWhCompCount As String                   'Wheel comp count
        Dim strID As String                            'Identification number

        blnReadMode = False
        bytNum = 0
        Try
            blnReceived = False
            lstSetup.Items.Clear()
            Cursor.Current = Cursors.WaitCursor
            lblMMStatus.Text = " Uploading. . ."
            lblMMStatus.Refresh()
            If mnuRS232.Checked Then
                bytNum = 4
            End If
            srlPort.ReceivedBytesThreshold = 6 + bytNum
            If srlPort.IsOpen = False Then
                srlPort.Open()
            End If

            For bytWordNumber = 0 To 32
                With srlPort
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
                If blnReadMode Then
                    bytWordNumber = 173
                    srlPort.ReceivedBytesThreshold = 4 + bytNum
                End If

READ:
                strTransmission = Stx & Chr(&H98) & Chr(bytWordNumber) & Etx
                UniRead(strTransmission, strData, blnAutoDetect)
                If blnReceived Then
                    'Read all 6 bytes (even short-read one)
                    strData = strData.Substring(bytNum, srlPort.ReceivedBytesThreshold - bytNum)
                    If blnReadMode Then
                        'Module count
                        bytMMCountLow = Asc(strData.Substring(2, 1))
                        bytMMCountHigh = Asc(strData.Substring(1, 1))
                        CalCount(bytMMCountHigh, bytMMCountLow, strMModCount)
                        lblModCount.Text = strMModCount
                        lblMMStatus.Text = " Upload complete."
                        Exit For
                    ElseIf strData.Substring(2, 1) = Chr(0) Then
                        'If he reaches this point he's trying to
                        'read a word that isn't there, and must be looking
                        'for the MM mod count
                        blnReadMode = True
                    Else 'We're dealing with a word that normally exists
                        strID = Hex(Asc((strData.Substring(2, 1))))
                        If strID.Length = 1 Then strID = "0" & strID
                        strDetect = strData.Substring(1, 1)

                        If Asc(strDetect) > 16 Then
                            chkWheelComp.Checked = True
                        Else
                            chkWheelComp.Checked = False
                        End If
                        Select Case strDetect

                            Case Chr(0), Chr(128)
                                strDetect = "Disabled"
                            Case Chr(1), Chr(129)
                                strDetect = "Normal  "
                            Case Chr(16), Chr(144)
                                strDetect = "Reverse "

                        End Select

                        bytCompValue = Asc(strData.Substring(4, 1))
                        bytCompCount = Asc(strData.Substring(3, 1))
                        CalCount(bytCompCount, bytCompValue, strWhCompCount)
                        lstSetup.Items.Add(strDetect & Space(3) & strID & Space(3) _
                                        & "0000" & Space(1) & strWhCompCount)
                        lstSetup.Refresh()

                    End If
                Else
                    lblMMStatus.Text = " Upload failure."
                    Exit For
                End If
            Next

            If lstSetup.Items.Count <> 0 Then
                btnReplace.Enabled = True
                btnDelete.Enabled = True
                btnDeleteAll.Enabled = True
                btnSendModSetup.Enabled = True
                grpSensorScan.Enabled = True
            End If

        Catch ex As Exception
            MainErrorTrap()
        Finally
            If srlPort.IsOpen Then srlPort.Close()
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub btnResetMon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetMon.Click

        lstMonitor.Items.Clear()


    End Sub

#End Region
End Class
