Imports System.Text
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading

Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three slots, indices 0 to 2, because VB array bounds give the upper index, not the length.
    ''' Every slot starts as Nothing.
    ''' </summary>
    Private stamp As String() = New String(2) {}
    Private blnprocessing As Boolean = False

    Private blnfirstmonitor As Boolean = False

    ''' <summary>
    ''' Windows-1252 is a single-byte code page, so each received byte maps to exactly one character
    ''' and the string length equals the byte count.
    ''' </summary>
    Private gstrEncoding As String = "Windows-1252"
    Private g_blnAutoDetect As Boolean = False
    ''' <summary>
    ''' One builder is shared for the form's lifetime and starts empty.
    ''' </summary>
    Private stbData As New StringBuilder()
    ''' <summary>
    ''' ParseWord's place in stbData: the print paging reads the text on from here.
    ''' </summary>
    Private curcharindex As Integer

    ''' <summary>
    ''' The On-Line monitor's first and latest value of each frame, indexed by the frame's number up
    ''' to bytMaxUnitMonitoring.
    ''' </summary>
    Private intInitialCoilValues() As Integer
    Private intChange() As Integer
    Private bytMaxUnitMonitoring As Byte

    ''' <summary>
    ''' InitializeComponent must run first, since the controls below stay Nothing until it creates
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer, and other managed objects
        ' must not be touched. The components container exists only when the designer added
        ' non-visual components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs so the window handle is released even when components is
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
