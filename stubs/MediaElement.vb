' Plain stand-in for WPF's MediaElement (System.Windows.Controls), which Mono does not have: it keeps
' the source and whether it is playing, and prints what it would play. It plays no sound.
Namespace System.Windows

    Public Class RoutedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace System.Windows.Controls

    Public Enum MediaState
        Manual = 0
        Play = 1
        Close = 2
        Pause = 3
        [Stop] = 4
    End Enum

    Public Class MediaElement
        Public Property Source As Uri
        Public Property LoadedBehavior As MediaState = MediaState.Play
        Public Property UnloadedBehavior As MediaState = MediaState.Close
        Public ReadOnly Property IsPlaying As Boolean
            Get
                Return bPlaying
            End Get
        End Property
        Private bPlaying As Boolean

        Public Event MediaEnded(ByVal sender As Object, ByVal e As RoutedEventArgs)

        Public Sub Play()
            bPlaying = Source IsNot Nothing
            If bPlaying Then Console.WriteLine("MediaElement: playing " & Source.LocalPath)
        End Sub

        Public Sub Pause()
            bPlaying = False
        End Sub

        Public Sub [Stop]()
            bPlaying = False
        End Sub
    End Class

End Namespace
