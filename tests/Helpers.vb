Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a form started as the program starts it, in a folder of its own, and the
''' answers to the modal windows that its handlers open.
''' </summary>
Public Module Helpers

    ''' <summary>
    ''' Makes a new working folder holding the shipped CUSTOMER.INI (or the lines given instead)
    ''' and shows a new form there, so that its Load reads that file.
    ''' </summary>
    Public Function StartForm(ByVal ParamArray iniLines() As String) As fclsWheelCounter
        EnterNewFolder(iniLines)
        Dim frm As New fclsWheelCounter()
        frm.Show()
        CloseUnanswered(frm)
        Return frm
    End Function

    ''' <summary>
    ''' While the form lives, a modal window that no answer takes within a second is closed, so
    ''' that a message the test did not expect fails the test instead of blocking it.
    ''' </summary>
    Private Sub CloseUnanswered(ByVal frm As Form)
        Dim waiting As New List(Of Form)
        Dim tmrWatch As New Timer With {.Interval = 1000}
        AddHandler tmrWatch.Tick,
            Sub()
                Dim modals As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                For Each frmModal As Form In modals.Intersect(waiting)
                    frmModal.BeginInvoke(New Action(AddressOf frmModal.Close))
                Next
                waiting = modals
            End Sub
        AddHandler frm.Disposed, Sub() tmrWatch.Dispose()
        tmrWatch.Start()
    End Sub

    Public Sub EnterNewFolder(ByVal ParamArray iniLines() As String)
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "wheelcounter-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        If iniLines.Length = 0 Then
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CUSTOMER.INI"), Path.Combine(strDir, "CUSTOMER.INI"))
        Else
            File.WriteAllLines(Path.Combine(strDir, "CUSTOMER.INI"), iniLines)
        End If
        Environment.CurrentDirectory = strDir
    End Sub

    ''' <summary>
    ''' Runs the action while a timer on this thread hands each window that opens to the next
    ''' answer; a window past the answers is closed. Returns the windows' titles in order.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim titles As New List(Of String)
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim answered As New List(Of Form)
        Dim tmrAnswer As New Timer With {.Interval = 100}
        AddHandler tmrAnswer.Tick,
            Sub()
                answered.RemoveAll(Function(f) Not f.Visible)
                For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If frm.Visible AndAlso frm.Modal AndAlso Not before.Contains(frm) AndAlso Not answered.Contains(frm) Then
                        answered.Add(frm)
                        titles.Add(frm.Text)
                        If titles.Count <= answers.Length Then answers(titles.Count - 1)(frm) Else frm.BeginInvoke(New Action(AddressOf frm.Close))
                        Exit For
                    End If
                Next
            End Sub
        tmrAnswer.Start()
        Try
            action()
        Finally
            tmrAnswer.Dispose()
        End Try
        Return titles
    End Function

    ''' <summary>The answer that clicks the window's button of that text.</summary>
    Public Function Press(ByVal strButton As String) As Action(Of Form)
        Return Sub(frm) frm.BeginInvoke(New Action(AddressOf Find(Of Button)(frm, Function(b) b.Text.Replace("&", "") = strButton).PerformClick))
    End Function

    ''' <summary>The answer to a file dialog: the file name typed in, then Save or Open.</summary>
    Public Function PickFile(ByVal strFileName As String) As Action(Of Form)
        Return Sub(frm)
                   Find(Of ComboBox)(frm, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFileName
                   Press(frm.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" Or b.Text = "Open").Text)(frm)
               End Sub
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is T AndAlso match(CType(ctl, T)) Then Return CType(ctl, T)
            Dim found As T = Find(ctl, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a mouse event, such as "Click" or "DoubleClick", as the user's mouse does.</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal strEvent As String)
        GetType(Control).GetMethod("On" & strEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the action once, after the given time, while a handler of the form runs.</summary>
    Public Sub Later(ByVal intMilliseconds As Integer, ByVal action As Action)
        Dim tmrLater As New Timer With {.Interval = intMilliseconds}
        AddHandler tmrLater.Tick,
            Sub()
                tmrLater.Dispose()
                action()
            End Sub
        tmrLater.Start()
    End Sub

    ''' <summary>Lets the form's messages and timers run for the given time.</summary>
    Public Sub Pump(ByVal intMilliseconds As Integer)
        Dim stw As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        While stw.ElapsedMilliseconds < intMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Module
