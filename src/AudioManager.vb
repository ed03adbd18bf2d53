' Plays a sound after the mouse has rested on a registered control for the timer delay, and
' fetches the audio from a provider only when the timer fires. Register arms the one shared timer
' on MouseEnter and cancels it on MouseLeave. It can also stop playback on MouseUp. Every control
' shares the same timer, provider and enabled flag, so entering another control replaces the
' pending sound. A tick is dropped if the last play started within the debounce window.
Imports System.IO
Public Class AudioManager

    ''' <summary>
    ''' Cancel reads this per-control flag, and a control that was never registered counts as false.
    ''' </summary>
    Private _stopOnLeave As New Dictionary(Of Control, Boolean)
    Private ReadOnly _timer As System.Windows.Forms.Timer
    Private _provider As Func(Of Object)
    Private _enabled As Boolean = False
    Private _isPlaying As Boolean = False
    Private _lastPlay As DateTime = DateTime.MinValue
    Private ReadOnly _debounceMs As Integer

    Public Sub New(Optional delay As Integer = 300, Optional debounce As Integer = 500)
        'Costruttore con parametri opzionali
        _timer = New System.Windows.Forms.Timer()
        _timer.Interval = delay
        _debounceMs = debounce
        AddHandler _timer.Tick, AddressOf OnTimerTick
    End Sub

    ''' <summary>
    ''' Calling this twice for the same control adds a second set of handlers and overwrites its
    ''' flag.
    ''' </summary>
    Public Sub Register(ctrl As Control, provider As Func(Of Object),
                        Optional stopOnLeave As Boolean = True,
                        Optional stopOnClick As Boolean = False)
        _stopOnLeave(ctrl) = stopOnLeave
        AddHandler ctrl.MouseEnter, Sub() StartDelay(provider)
        AddHandler ctrl.MouseLeave, Sub() Cancel(ctrl)
        If stopOnClick Then
            AddHandler ctrl.MouseUp, Sub() OnClickStop()
        End If
    End Sub

    Private Sub OnClickStop()
        If Not _enabled Then
            Return
        End If
        _timer.Stop()
        My.Computer.Audio.Stop()
        _enabled = False
    End Sub

    Private Sub StartDelay(p As Func(Of Object))
        _provider = p
        _enabled = True
        ' Stopping before starting restarts the countdown, so the delay runs from the latest
        ' entry.
        _timer.Stop()
        _timer.Start()
    End Sub

    Private Sub Cancel(ctrl As Control)
        _enabled = False
        _timer.Stop()
        If _stopOnLeave.ContainsKey(ctrl) AndAlso _stopOnLeave(ctrl) AndAlso _isPlaying Then
            My.Computer.Audio.Stop()
        End If
        _isPlaying = False
    End Sub

    Private Sub OnTimerTick(sender As Object, e As EventArgs)
        ' Stopping first makes the timer one-shot, so each hover gives at most one tick.
        _timer.Stop()
        If Not _enabled Then
            Return
        End If
        ' For example, with debounce 500 and the last play 300 ms ago, this tick is dropped and
        ' not retried.
        If (DateTime.Now - _lastPlay).TotalMilliseconds < _debounceMs Then
            Return
        End If
        'Audio asincrono dal provider
        Dim stream = NormalizeToStream(_provider())
        If stream Is Nothing Then
            Return
        End If
        If stream.CanSeek Then
            stream.Position = 0
        End If
        _isPlaying = True
        My.Computer.Audio.Play(stream, AudioPlayMode.Background)
        _lastPlay = DateTime.Now
    End Sub

    Private Function NormalizeToStream(obj As Object) As Stream
        If obj Is Nothing Then
            Return Nothing
        End If
        If TypeOf obj Is Stream Then
            Dim s = CType(obj, Stream)
            If s.CanSeek Then
                s.Position = 0
            End If
            Return s
        End If
        ' Byte arrays and paths to existing files become new MemoryStreams. Any other value gives
        ' Nothing.
        If TypeOf obj Is Byte() Then
            Return New MemoryStream(CType(obj, Byte()))
        End If
        If TypeOf obj Is String Then
            Dim r = CStr(obj)
            If IO.File.Exists(r) Then
                Return New MemoryStream(IO.File.ReadAllBytes(r))
            End If
        End If
        Return Nothing
    End Function

End Class
