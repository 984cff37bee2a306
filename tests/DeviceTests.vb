''' <summary>
''' The jobs that talk to the device, run through the form's own buttons against the wheel detector
''' stand-in: on COM1, its sensors 05, 06, 0A and 1C are in the main module's list.
''' </summary>
Public Class DeviceTests

    ''' <summary>
    ''' The stub module starts at 148 counter steps, and at four steps a wheel that gives +0037.
    ''' Sensor 05's setup word holds a compensation count of 8 steps, which matches its +0002. All
    ''' four setup words carry the +128 compensation bit (129 and 144), and the checked box reflects
    ''' that.
    ''' </summary>
    <Fact>
    Public Sub MainModuleReadListsTheUnitsAndTheModuleCount()
        Using frm As fclsWheelCounter = StartForm()
            frm.btnReadModSetup.PerformClick()
            Assert.Equal(" Upload complete.", frm.lblMMStatus.Text)
            Assert.Equal({"Normal     05   0000 +0002", "Normal     06   0000  0000", "Reverse    0A   0000  0000", "Reverse    1C   0000  0000"}, frm.lstSetup.Items.Cast(Of String))
            Assert.Equal("+0037", frm.lblModCount.Text)
            Assert.True(frm.chkWheelComp.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' When the detector writes a setup word, it replaces only the mode and ID and keeps the old
    ''' compensation count, so 05 comes back as Disabled (mode 0) still showing +0002. A 0 0 write
    ''' cuts the list at that word, which is how the read can return three entries instead of four.
    ''' </summary>
    <Fact>
    Public Sub MainModuleSendThenReadBringsTheNewListBack()
        Using frm As fclsWheelCounter = StartForm()
            frm.btnReadModSetup.PerformClick()
            frm.lstSetup.SelectedIndex = 1
            frm.btnDelete.PerformClick()
            frm.lstSetup.SelectedIndex = 0
            frm.txtMMIdNum.Text = "05"
            frm.optAutoDisable.Checked = True
            frm.btnReplace.PerformClick()
            frm.chkWheelComp.Checked = False
            frm.btnSendModSetup.PerformClick()
            Assert.Equal(" Download complete.", frm.lblMMStatus.Text)

            frm.btnReadModSetup.PerformClick()
            Assert.Equal({"Disabled   05   0000 +0002", "Reverse    0A   0000  0000", "Reverse    1C   0000  0000"}, frm.lstSetup.Items.Cast(Of String))
            Assert.False(frm.chkWheelComp.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' The detector's bench address &amp;H99 also answers as its first sensor, 05, but detection is
    ''' expected to list each sensor once, in list order.
    ''' </summary>
    <Fact>
    Public Sub AutoDetectListsTheSensorsAndASecondClickStops()
        Using frm As fclsWheelCounter = StartForm()
            frm.btnAutoDetect.PerformClick()
            Assert.Equal({"05", "06", "0A", "1C"}, frm.lstAutoDetect.Items.Cast(Of String))
            Assert.Equal("4 sensor(s) were detected.", frm.lblAutoDetect.Text)

            frm.lstAutoDetect.SelectedIndex = 2
            Raise(frm.lstAutoDetect, "DoubleClick")
            Assert.Equal("0A", frm.txtMMIdNum.Text)
            Assert.Equal("0A", frm.txtIdNum.Text)

            ' Later schedules the second click 2.5 s ahead, while the first click's detection is
            ' still running. That stops it partway, so only some of the four sensors can be
            ' listed, hence the range of 1 to 3.
            Later(2500, AddressOf frm.btnAutoDetect.PerformClick)
            frm.btnAutoDetect.PerformClick()
            Assert.InRange(frm.lstAutoDetect.Items.Count, 1, 3)
            Assert.Equal("Start", frm.btnAutoDetect.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Sensor 05 is the detector's first sensor, and firmware "24" is its version. The ID write
    ''' (command 213) stores data byte two as the sensor's new ID, so the next read finds it at 09.
    ''' </summary>
    <Fact>
    Public Sub WheelSensorReadIdThenSendIdAnswersUnderTheNewId()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 1
            frm.btnReadIdNum.PerformClick()
            Assert.Equal("05", frm.txtIdNum.Text)
            Assert.Equal("05", frm.txtMMIdNum.Text)
            Assert.Equal("24", frm.lblWSVersion.Text)
            Assert.Equal(" Upload complete.", frm.lblWSStatus.Text)

            frm.txtNewIDNum.Text = "09"
            frm.btnSendIdNum.PerformClick()
            Assert.Equal(" Download complete.", frm.lblWSStatus.Text)
            frm.btnReadIdNum.PerformClick()
            Assert.Equal("09", frm.txtIdNum.Text)

            ' No sensor answers to 0B: the failure stays, and the main module's ID box keeps its ID.
            frm.txtIdNum.Text = "0B"
            frm.txtNewIDNum.Text = "0C"
            ' No unit has ID 0B, so Answer returns Nothing and, on the default RS485 line, no
            ' bytes come back at all. The only message box expected is the single error, confirmed
            ' with OK.
            Assert.Equal({"Communication Error"}, Answering(AddressOf frm.btnSendIdNum.PerformClick, Press("OK")))
            Assert.Equal(" Download failure.", frm.lblWSStatus.Text)
            Assert.Equal("09", frm.txtMMIdNum.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Sensor 1C's thresholds {10, 14, 10, 14} read as 0A 0E 0A 0E. Reads 4 and 5 send {Lo, Hi} =
    ''' 40 30 and {Baseline1, Baseline2} = 80 7E, and the labels show the second byte first. Diff1
    ''' is &amp;H89 − &amp;H80 = 9 and Diff2 is &amp;H86 − &amp;H7E = 8, and the test expects
    ''' different colours for the two.
    ''' </summary>
    <Fact>
    Public Sub ReadCoilDataShowsTheSensorsValuesAndColoursTheDifferences()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 1
            frm.txtIdNum.Text = "1C"
            frm.btnReadCoilData.PerformClick()
            Assert.Equal(" Read complete.", frm.lblWSStatus.Text)
            Assert.Equal({"0A", "0E", "0A", "0E"}, {frm.txtThreshold1P.Text, frm.txtThreshold1N.Text, frm.txtThreshold2P.Text, frm.txtThreshold2N.Text})
            Assert.Equal("30/40", frm.lblSensitivity.Text)
            Assert.Equal("7E/80", frm.lblBaseline.Text)
            Assert.Equal("89", frm.lblAnalog1.Text)
            Assert.Equal("86", frm.lblAnalog2.Text)
            Assert.Equal("9", frm.lblDiff1.Text)
            Assert.Equal(Drawing.Color.Green, frm.lblDiff1.BackColor)
            Assert.Equal("8", frm.lblDiff2.Text)
            Assert.Equal(Drawing.Color.Yellow, frm.lblDiff2.BackColor)

            ' Sensor 05 keeps the default analog value &H82 against baseline &H80, a difference of
            ' only 2, which the test expects in red. Later clears chkMonitor after a second so
            ' that the monitored read can end.
            frm.txtIdNum.Text = "05"
            frm.chkMonitor.Checked = True
            Later(1000, Sub() frm.chkMonitor.Checked = False)
            frm.btnReadCoilData.PerformClick()
            Assert.Equal(" Read complete.", frm.lblWSStatus.Text)
            Assert.Equal("2", frm.lblDiff1.Text)
            Assert.Equal(Drawing.Color.Red, frm.lblDiff1.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' The detector stores write commands 0 to 3 from data byte two, and command 4 as Hi = byte one
    ''' and Lo = byte two. Read 4 returns Lo then Hi, so "2C/45" has to survive the round trip
    ''' unchanged.
    ''' </summary>
    <Fact>
    Public Sub SendCoilDataThenReadBringsItBack()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 1
            frm.txtIdNum.Text = "06"
            frm.txtThreshold1P.Text = "05"
            frm.txtThreshold1N.Text = "08"
            frm.txtThreshold2P.Text = "0A"
            frm.txtThreshold2N.Text = "0E"
            frm.lblSensitivity.Text = "2C/45"
            frm.btnSendCoilData.PerformClick()
            Assert.Equal(" Download complete.", frm.lblWSStatus.Text)

            ' The box and the label are cleared first, so the values asserted next can only have
            ' come back from the device.
            frm.txtThreshold1P.Text = ""
            frm.lblSensitivity.Text = ""
            frm.btnReadCoilData.PerformClick()
            Assert.Equal({"05", "08", "0A", "0E"}, {frm.txtThreshold1P.Text, frm.txtThreshold1N.Text, frm.txtThreshold2P.Text, frm.txtThreshold2N.Text})
            Assert.Equal("2C/45", frm.lblSensitivity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ScanSingleCountsTheSelectedUnitUntilStop()
        Using frm As fclsWheelCounter = StartForm()
            frm.btnReadModSetup.PerformClick()
            frm.lstSetup.SelectedIndex = 2
            frm.TabControl1.SelectedIndex = 1
            Later(1500, AddressOf frm.btnScanStop.PerformClick)
            frm.btnScanSingle.PerformClick()
            Assert.Equal(" Sensor scan stopped.", frm.lblWSStatus.Text)
            ' Sensor 0A counts from 0, a wheel each read; the first read only sets the start.
            Dim intCount As Integer = CInt(frm.lstSetup.Items(2).ToString.Substring(15, 5))
            ' Sensor 0A starts at 0 and gains a wheel on every count read (command 173). The
            ' listed count therefore grows with each read, and the wheel count is one less, since
            ' the first read only sets the starting point.
            Assert.InRange(intCount, 2, 100)
            Assert.Equal(Format(intCount - 1, "0000"), frm.lblWheelCount.Text)
            Assert.Equal("", frm.lblInZone.Text)

            ' Wheels at an odd sensor count into the zone.
            frm.TabControl1.SelectedIndex = 0
            frm.lstSetup.SelectedIndex = 0
            frm.TabControl1.SelectedIndex = 1
            Later(1500, AddressOf frm.btnScanStop.PerformClick)
            frm.btnScanSingle.PerformClick()
            Assert.Equal("In Zone", frm.lblInZone.Text)
            Assert.True(frm.btnScanSingle.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The start values are worked from the stub. Sensor 05 has 48 steps, or 12 wheels. Sensor 06
    ''' has 65528, which is −8 as a signed 16-bit value, or −2 wheels. Sensors 0A and 1C start at 0.
    ''' The characters read back, Mid from 16 with length 5, are the same five that Substring(15, 5)
    ''' takes.
    ''' </summary>
    <Fact>
    Public Sub ScanAllCountsEachUnitInTurnUntilStop()
        Using frm As fclsWheelCounter = StartForm()
            frm.btnReadModSetup.PerformClick()
            frm.TabControl1.SelectedIndex = 1
            Later(2500, AddressOf frm.btnScanStop.PerformClick)
            frm.btnScanAll.PerformClick()
            Assert.True(frm.btnScanAll.Enabled)
            ' Each unit's count has moved on from where the main module's list had it.
            Dim intStart() As Integer = {12, -2, 0, 0}
            For intI As Integer = 0 To 3
                Assert.True(CInt(Mid(frm.lstSetup.Items(intI).ToString, 16, 5)) > intStart(intI))
            Next
            Assert.NotEqual("0000", frm.lblWheelCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DateTimeReadAndSendForTheMainModuleAndAWheelSensor()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 2
            ' This waits past the detector's one-second delay, after which its polling blocks
            ' begin arriving every 300 ms. The read therefore goes out with that traffic already
            ' on the line.
            Pump(1200)
            frm.btnReadDateTime.PerformClick()
            Assert.Equal(" Upload complete.", frm.lblDTStatus.Text)
            Assert.Equal("31", frm.lblMMVersion.Text)
            ' The module's clock offset is −1 h 23 min, or 83 minutes behind this machine, with 5
            ' s of slack either way.
            Assert.InRange(SecondsBehind(frm.lblUnitStamp.Text), 83 * 60 - 5, 83 * 60 + 5)

            frm.btnSendDateTime.PerformClick()
            Assert.Equal(" Download complete.", frm.lblDTStatus.Text)
            frm.btnReadDateTime.PerformClick()
            Assert.InRange(SecondsBehind(frm.lblUnitStamp.Text), -1, 5)

            frm.optWSDateTime.Checked = True
            frm.btnReadDateTime.PerformClick()
            Assert.Equal("24", frm.lblWSVersion.Text)
            ' Sensor 05's clock is 2 days 5 hours behind, which is 53 hours.
            Assert.InRange(SecondsBehind(frm.lblUnitStamp.Text), 53 * 3600 - 5, 53 * 3600 + 5)
            Pump(1200)
            frm.btnSendDateTime.PerformClick()
            frm.btnReadDateTime.PerformClick()
            Assert.InRange(SecondsBehind(frm.lblUnitStamp.Text), -1, 5)
        End Using
    End Sub

    ''' <summary>
    ''' The stamp is parsed in the current culture as yyMMddHHmmss. The result is positive when the
    ''' unit's time is behind this machine's.
    ''' </summary>
    Private Function SecondsBehind(ByVal strStamp As String) As Double
        Return (Now - Date.ParseExact(strStamp, "yyMMddHHmmss", Nothing)).TotalSeconds
    End Function

    ''' <summary>
    ''' Only sensor 1C has drifted analog values (&amp;H89 and &amp;H86 against baselines &amp;H80
    ''' and &amp;H7E), so only its row should fail.
    ''' </summary>
    <Fact>
    Public Sub CheckNowPassesHealthySensorsAndFailsADriftedOne()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 3
            frm.btnCheck.PerformClick()
            Assert.Equal(" 4 sensor(s) were detected.", frm.lblDiagStatus.Text)
            Dim strRows() As String = frm.lstDiagnose.Items.Cast(Of String).ToArray()
            Assert.Equal(4, strRows.Length)
            ' Sensor 05's row shows thresholds 05 08, analog 82, thresholds 0A 0E, analog 7C, then
            ' sensitivity Hi/Lo and baseline in the same order as the coil-data labels.
            Assert.Equal(" 5       05  08      82      0A  0E      7C    30/40    7E/80   PASSED", strRows(0))
            Assert.EndsWith("PASSED", strRows(1))
            Assert.EndsWith("PASSED", strRows(2))
            Assert.StartsWith(" 1C ", strRows(3))
            Assert.EndsWith("FAILED", strRows(3))
        End Using
    End Sub

    <Fact>
    Public Sub OnLineMonitorListsEachSensorUntilStop()
        Using frm As fclsWheelCounter = StartForm()
            frm.TabControl1.SelectedIndex = 3
            Later(2500, AddressOf frm.btnStopMon.PerformClick)
            frm.btnStartMon.PerformClick()
            Assert.Equal(" Ok\Ready", frm.lblDiagStatus.Text)
            Assert.True(frm.btnStartMon.Enabled)
            Dim rows As List(Of ListViewItem) = frm.lstMonitor.Items.Cast(Of ListViewItem).OrderBy(Function(r) CInt(r.Text)).ToList()
            Assert.Equal({"5", "6", "10", "28"}, rows.Select(Function(r) r.Text))
            ' Sensor 06 starts at 65528 steps, which reads as −8 steps signed, so −2 wheels.
            Assert.Equal("-2", rows(1).SubItems(1).Text)
            For Each row As ListViewItem In rows
                Dim intDrift As Integer = CInt(row.SubItems(2).Text) - CInt(row.SubItems(1).Text)
                ' For even IDs, the expected fourth column is the first minus the second; for odd
                ' IDs it is the second minus the first.
                If CInt(row.Text) Mod 2 = 0 Then intDrift = -intDrift
                Assert.Equal(CStr(intDrift), row.SubItems(3).Text)
            Next
            ' At least one sensor must have counted a wheel while the monitor ran.
            Assert.Contains(rows, Function(r) r.SubItems(3).Text <> "0")
        End Using
    End Sub

    <Fact>
    Public Sub Rs232LineSkipsTheEchoedRequest()
        ' The detector reads WHEEL_LINE only once, when it is constructed, and that happens on the
        ' first Open. The variable must therefore be set before StartForm.
        Environment.SetEnvironmentVariable("WHEEL_LINE", "RS232")
        Try
            Using frm As fclsWheelCounter = StartForm()
                frm.mnuRS232.PerformClick()
                frm.TabControl1.SelectedIndex = 1
                frm.btnReadIdNum.PerformClick()
                Assert.Equal("05", frm.txtIdNum.Text)
                Assert.Equal("24", frm.lblWSVersion.Text)

                frm.TabControl1.SelectedIndex = 3
                frm.btnCheck.PerformClick()
                Assert.Equal(" 5       05  08      82      0A  0E      7C    30/40    7E/80   PASSED", frm.lstDiagnose.Items(0))
            End Using
        Finally
            ' This clears the variable so that detectors built by later tests answer as RS485
            ' again.
            Environment.SetEnvironmentVariable("WHEEL_LINE", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Any port other than WHEEL_PORT's opens without error, but nothing answers on it, so both
    ''' directions fail.
    ''' </summary>
    <Fact>
    Public Sub APortWithNothingOnItFailsTheReadAndTheSend()
        Using frm As fclsWheelCounter = StartForm()
            frm.mnuCom2.PerformClick()
            frm.TabControl1.SelectedIndex = 1
            Assert.Equal({"Communication Error"}, Answering(AddressOf frm.btnReadIdNum.PerformClick, Press("OK")))
            Assert.Equal(" Upload failure.", frm.lblWSStatus.Text)
            ' After the failed read, the ID box is expected to stay empty.
            Assert.Equal("", frm.txtIdNum.Text)

            frm.TabControl1.SelectedIndex = 0
            frm.txtMMIdNum.Text = "05"
            frm.btnAdd.PerformClick()
            Assert.Equal({"Communication Error"}, Answering(AddressOf frm.btnSendModSetup.PerformClick, Press("OK")))
            Assert.Equal(" Download failure.", frm.lblMMStatus.Text)
        End Using
    End Sub

End Class
