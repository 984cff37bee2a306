' Stand-in for the wheel detector hardware, compiled only off Windows with the SerialPort stand-in
' that carries its bytes: one main module (address &H98) and the wheel sensors 05, 06, 0A and 1C on
' one line. It answers the requests of the serial protocol from the state that it keeps and that
' writes change. A wheel passes a sensor each time its count is read, and one in each block of the
' module's polling traffic. Sensor 1C's analog values have drifted from its baseline, so that
' diagnostics fail it. WHEEL_PORT names the port it is wired to (COM1 unless set); WHEEL_LINE=RS232
' makes each request come back ahead of its reply, as an RS232 line does (RS485 unless set).
Imports System.Threading

Public Class WheelDetector

    Private Const STX As Byte = 2
    Private Const ETX As Byte = 3
    Private Const MODULE_ADDRESS As Byte = &H98
    Private Const BENCH_ADDRESS As Byte = &H99

    ''' <summary>
    ''' The main module or a wheel sensor. Clock is how far the unit's clock is from this machine's;
    ''' Count is in steps of the 16-bit counter, four a wheel.
    ''' </summary>
    Private Class Unit
        Public Id As Byte
        Public Firmware As String
        Public Clock As TimeSpan
        Public Count As Integer
        Public Thresholds() As Byte
        Public SensitivityHi As Byte = &H30
        Public SensitivityLo As Byte = &H40
        Public Baseline1 As Byte = &H80
        Public Baseline2 As Byte = &H7E
        Public Analog1 As Byte = &H82
        Public Analog2 As Byte = &H7C
    End Class

    Private ReadOnly m_module As New Unit With {.Id = MODULE_ADDRESS, .Firmware = "31", .Clock = New TimeSpan(-1, -23, 0), .Count = 148}
    Private ReadOnly m_sensors As New List(Of Unit) From {
        New Unit With {.Id = &H5, .Firmware = "24", .Clock = New TimeSpan(-2, -5, 0, 0), .Count = 48, .Thresholds = {5, 8, 10, 14}},
        New Unit With {.Id = &H6, .Firmware = "24", .Clock = New TimeSpan(-2, -5, 0, 0), .Count = 65528, .Thresholds = {10, 14, 5, 8}},
        New Unit With {.Id = &HA, .Firmware = "24", .Clock = New TimeSpan(-2, -5, 0, 0), .Thresholds = {5, 8, 5, 8}},
        New Unit With {.Id = &H1C, .Firmware = "23", .Clock = New TimeSpan(-3, 0, 0), .Thresholds = {10, 14, 10, 14}, .Analog1 = &H89, .Analog2 = &H86}}

    ''' <summary>
    ''' The main module's setup words: mode (0 disabled, 1 normal, 16 reverse; +128 with missing-wheel
    ''' compensation), unit ID and compensation count.
    ''' </summary>
    Private ReadOnly m_words As New List(Of Integer()) From {
        New Integer() {129, &H5, 8}, New Integer() {129, &H6, 0}, New Integer() {144, &HA, 0}, New Integer() {144, &H1C, 0}}

    Private ReadOnly m_deliver As Action(Of Byte())
    Private ReadOnly m_blnRS232 As Boolean = (Environment.GetEnvironmentVariable("WHEEL_LINE") = "RS232")
    Private m_tmrPolling As Timer
    Private m_intPolled As Integer

    Public Shared Function WiredPort() As String
        Dim strPort As String = Environment.GetEnvironmentVariable("WHEEL_PORT")
        If String.IsNullOrEmpty(strPort) Then strPort = "COM1"
        Return strPort
    End Function

    ''' <summary>
    ''' deliver hands bytes to the port, each reply whole.
    ''' </summary>
    Public Sub New(ByVal deliver As Action(Of Byte()))
        m_deliver = deliver
    End Sub

    ''' <summary>
    ''' The port has opened. If the program sends nothing for a second, the module's polling traffic
    ''' comes in, a block every 300 ms, until the port closes or the program sends.
    ''' </summary>
    Public Sub Connect()
        SyncLock Me
            StopPolling()
            m_tmrPolling = New Timer(AddressOf Poll, Nothing, 1000, 300)
        End SyncLock
    End Sub

    Public Sub Disconnect()
        SyncLock Me
            StopPolling()
        End SyncLock
    End Sub

    Private Sub StopPolling()
        If m_tmrPolling IsNot Nothing Then m_tmrPolling.Dispose()
        m_tmrPolling = Nothing
    End Sub

    ''' <summary>
    ''' One block of the module's polling: eleven 8-byte frames, STX id 173 ETX (the module's poll)
    ''' then STX hi lo ETX (the sensor's count), taking its units in turn. A wheel passes one of them.
    ''' </summary>
    Private Sub Poll(ByVal state As Object)
        Dim lstBlock As New List(Of Byte)
        Dim lstUnits As New List(Of Unit)
        SyncLock Me
            If m_tmrPolling Is Nothing Then Exit Sub
            For Each intWord As Integer() In m_words
                Dim sensor As Unit = m_sensors.Find(Function(s) s.Id = intWord(1))
                If sensor IsNot Nothing Then lstUnits.Add(sensor)
            Next
            If lstUnits.Count = 0 Then Exit Sub
            PassWheel(lstUnits(m_intPolled Mod lstUnits.Count))
            For intFrame As Integer = 1 To 11
                Dim sensor As Unit = lstUnits(m_intPolled Mod lstUnits.Count)
                lstBlock.AddRange({STX, sensor.Id, 173, ETX, STX, CByte(sensor.Count >> 8), CByte(sensor.Count And &HFF), ETX})
                m_intPolled += 1
            Next
        End SyncLock
        m_deliver(lstBlock.ToArray())
    End Sub

    ''' <summary>
    ''' A request from the program: STX addr cmd ETX, or the write STX addr cmd "." d1 d2 ETX. The
    ''' unit addressed answers STX, its bytes, ETX; on RS232 the request comes back first.
    ''' </summary>
    Public Sub Receive(ByVal bytRequest() As Byte)
        Dim bytAnswer() As Byte
        Dim lstReply As New List(Of Byte)
        SyncLock Me
            StopPolling()
            If bytRequest.Length = 4 Then
                bytAnswer = Answer(bytRequest(1), bytRequest(2), Nothing)
            ElseIf bytRequest.Length = 7 Then
                bytAnswer = Answer(bytRequest(1), bytRequest(2), {bytRequest(4), bytRequest(5)})
            Else
                bytAnswer = Nothing
            End If
        End SyncLock
        If m_blnRS232 Then lstReply.AddRange(bytRequest)
        If bytAnswer IsNot Nothing Then
            lstReply.Add(STX)
            lstReply.AddRange(bytAnswer)
            lstReply.Add(ETX)
        End If
        If lstReply.Count > 0 Then m_deliver(lstReply.ToArray())
    End Sub

    ''' <summary>
    ''' The answering unit's bytes for a read (bytData Nothing) or a write; Nothing where no unit
    ''' answers.
    ''' </summary>
    Private Function Answer(ByVal bytAddress As Byte, ByVal bytCommand As Byte, ByVal bytData() As Byte) As Byte()
        Dim unit As Unit
        If bytAddress = MODULE_ADDRESS Then
            unit = m_module
        ElseIf bytAddress = BENCH_ADDRESS Then
            unit = m_sensors(0)
        Else
            unit = m_sensors.Find(Function(s) s.Id = bytAddress)
        End If
        If unit Is Nothing Then Return Nothing

        Select Case bytCommand
            Case 160 To 162
                If bytData IsNot Nothing Then
                    SetClock(unit, bytCommand - 160, bytData(0), bytData(1))
                    Return bytData
                End If
                Dim dtmClock As Date = Now + unit.Clock
                Select Case bytCommand
                    Case 160 : Return {CByte(dtmClock.Year Mod 100), CByte(dtmClock.Month)}
                    Case 161 : Return {CByte(dtmClock.Day), CByte(dtmClock.Hour)}
                    Case Else : Return {CByte(dtmClock.Minute), CByte(dtmClock.Second)}
                End Select
            Case 255
                Return Text.Encoding.ASCII.GetBytes(unit.Firmware)
            Case 173
                If unit IsNot m_module Then PassWheel(unit)
                Return {CByte(unit.Count >> 8), CByte(unit.Count And &HFF)}
        End Select
        If unit Is m_module Then Return ModuleAnswer(bytCommand, bytData)
        Return SensorAnswer(unit, bytCommand, bytData)
    End Function

    ''' <summary>
    ''' Setup word n (0 to 32): its mode, unit ID and compensation count hi lo; 0 0 past the list. A
    ''' write sets the word's mode and ID, and 0 0 ends the list there.
    ''' </summary>
    Private Function ModuleAnswer(ByVal bytCommand As Byte, ByVal bytData() As Byte) As Byte()
        Dim intWord() As Integer = {0, 0, 0}
        If bytCommand > 32 Then Return Nothing
        If bytData IsNot Nothing Then
            If bytData(0) = 0 And bytData(1) = 0 Then
                If bytCommand < m_words.Count Then m_words.RemoveRange(bytCommand, m_words.Count - bytCommand)
            ElseIf bytCommand < m_words.Count Then
                m_words(bytCommand) = {bytData(0), bytData(1), m_words(bytCommand)(2)}
            Else
                m_words.Add({bytData(0), bytData(1), 0})
            End If
        End If
        If bytCommand < m_words.Count Then intWord = m_words(bytCommand)
        Return {CByte(intWord(0)), CByte(intWord(1)), CByte(intWord(2) >> 8), CByte(intWord(2) And &HFF)}
    End Function

    Private Function SensorAnswer(ByVal sensor As Unit, ByVal bytCommand As Byte, ByVal bytData() As Byte) As Byte()
        If bytData IsNot Nothing Then
            Select Case bytCommand
                Case 0 To 3 : sensor.Thresholds(bytCommand) = bytData(1)
                Case 4
                    sensor.SensitivityHi = bytData(0)
                    sensor.SensitivityLo = bytData(1)
                Case 213 : sensor.Id = bytData(1)
                Case Else : Return Nothing
            End Select
            Return bytData
        End If
        Select Case bytCommand
            Case 0 To 3 : Return {0, sensor.Thresholds(bytCommand)}
            Case 4 : Return {sensor.SensitivityLo, sensor.SensitivityHi}
            Case 5 : Return {sensor.Baseline1, sensor.Baseline2}
            Case 170 : Return {0, sensor.Analog1}
            Case 165 : Return {0, sensor.Analog2}
            Case 213 : Return {0, sensor.Id}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets part 0 (yy MM), 1 (dd HH) or 2 (mm ss) of the unit's clock; a day past the month's end
    ''' becomes its last day.
    ''' </summary>
    Private Sub SetClock(ByVal unit As Unit, ByVal intPart As Integer, ByVal bytFirst As Byte, ByVal bytSecond As Byte)
        Dim dtmNow As Date = Now
        Dim dtmClock As Date = dtmNow + unit.Clock
        Dim intField() As Integer = {dtmClock.Year, dtmClock.Month, dtmClock.Day, dtmClock.Hour, dtmClock.Minute, dtmClock.Second}
        If intPart = 0 Then intField(0) = 2000 + bytFirst Else intField(intPart * 2) = bytFirst
        intField(intPart * 2 + 1) = bytSecond
        intField(2) = Math.Min(intField(2), Date.DaysInMonth(intField(0), intField(1)))
        unit.Clock = New Date(intField(0), intField(1), intField(2), intField(3), intField(4), intField(5)) - dtmNow
    End Sub

    ''' <summary>
    ''' A wheel passes the sensor: four steps on its counter and on the main module's.
    ''' </summary>
    Private Sub PassWheel(ByVal sensor As Unit)
        sensor.Count = (sensor.Count + 4) And &HFFFF
        m_module.Count = (m_module.Count + 4) And &HFFFF
    End Sub

End Class
