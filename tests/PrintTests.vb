''' <summary>
''' File > Print, to the CUPS PDF printer that stands in for the paper printer: its pages land as a
''' PDF in ~/PDF.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' The PDF printer drops each job's file in this folder under the user's home.
    ''' </summary>
    Private ReadOnly m_strPdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    <Fact>
    Public Sub PrintPutsTheSetupOnPagesOfThePrinter()
        Using frm As fclsWheelCounter = StartForm()
            ' This adds 60 entries, IDs 04 through 3F. Hex(4) gives "4", which is padded to "04",
            ' and Hex(63) gives "3F". The list is long enough to need a second page.
            For intI As Integer = 4 To 63
                frm.lstSetup.Items.Add("Normal     " & Hex(intI).PadLeft(2, "0"c) & "   0000  0000")
            Next
            frm.txtComments.Text = "Track 4, east side"
            ' Files present beforehand are remembered, so the new job is the file not in this
            ' list.
            Dim strBefore() As String = PdfFiles()
            Assert.Equal({"Print"}, Answering(AddressOf frm.mnuPrint.PerformClick, Press("OK")))

            Dim strPdf As String = WaitForPdf(strBefore)
            ' pdfinfo prints "Pages:" and then spaces before the count, and the count must be 2.
            Assert.Matches("Pages: +2\n", Run("pdfinfo", strPdf))
            ' -layout keeps the columns, and "-" sends the text to standard output. Runs of spaces
            ' are then squeezed to one, so "Normal     04" matches "Normal 04".
            Dim strText As String = Text.RegularExpressions.Regex.Replace(Run("pdftotext", "-layout " & strPdf & " -"), " +", " ")
            Assert.Contains("Track 4, east side", strText)
            Assert.Contains("Normal 04 0000 0000", strText)
            Assert.Contains("Normal 3F 0000 0000", strText)

            ' A second job holds only its own text, nothing of the first job's last page.
            frm.lstSetup.Items.Clear()
            frm.lstSetup.Items.Add("Reverse    1C   0000  0000")
            strBefore = PdfFiles()
            Answering(AddressOf frm.mnuPrint.PerformClick, Press("OK"))
            strText = Run("pdftotext", "-layout " & WaitForPdf(strBefore) & " -")
            Assert.Contains("1C", strText)
            ' 3F was only in the first job, so finding it here would mean the first job's last
            ' page had leaked into this one.
            Assert.DoesNotContain("3F", strText)
        End Using
    End Sub

    <Fact>
    Public Sub PrintWithNothingToPrintSaysSoAndPrintsNothing()
        Using frm As fclsWheelCounter = StartForm()
            Dim strWindows As New List(Of String)
            Dim strBefore() As String = PdfFiles()
            Answering(AddressOf frm.mnuPrint.PerformClick,
                      Sub(frmWindow)
                          strWindows.Add(frmWindow.GetType().Name)
                          Press("OK")(frmWindow)
                      End Sub)
            ' The only window to open is a message box; no print dialog appears.
            Assert.Equal({"MessageBoxForm"}, strWindows)
            ' Three seconds gives any job that did start time to land as a file before the folder
            ' is compared.
            Pump(3000)
            Assert.Equal(strBefore, PdfFiles())
        End Using
    End Sub

    Private Function PdfFiles() As String()
        ' A missing folder counts as no files, so comparisons work before the printer has ever
        ' made it.
        If Not Directory.Exists(m_strPdfFolder) Then Return {}
        Return Directory.GetFiles(m_strPdfFolder, "*.pdf")
    End Function

    ''' <summary>
    ''' The PDF that the printer makes of the job, once the printer has finished writing it.
    ''' </summary>
    Private Function WaitForPdf(ByVal strBefore() As String) As String
        Dim stw As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        While stw.ElapsedMilliseconds < 30000
            Dim strNew As String = PdfFiles().Except(strBefore).FirstOrDefault()
            ' A file can show up before it is fully written. pdfinfo reports "Pages:" only once it
            ' can read the file.
            If strNew IsNot Nothing AndAlso Run("pdfinfo", strNew).Contains("Pages:") Then Return strNew
            Pump(500)
        End While
        Throw New TimeoutException("No PDF came out of the printer.")
    End Function

    Private Function Run(ByVal strProgram As String, ByVal strArguments As String) As String
        Dim psi As New Diagnostics.ProcessStartInfo(strProgram, strArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using prc As Diagnostics.Process = Diagnostics.Process.Start(psi)
            ' Output is read to the end before WaitForExit; waiting first could hang once the pipe
            ' buffer fills.
            Dim strOut As String = prc.StandardOutput.ReadToEnd()
            prc.WaitForExit()
            Return strOut
        End Using
    End Function

End Class
