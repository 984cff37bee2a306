''' <summary>
''' The two frame characters of the wheel detector's serial protocol. The form reaches them both as
''' Stx and Etx and as ControlChars.Stx and ControlChars.Etx.
''' </summary>
Public Module ControlChars
    Public Const Stx As String = Chr(2)
    Public Const Etx As String = Chr(3)
End Module
