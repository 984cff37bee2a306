''' <summary>
''' Holds one public integer, starting at zero, that any code in the project can read or write.
''' </summary>
Module Module1
    Public IntTextIndex As Integer
End Module
