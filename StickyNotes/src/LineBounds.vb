''' <summary>
''' Holds one line's text together with its start and end index positions.
''' </summary>
Public Class LineBounds
    Public StartIDX As Integer
    Public EndIDX As Integer
    Public LineText As String
End Class
