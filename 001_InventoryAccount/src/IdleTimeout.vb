Imports Classes.ClsMain.Enums

Namespace Inventory_Account
''' <summary>
''' Moves an idle deadline on each listed mouse or key message; UserIsIdle fires once it passes.
''' </summary>
Public Class IdleTimeout : Implements IMessageFilter

    Public Event UserIsIdle()

    ' These are the not all the client area relevant windows messages
    Const WM_MOUSEMOVE As Integer = &H200
    Const WM_LBUTTONDOWN As Integer = &H201
    Const WM_LBUTTONUP As Integer = &H202
    Const WM_LBUTTONDBLCLK As Integer = &H203
    Const WM_RBUTTONDOWN As Integer = &H204
    Const WM_RBUTTONUP As Integer = &H205
    Const WM_RBUTTONDBLCLK As Integer = &H206
    Const WM_MBUTTONDOWN As Integer = &H207
    Const WM_MBUTTONUP As Integer = &H208
    Const WM_MBUTTONDBLCLK As Integer = &H209
    Const WM_MOUSEWHEEL As Integer = &H20A

    Const WM_KEYDOWN As Integer = &H100
    Const WM_KEYUP As Integer = &H101
    Const WM_SYSKEYDOWN As Integer = &H104
    Const WM_SYSKEYUP As Integer = &H105

    ' current settings for idle timeout
    Dim IdleTimeoutDuration As TimeSpan

    ' the timer we will use to check for idle timeout
    WithEvents tmr As System.Timers.Timer

    Dim TargetDateTime As DateTime
    Private ReadOnly TargetLock As New Object

    ''' <summary>
    ''' Captured at construction, so create this on the screen thread; if Nothing, UserIsIdle is
    ''' never raised.
    ''' </summary>
    Dim SC As WindowsFormsSynchronizationContext = System.Threading.SynchronizationContext.Current

    Sub New(ByVal TimeoutDuration As TimeSpan)

        ' keep current timeout information for later use 
        IdleTimeoutDuration = TimeoutDuration

        ' create a timer and fire every 5 seconds to check idle time 
        tmr = New System.Timers.Timer

        ' hard coding the interval to 5 seconds. this ensures IdleTimeout makes it's target timeout +/- 5 seconds
        tmr.Interval = 5 * 1000

        Reset()

    End Sub

    ''' <summary>
    ''' Call after UserIsIdle; later input moves the deadline but does not restart the stopped
    ''' timer.
    ''' </summary>
    Sub Reset()
        ' Example: with a 600 second timeout and input at second 0, the deadline is second 600 and
        ' the 5 second check raises the event between 600 and 605.
        SyncLock TargetLock
            TargetDateTime = Date.Now.Add(IdleTimeoutDuration)
        End SyncLock
        tmr.Start()
    End Sub

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage

        ' based on message, check for idle timer reset where appropriate
        Select Case m.Msg

            Case WM_MOUSEMOVE, WM_KEYDOWN, WM_KEYUP, WM_SYSKEYDOWN, WM_SYSKEYUP, _
                WM_LBUTTONDOWN, WM_LBUTTONUP, WM_LBUTTONDBLCLK, WM_RBUTTONDOWN, WM_RBUTTONUP, _
                WM_RBUTTONDBLCLK, WM_MBUTTONDOWN, WM_MBUTTONUP, WM_MBUTTONDBLCLK, WM_MOUSEWHEEL

                SyncLock TargetLock
                    TargetDateTime = Date.Now.Add(IdleTimeoutDuration)
                End SyncLock

        End Select

        ' allow message to continue to next filter or control
        Return False

    End Function

    ''' <summary>
    ''' Runs on a pool thread, hence the post to the screen thread.
    ''' </summary>
    Private Sub tmr_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles tmr.Elapsed

        Dim RemainingIdleTime As TimeSpan
        SyncLock TargetLock
            RemainingIdleTime = (TargetDateTime - DateTime.Now)
        End SyncLock

        If (RemainingIdleTime.TotalMilliseconds < 0) Then

            ' Stopping first makes the event fire once per Reset.
            tmr.Stop()
            If Not IsNothing(SC) Then
                SC.Post(AddressOf RaiseIdleEvent, Nothing)
            End If

        Else

        End If

    End Sub

    Private Sub RaiseIdleEvent(ByVal x As Object)
        RaiseEvent UserIsIdle()
    End Sub

End Class
End Namespace
