' Stand-in for System.IO.Ports.SerialPort, compiled only off Windows: under Mono the real port's
' ReceivedBytesThreshold throws, Open fails on a pseudo-terminal and DataReceived is never raised.
' It holds only the members that the form calls. No serial line is behind it: the port that
' WHEEL_PORT names (COM1 unless set) is wired to the wheel detector stand-in of WheelDetector.vb;
' any other port opens, but nothing answers on it.
Imports System.ComponentModel
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits Component

        Public Event DataReceived As SerialDataReceivedEventHandler

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property ReadBufferSize As Integer = 4096
        Public Property WriteBufferSize As Integer = 2048
        Public Property Encoding As Text.Encoding = Text.Encoding.ASCII
        Public Property ReceivedBytesThreshold As Integer = 1

        Private ReadOnly m_bytInput As New List(Of Byte)
        Private m_blnOpen As Boolean
        Private m_blnWired As Boolean
        Private m_detector As Global.WheelCounter.WheelDetector

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return m_blnOpen
            End Get
        End Property

        Public Sub Open()
            m_blnOpen = True
            m_blnWired = (PortName = Global.WheelCounter.WheelDetector.WiredPort)
            If m_blnWired Then
                ' The detector keeps its state while the program runs, as the hardware would.
                If m_detector Is Nothing Then m_detector = New Global.WheelCounter.WheelDetector(AddressOf Arrive)
                m_detector.Connect()
            End If
        End Sub

        Public Sub Close()
            If m_blnWired Then m_detector.Disconnect()
            m_blnOpen = False
            m_blnWired = False
        End Sub

        ''' <summary>
        ''' Writes go out at once, so BytesToWrite stays 0.
        ''' </summary>
        Public Sub Write(ByVal text As String)
            If m_blnWired Then m_detector.Receive(Encoding.GetBytes(text))
        End Sub

        Public Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            SyncLock m_bytInput
                count = Math.Min(count, m_bytInput.Count)
                m_bytInput.CopyTo(0, buffer, offset, count)
                m_bytInput.RemoveRange(0, count)
            End SyncLock
            Return count
        End Function

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock m_bytInput
                    Return m_bytInput.Count
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property BytesToWrite As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub DiscardInBuffer()
            SyncLock m_bytInput
                m_bytInput.Clear()
            End SyncLock
        End Sub

        Public Sub DiscardOutBuffer()
        End Sub

        ''' <summary>
        ''' Bytes from the line, each piece whole. Once ReceivedBytesThreshold bytes wait, DataReceived
        ''' is raised on a thread-pool thread, as the real port raises it.
        ''' </summary>
        Private Sub Arrive(ByVal bytData() As Byte)
            SyncLock m_bytInput
                If Not m_blnOpen Then Exit Sub
                m_bytInput.AddRange(bytData)
                If m_bytInput.Count < ReceivedBytesThreshold Then Exit Sub
            End SyncLock
            ThreadPool.QueueUserWorkItem(Sub() RaiseEvent DataReceived(Me, Nothing))
        End Sub

    End Class

End Namespace
