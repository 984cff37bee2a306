''' <summary>
''' The keypad that a double-click on the Current sensor ID box opens: the hex keys 0-9 and A-F, a
''' backspace key and a close key. A key edits the box that IntTextIndex names, as typing would.
''' </summary>
Public Class dlgKeyPad
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim strKeys() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "<-", "Close"}
        Dim btnKey As Button
        Dim intI As Integer

        For intI = 0 To strKeys.Length - 1
            btnKey = New Button
            btnKey.Text = strKeys(intI)
            btnKey.Location = New Point(8 + (intI Mod 4) * 44, 8 + (intI \ 4) * 44)
            ' The last row holds the two wide keys: backspace, then close.
            If intI < 16 Then btnKey.Size = New Size(40, 40) Else btnKey.Size = New Size(84, 40)
            If intI = 17 Then btnKey.Left = 96
            AddHandler btnKey.Click, AddressOf Key_Click
            Me.Controls.Add(btnKey)
        Next
        Me.ClientSize = New Size(188, 232)
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.Text = "Keypad"
    End Sub

    Private Sub Key_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim txtTarget As TextBox = Nothing
        Dim strKey As String = CType(sender, Button).Text

        If strKey = "Close" Then
            Me.Close()
            Exit Sub
        End If
        If IntTextIndex = 1 Then txtTarget = fclsWheelCounter.txtIdNum
        If txtTarget Is Nothing Then Exit Sub
        If strKey = "<-" Then
            If txtTarget.Text <> "" Then txtTarget.Text = txtTarget.Text.Substring(0, txtTarget.Text.Length - 1)
        ElseIf txtTarget.Text.Length < txtTarget.MaxLength Then
            txtTarget.Text &= strKey
        End If
    End Sub

End Class
