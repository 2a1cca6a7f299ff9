''' <summary>
''' Registration window for THM01: the fRegPM window with the key field and buttons only.
''' </summary>
Public Class fRegisterSimple

End Class
