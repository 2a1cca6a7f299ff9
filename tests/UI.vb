Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test bodies on one UI thread (Windows Forms wants every window on the same thread), and
''' answers modal dialogs that the code under test opens.
''' </summary>
Public Module UI

    Private ReadOnly oWork As New BlockingCollection(Of Action)
    Private oThread As Thread
    Private ReadOnly lWaiting As New List(Of Windows.Forms.Timer)

    Public Sub Run(ByVal a As Action)
        If oThread Is Nothing Then
            oThread = New Thread(Sub()
                                     For Each w As Action In oWork.GetConsumingEnumerable()
                                         w()
                                     Next
                                 End Sub)
            oThread.IsBackground = True
            oThread.SetApartmentState(ApartmentState.STA)
            oThread.Start()
        End If
        Dim oError As Exception = Nothing
        Dim oDone As New ManualResetEventSlim(False)
        oWork.Add(Sub()
                      Try
                          a()
                      Catch ex As Exception
                          oError = ex
                      Finally
                          CloseAll()
                          oDone.Set()
                      End Try
                  End Sub)
        If Not oDone.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("The UI thread did not finish")
        If oError IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(oError).Throw()
    End Sub

    ''' <summary>Lets the windows handle their messages for a while.</summary>
    Public Sub Pump(Optional ByVal iMs As Integer = 100)
        Dim dEnd As Date = Now.AddMilliseconds(iMs)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < dEnd
    End Sub

    ''' <summary>When a visible form of type T opens (also inside a modal loop), runs act on it once.</summary>
    Public Sub OnDialog(Of T As Form)(ByVal act As Action(Of T), Optional ByVal fMatch As Func(Of T, Boolean) = Nothing)
        Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
        lWaiting.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (fMatch Is Nothing OrElse fMatch(x)))
                                 If f Is Nothing Then Return
                                 tmr.Stop()
                                 tmr.Dispose()
                                 act(f)
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Answers the next message boxes (iTimes of them) with the given button, keeping their captions.</summary>
    Public Sub OnMessageBox(ByVal sButton As String, Optional ByVal lTexts As List(Of String) = Nothing, Optional ByVal iTimes As Integer = 1)
        OnDialog(Of Form)(Sub(f)
                              If lTexts IsNot Nothing Then lTexts.Add(f.Text)
                              If iTimes > 1 Then OnMessageBox(sButton, lTexts, iTimes - 1)
                              Dim b As Button = AllControls(f).OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = sButton)
                              If b IsNot Nothing Then b.PerformClick() Else f.Close()
                          End Sub, Function(f) f.GetType.Name = "MessageBoxForm")
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Sub CloseAll()
        For Each tmr As Windows.Forms.Timer In lWaiting
            tmr.Dispose()
        Next
        lWaiting.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Try
                f.Dispose()
            Catch ex As Exception
            End Try
        Next
        Sticky_Notes.My.Forms.snDash = Nothing
        Application.DoEvents()
    End Sub

End Module

''' <summary>Raises a control's own events the way Windows Forms does, so its handlers run.</summary>
Public Module Raise

    Public Sub [Event](ByVal c As Control, ByVal sName As String, ByVal e As EventArgs)
        c.GetType().GetMethod("On" & sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    Public Sub Click(ByVal c As Control)
        [Event](c, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>A left-button mouse event at a point given in the control's own coordinates.</summary>
    Public Sub Mouse(ByVal c As Control, ByVal sName As String, ByVal p As Point)
        [Event](c, sName, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
    End Sub

End Module
