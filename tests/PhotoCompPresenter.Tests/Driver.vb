Imports System.Windows.Forms

''' <summary>
''' Works the program's modal screens that need more than a button (keys, lists, fields) during a
''' test. Each step waits on a Windows Forms timer (which ticks inside the modal loop of ShowDialog)
''' until its screen is open, then acts on it; the next step then waits in turn. Plain boxes are
''' answered with the shared DialogAnswers.
''' </summary>
Friend Class Driver
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Func(Of Form), Action(Of Form)))
    Private WithEvents tim As New Timer With {.Interval = 50}

    Friend ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    ''' <summary>
    ''' Acts on the first visible open form of type T (with that title, if one is given) once it
    ''' shows, or once it has been open for settleMs (a screen that is still loading its first image
    ''' ignores keys).
    ''' </summary>
    Friend Function whenOpen(Of T As Form)(act As Action(Of T), Optional settleMs As Integer = 0, Optional title As String = Nothing) As Driver
        Dim seen As Date = Date.MaxValue
        steps.Enqueue(New KeyValuePair(Of Func(Of Form), Action(Of Form))(
            Function()
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (title Is Nothing OrElse x.Text = title))
                If f Is Nothing Then Return Nothing
                If seen = Date.MaxValue Then seen = Now
                Return If(Now >= seen.AddMilliseconds(settleMs), f, Nothing)
            End Function,
            Sub(f) act(CType(f, T))))
        tim.Start()
        Return Me
    End Function

    ' The step is taken off the queue before it acts, so a screen that it opens modally is
    ' answered by the next step while this one still waits. Under Mono a timer does not tick while
    ' its own handler runs: a step that opens a modal screen does it through BeginInvoke, or a
    ' second driver takes the steps in that screen. The timer ticks on until disposed: Mono's
    ' modal loop sees that its screen was closed only at the next message.
    Private Sub tick(sender As Object, e As EventArgs) Handles tim.Tick
        If steps.Count = 0 Then Exit Sub
        Dim f As Form = steps.Peek().Key.Invoke()
        If f Is Nothing Then Exit Sub
        steps.Dequeue().Value.Invoke(f)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tim.Dispose()
    End Sub
End Class
