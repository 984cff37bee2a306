Imports System.Math
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Text

Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

    ' Common used variables

    ' Printing variables used
    Dim m_strContent As String

#Region "File"
    ''' <summary>
    ''' Reads a setup file whose first three fields are the setup count, the diagnostic count and
    ''' the wheel compensation flag, followed by the list entries and then the comments.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' Purpose: To open a *.dat file
        ' Used By: File->Open

        ' File Variables
        Dim intLoop As Integer
        Dim intSetupEntryQTY As Integer
        Dim intDiagEntryQTY As Integer
        Dim intWheelComp As Integer
        Dim strErrMsg As String
        Dim strBuffer As String = ""
        Dim strFileName As String

        ' Open File
        Try
            ' Cleared before the dialog opens, so cancelling leaves an empty setup list and the
            ' buttons below stay as they were.
            lstSetup.Items.Clear()

            If dlgOpenFile.ShowDialog() = DialogResult.OK Then

                strFileName = dlgOpenFile.FileName
                ' File number 2 is also closed in the Catch block, so any read failure releases
                ' the file.
                FileOpen(2, strFileName, OpenMode.Input, OpenAccess.Read)

                Input(2, strBuffer)
                ' The first six characters are skipped and the rest is converted to an integer.
                ' Text that is not a number throws and ends up in the Catch block.
                intSetupEntryQTY = strBuffer.Substring(6)
                Input(2, strBuffer)
                intDiagEntryQTY = strBuffer.Substring(6)
                Input(2, strBuffer)
                ' This field skips only four characters, unlike the two counts above.
                intWheelComp = strBuffer.Substring(4)

                For intLoop = 0 To intSetupEntryQTY - 1
                    Input(2, strBuffer)
                    lstSetup.Items.Add(strBuffer)
                Next

                lstDiagnose.Items.Clear()
                For intLoop = 0 To intDiagEntryQTY - 1
                    Input(2, strBuffer)
                    lstDiagnose.Items.Add(strBuffer)
                Next

                ' Each field read replaces the text box contents, so only the last field in the
                ' file stays in the comments box.
                Do Until EOF(2)
                    Input(2, strBuffer)
                    txtComments.Text = strBuffer
                Loop

                FileClose(2)

                ' Set "Wheel Comp" checkbox accordingly.
                If intWheelComp = 1 Then
                    chkWheelComp.Checked = True
                Else
                    chkWheelComp.Checked = False
                End If

                ' Let us know if the data has been updated after the file has been saved.
                With lblMMStatus
                    .Text = dlgOpenFile.FileName
                    .ForeColor = Color.Black
                End With
                ' The form now matches the file on disk.
                blnSaved = True

            End If

            ' The edit and send buttons are enabled only when the file supplied at least one setup
            ' entry.
            If lstSetup.Items.Count <> 0 Then
                btnReplace.Enabled = True
                btnDelete.Enabled = True
                btnDeleteAll.Enabled = True
                btnSendModSetup.Enabled = True
            End If

        Catch excError As Exception
            ' Close open "input" files.
            FileClose(2)

            strErrMsg = "Error #" & Err.Number & vbCr
            strErrMsg &= Err.Description
            MsgBox(strErrMsg, MsgBoxStyle.OkOnly, "File Error")
            Return
        End Try
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Purpose: To initiate printing setups
        ' Used By: File->Print

        Const strLineFeed As String = vbCrLf

        Dim strWheelComp As String = "Disabled"
        Dim intLoop As Integer
        Dim strErrMsg As String

        Dim dlgPrint As New PrintDialog

        Try

            ' Configure the print dialog
            dlgPrint.AllowPrintToFile = False
            dlgPrint.Document = docPrinter

            ' Make sure there's stuff to print!
            If lstSetup.Items.Count = 0 And txtComments.Text = "" Then
                MsgBox("Nothing to print.", MsgBoxStyle.OkOnly, "Print")
                Exit Sub
            End If

            If dlgPrint.ShowDialog() = DialogResult.OK Then

                If chkWheelComp.Checked = True Then
                    strWheelComp = "Enabled"
                End If

                ' Set up the string builder for the data to be printed.
                stbData.Append("File name : " & lblMMStatus.Text & strLineFeed & strLineFeed)
                stbData.Append(txtComments.Text & strLineFeed)
                stbData.Append(strLineFeed)

                stbData.Append("Missing wheel compensation: " & strWheelComp & strLineFeed & strLineFeed)

                stbData.Append("Autoline  ID No." & strLineFeed)
                stbData.Append("-----------------" & strLineFeed)

                ' First, fill in the setup information
                For intLoop = 0 To lstSetup.Items.Count - 1
                    stbData.Append(CType(lstSetup.Items(intLoop), String) & strLineFeed)
                Next

                stbData.Append(strLineFeed)

                If lstDiagnose.Items.Count <> 0 Then
                    stbData.Append("Diagnostic Scan Information" & strLineFeed)
                    stbData.Append("-----------------" & strLineFeed)
                    stbData.Append("ID No.     Coil #1              Coil #2         Sens.    B/line    Test" & strLineFeed)

                    ' Then fill in the diagnostic information
                    For intLoop = 0 To lstDiagnose.Items.Count - 1
                        stbData.Append(CType(lstDiagnose.Items(intLoop), String) & strLineFeed)
                    Next

                End If

                ' Print raises PrintPage again for each page until a page sets HasMorePages to
                ' False.
                docPrinter.Print()
            End If
        Catch excError As Exception
            strErrMsg = "Error #" & Err.Number & strLineFeed
            strErrMsg &= Err.Description
            MsgBox(strErrMsg, MsgBoxStyle.OkOnly, "File Error")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Edit"
    Private Sub txtIdNum_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdNum.LostFocus
        ' Purpose: To pad ID numbers to 2 digits
        ' Used By: txtIdNum.LostFocus

        ' the Wheel Alignment machine reads the ID as two-digit number only; therefore " 1" would be invalid
        If txtIdNum.Text = "" Then Exit Sub

        ' "7" becomes "07". Text that is already two or more characters long is left unchanged.
        txtIdNum.Text = txtIdNum.Text.PadLeft(2, "0"c)
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' Text left over from one page is kept in m_strContent and starts the next page.
    ''' </summary>
    Private Sub docPrinter_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docPrinter.PrintPage
        ' Purpose : To print the long string outputs on the VB form to the default printer, 
        '           one page at a time.
        ' Used By: docPrinter.PrintPage

        Dim intLinesFilled As Integer
        Dim intNumberOfChar As Integer
        Dim intNumberOfLine As Integer
        Dim intYPos As Integer
        Dim intXPos As Integer
        Dim intPageBody As Integer
        Dim intPageWidth As Integer
        Dim rctBody As RectangleF

        ' Set-up font size for the page.
        Dim fntContent As New Font("Courier", 12)

        ' Find printable area.

        intXPos = docPrinter.DefaultPageSettings.Margins.Left
        intYPos = docPrinter.DefaultPageSettings.Margins.Top
        ' Page settings measure in hundredths of an inch, so this is the paper height minus the
        ' top and bottom margins.
        intPageBody = docPrinter.DefaultPageSettings.PaperSize.Height - _
                      docPrinter.DefaultPageSettings.Margins.Top - _
                      docPrinter.DefaultPageSettings.Margins.Bottom
        intPageWidth = docPrinter.DefaultPageSettings.PaperSize.Width - _
                       docPrinter.DefaultPageSettings.Margins.Left - _
                       docPrinter.DefaultPageSettings.Margins.Right

        ' Work out how many lines can be printed on one page.
        intNumberOfLine = e.MarginBounds.Height / fntContent.GetHeight(e.Graphics)

        rctBody = New RectangleF(intXPos, intYPos, intPageWidth, intPageBody)

        Dim strWord As String = ParseWord()

        ' intLinesFilled starts at 0, so the first word is always taken. After that, the loop
        ' stops once the text plus the next word fills a page.
        While strWord <> "" And intLinesFilled < intNumberOfLine
            m_strContent = m_strContent & strWord
            strWord = ParseWord()

            ' Work out how much characters can be printed.
            e.Graphics.MeasureString(m_strContent & strWord, _
                                     fntContent, _
                                     New SizeF(intPageWidth, intPageBody), _
                                     New StringFormat(), _
                                     intNumberOfChar, intLinesFilled)
        End While

        ' If there are enough information to print on exactly one page   
        If strWord = "" And Trim(m_strContent) <> "" Then
            e.Graphics.DrawString(m_strContent, _
                                  fntContent, _
                                  Brushes.Black, _
                                  rctBody, _
                                  New StringFormat())

            e.HasMorePages = False
            ' The job ends here, so nothing is left over to start the next job's first page.
            m_strContent = ""

            ' If there's only enough information to fill more than one page
        Else
            e.Graphics.DrawString(m_strContent, _
                                  fntContent, _
                                  Brushes.Black, _
                                  rctBody, _
                                  New StringFormat())
            e.HasMorePages = True
            ' The word already fetched but not printed opens the next page, so it is not lost.
            m_strContent = strWord
        End If
        fntContent.Dispose()
    End Sub
#End Region

#Region "RS232"
    ''' <summary>
    ''' This event runs on a worker thread. It only sets strRxdata and blnReceived and does not
    ''' touch any controls.
    ''' </summary>
    Private Sub srlPort_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles srlPort.DataReceived
        ' Purpose: RS232 Input Handler
        ' Used By: srlPort.DataReceived

        Dim intQTYDataInBuffer As Integer
        Dim intIndex As Integer
        Dim bytRxBuffer() As Byte

        ' Initialize strRxdata variable to nil
        strRxdata = ""

        ' Check to make sure that the input buffer has at least
        ' the ReceivedBytesThreshold; otherwise return and wait
        ' until you receive that amount

        intQTYDataInBuffer = srlPort.BytesToRead
        ' With nothing waiting, the upper bound is -1, which gives an empty array.
        ReDim bytRxBuffer(intQTYDataInBuffer - 1)

        ' Below the threshold nothing is read and the bytes stay queued for a later event.
        If srlPort.BytesToRead < srlPort.ReceivedBytesThreshold Then
            blnReceived = False
            Exit Sub
        End If

        ' The first event after monitoring starts throws away whatever is already in the buffers.
        If blnfirstmonitor Then

            With srlPort
                .DiscardOutBuffer()
                .DiscardInBuffer()
            End With

            blnfirstmonitor = False
            blnReceived = False

            Exit Sub
        End If

        ' Read in the data.  Note that you can read less than the read buffer contains
        ' without consequence.
        intQTYDataInBuffer = srlPort.Read(bytRxBuffer, 0, intQTYDataInBuffer)

        ' Dump the receive and send buffers
        With srlPort
            .DiscardOutBuffer()
            .DiscardInBuffer()
        End With

        For intIndex = 0 To intQTYDataInBuffer - 1
            ' Each byte becomes one character through the system ANSI code page.
            strRxdata &= Chr(bytRxBuffer(intIndex))
        Next

        ' Check to reset the flag
        If strRxdata <> "" Then
            blnReceived = True
        Else
            blnReceived = False
        End If

    End Sub
#End Region

#Region "Auto"
    Private Sub IdNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewIDNum.TextChanged, txtIdNum.TextChanged
        ' Purpose: To enable the ID Send button if text is entered in both ID text boxes
        ' Used By: txtNewIDNum.TextChanged, txtIdNum.TextChanged

        If txtIdNum.Text <> "" And txtNewIDNum.Text <> "" Then
            btnSendIdNum.Enabled = True
        Else
            btnSendIdNum.Enabled = False
        End If
    End Sub
#End Region

End Class
