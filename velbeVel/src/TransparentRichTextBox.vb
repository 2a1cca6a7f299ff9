Imports System.Runtime.InteropServices
Public Class TransparentRichTextBox
    Inherits RichTextBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim createParam As CreateParams = MyBase.CreateParams

            ' RICHEDIT50W exists only once msftedit.dll is loaded. If the load fails, or kernel32
            ' itself is missing, the base RichTextBox class is kept without the transparent style.
            ' &H20 is WS_EX_TRANSPARENT.
            Try
                If LoadLibrary("msftedit.dll") <> IntPtr.Zero Then
                    createParam.ExStyle = createParam.ExStyle Or &H20
                    createParam.ClassName = "RICHEDIT50W"
                End If
            Catch ex As TypeLoadException
            End Try

            Return createParam
        End Get
    End Property

    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function LoadLibrary(ByVal lpFileName As String) As IntPtr
    End Function
End Class
