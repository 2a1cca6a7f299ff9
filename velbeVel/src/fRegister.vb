''' <summary>
''' Registration window for the other product codes. License.Register creates it and shows nothing.
''' </summary>
Public Class fRegister

End Class
