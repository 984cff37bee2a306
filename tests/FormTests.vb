''' <summary>
''' The jobs that need no device: the start, the menus that rewrite CUSTOMER.INI, the setup list,
''' the clock and comments, Save As and Open, Exit and the keypad.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub StartTitlesTheWindowAndTakesCustomerIni()
        ' Each line goes into CUSTOMER.INI with its quotation marks, and Load reads them that way.
        ' With OPTIONS=C the Send Date/Time button starts disabled. With the shipped file's
        ' options it starts enabled, as the next test shows.
        Using frm As fclsWheelCounter = StartForm("""COMPORT=COM3""", """SETTING=RS232""", """OPTIONS=C""")
            Assert.StartsWith("Wheel Detector System Setup -", frm.Text)
            Assert.EndsWith("Version 1.0", frm.Text)
            Assert.True(frm.mnuCom3.Checked)
            Assert.False(frm.mnuCom1.Checked)
            Assert.Equal("COM3", frm.srlPort.PortName)
            Assert.True(frm.mnuRS232.Checked)
            Assert.False(frm.mnuRS485.Checked)
            Assert.False(frm.btnSendDateTime.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ComportMovesTheTickAndRewritesCustomerIni()
        ' With no lines given, StartForm copies the shipped CUSTOMER.INI, and that file starts the
        ' form on COM1.
        Using frm As fclsWheelCounter = StartForm()
            Assert.True(frm.mnuCom1.Checked)
            Assert.True(frm.btnSendDateTime.Enabled)
            frm.mnuCom2.PerformClick()
            Assert.True(frm.mnuCom2.Checked)
            Assert.False(frm.mnuCom1.Checked)
            Assert.Equal("COM2", frm.srlPort.PortName)
            ' The whole file is written again in the same order. Only the COMPORT line changes,
            ' and the shipped SETTING and OPTIONS values are kept.
            Assert.Equal({"""COMPORT=COM2""", """SETTING=RS485""", """OPTIONS=-"""}, File.ReadAllLines("CUSTOMER.INI"))
        End Using
        ' The second form is made in the same current folder, so its Load reads the file the first
        ' form just wrote. That shows the choice lasts after the form closes.
        Using frm As New fclsWheelCounter()
            frm.Show()
            Assert.True(frm.mnuCom2.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub LinetypeFlipsTheTicksAndRewritesCustomerIni()
        Using frm As fclsWheelCounter = StartForm()
            frm.mnuRS232.PerformClick()
            Assert.True(frm.mnuRS232.Checked)
            Assert.False(frm.mnuRS485.Checked)
            ' Index 1 is the SETTING line, the second of the three.
            Assert.Equal("""SETTING=RS232""", File.ReadAllLines("CUSTOMER.INI")(1))
            frm.mnuRS485.PerformClick()
            Assert.True(frm.mnuRS485.Checked)
            Assert.False(frm.mnuRS232.Checked)
            Assert.Equal("""SETTING=RS485""", File.ReadAllLines("CUSTOMER.INI")(1))
        End Using
    End Sub

    <Fact>
    Public Sub SetupListAddsReplacesDeletesAndFillsTheBoxes()
        Using frm As fclsWheelCounter = StartForm()
            frm.txtMMIdNum.Text = "05"
            frm.optAutoNormal.Checked = True
            frm.btnAdd.PerformClick()
            frm.txtMMIdNum.Text = "12"
            frm.optAutoReverse.Checked = True
            frm.btnAdd.PerformClick()
            ' Entries have fixed columns: the mode padded to eleven characters, the two-digit ID
            ' at character 12, then two 0000 fields.
            Assert.Equal({"Normal     05   0000  0000", "Reverse    12   0000  0000"}, frm.lstSetup.Items.Cast(Of String))

            frm.lstSetup.SelectedIndex = 0
            ' Setting SelectedIndex raises no Click, so Raise calls the protected OnClick. The
            ' handler then copies the entry's ID into both ID boxes and sets its mode button.
            Raise(frm.lstSetup, "Click")
            Assert.Equal("05", frm.txtMMIdNum.Text)
            Assert.Equal("05", frm.txtIdNum.Text)
            Assert.True(frm.optAutoNormal.Checked)

            frm.txtMMIdNum.Text = "0A"
            frm.optAutoDisable.Checked = True
            ' Replace overwrites the entry still selected at index 0 instead of adding a new one.
            frm.btnReplace.PerformClick()
            Assert.Equal("Disabled   0A   0000  0000", frm.lstSetup.Items(0))

            frm.lstSetup.SelectedIndex = 1
            ' Delete removes the selected entry without any confirm window.
            frm.btnDelete.PerformClick()
            Assert.Equal({"Disabled   0A   0000  0000"}, frm.lstSetup.Items.Cast(Of String))

            ' Answering returns the titles of the modal windows in order. One "Confirm Delete"
            ' answered No leaves the list as it was.
            Assert.Equal({"Confirm Delete"}, Answering(AddressOf frm.btnDeleteAll.PerformClick, Press("No")))
            Assert.Equal(1, frm.lstSetup.Items.Count)
            Answering(AddressOf frm.btnDeleteAll.PerformClick, Press("Yes"))
            Assert.Equal(0, frm.lstSetup.Items.Count)
            Assert.False(frm.btnDeleteAll.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AddTakesHexIdsAndRefusesAnEmptyALowAndARepeatedId()
        Using frm As fclsWheelCounter = StartForm()
            ' With an empty ID box, Add opens a window titled "Add" and adds nothing. No answer is
            ' given, so the window is closed.
            Assert.Equal({"Add"}, Answering(AddressOf frm.btnAdd.PerformClick))
            frm.txtMMIdNum.Text = "03"
            ' 03 is refused as too low: the window opens, the box is emptied and the list stays
            ' empty.
            Assert.Equal({"Add"}, Answering(AddressOf frm.btnAdd.PerformClick))
            Assert.Equal("", frm.txtMMIdNum.Text)
            Assert.Equal(0, frm.lstSetup.Items.Count)

            frm.txtMMIdNum.Text = "0A"
            ' Hex 0A is taken with no window at all.
            Assert.Empty(Answering(AddressOf frm.btnAdd.PerformClick))
            ' Mid counts from 1, so characters 12 and 13 are the ID column.
            Assert.Equal("0A", Mid(frm.lstSetup.Items(0).ToString, 12, 2))
            ' The same ID, still in the box, is refused as a repeat, and the list keeps one entry.
            Assert.Equal({"Add"}, Answering(AddressOf frm.btnAdd.PerformClick))
            Assert.Equal(1, frm.lstSetup.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DateTimeTabRunsTheClockAndClearEmptiesTheComments()
        Using frm As fclsWheelCounter = StartForm()
            ' Selecting tab 2 starts Timer1, and going back to tab 0 stops it.
            frm.TabControl1.SelectedIndex = 2
            Assert.True(frm.Timer1.Enabled)
            ' Timer ticks only run while messages are pumped, so the test waits here with Pump
            ' rather than sleeping.
            Pump(1300)
            ' The stamp has exactly twelve digits, two each for year, month, day, hour, minute and
            ' second.
            Dim dtmStamp As Date = Date.ParseExact(frm.lblCurrentStamp.Text, "yyMMddHHmmss", Nothing)
            Assert.InRange((Now - dtmStamp).TotalSeconds, 0, 3)

            frm.txtComments.Text = "Track 4, east side"
            ' Clear asks first. No keeps the comments and Yes empties them.
            Answering(AddressOf frm.btnClear.PerformClick, Press("No"))
            Assert.Equal("Track 4, east side", frm.txtComments.Text)
            Answering(AddressOf frm.btnClear.PerformClick, Press("Yes"))
            Assert.Equal("", frm.txtComments.Text)

            frm.TabControl1.SelectedIndex = 0
            Assert.False(frm.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsThenOpenBringsTheSetupBack()
        Dim strFile As String
        Using frm As fclsWheelCounter = StartForm()
            ' The full path matters because the second StartForm moves into another new folder.
            strFile = Path.Combine(Environment.CurrentDirectory, "site.dat")
            frm.lstSetup.Items.Add("Normal     05   0000  0000")
            frm.lstSetup.Items.Add("Reverse    1C   0000  0000")
            ' Diagnose lines are added directly, since this test has no device to produce them.
            frm.lstDiagnose.Items.Add(" 5       05  08      40      0A  0E      42    46/28    40/42   PASSED")
            frm.txtComments.Text = "Track 4, east side"
            frm.chkWheelComp.Checked = True
            ' Answers go to windows in the order they open. The file dialog gets the name and
            ' Save, then the message that follows gets OK.
            Answering(AddressOf frm.mnuSave.PerformClick, PickFile(strFile), Press("OK"))
            Assert.True(File.Exists(strFile))
        End Using
        ' This second form runs in a fresh folder, so only the saved file carries the setup
        ' across.
        Using frm As fclsWheelCounter = StartForm()
            ' The box is cleared first, so only the Open can check it again.
            frm.chkWheelComp.Checked = False
            Answering(AddressOf frm.mnuOpen.PerformClick, PickFile(strFile))
            ' Opening a file again replaces the lists, it does not add to them.
            Answering(AddressOf frm.mnuOpen.PerformClick, PickFile(strFile))
            Assert.Equal({"Normal     05   0000  0000", "Reverse    1C   0000  0000"}, frm.lstSetup.Items.Cast(Of String))
            Assert.Equal({" 5       05  08      40      0A  0E      42    46/28    40/42   PASSED"}, frm.lstDiagnose.Items.Cast(Of String))
            Assert.Equal("Track 4, east side", frm.txtComments.Text)
            Assert.True(frm.chkWheelComp.Checked)
            Assert.True(frm.btnSendModSetup.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAnsweredNoKeepsTheProgram()
        Using frm As fclsWheelCounter = StartForm()
            Assert.Equal({"Confirm Exit"}, Answering(AddressOf frm.mnuExit.PerformClick, Press("No")))
            Assert.True(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub KeypadTypesIntoTheCurrentSensorIdBox()
        EnterNewFolder()
        ' The default instances from My.Forms are used, so the test reaches the same keypad that
        ' the form shows.
        Dim frm As fclsWheelCounter = WheelCounter.My.MyProject.Forms.fclsWheelCounter
        frm.Show()
        Try
            ' The keypad opens without blocking, so Raise returns and the test goes on while it is
            ' visible.
            Raise(frm.txtIdNum, "DoubleClick")
            Dim dlg As dlgKeyPad = WheelCounter.My.MyProject.Forms.dlgKeyPad
            Assert.True(dlg.Visible)
            ' The keys are found by caption and clicked in turn. After all four, the box must hold
            ' just "1".
            For Each strKey As String In {"1", "C", "5", "<-"}
                Find(Of Button)(dlg, Function(b) b.Text = strKey).PerformClick()
            Next
            Assert.Equal("1", frm.txtIdNum.Text)
            Find(Of Button)(dlg, Function(b) b.Text = "Close").PerformClick()
            Assert.False(dlg.Visible)
        Finally
            ' Close sits in Finally because the default instance is not in a Using block.
            frm.Close()
        End Try
    End Sub

End Class
