''' <summary>
''' Holds process-wide Shared fields (two words, a count and a finished flag) that any code can read
''' or change without an instance.
''' </summary>
Public Class SharedClass
    Public Shared englishWord As String
    Public Shared foreignWord As String
    Public Shared count As Integer
    Public Shared finished As Boolean
End Class
