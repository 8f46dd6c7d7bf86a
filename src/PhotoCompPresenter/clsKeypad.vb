' Holds the state of one raw-input keyboard or keypad: its device handle and index, the last key
' decoded from it, its current score, and a running total and count for an average. On each
' key-up, getKey calls reset and then fills Key for keyboards or KeyValue and ActionCode for
' keypads. acceptScore adds the current score to the average until resetAverage clears it. The
' report methods write lines describing the device and its keys to a text file on the desktop.
Option Compare Text

Public Class clsKeypad

    Public Sub New()
    End Sub

    Private _ID As Integer = 0
    Property ID() As Integer
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
        Get
            ID = _ID
        End Get
    End Property

    Private _Handle As Integer = 0
    Property Handle() As Integer
        Set(ByVal Value As Integer)
            _Handle = Value
        End Set
        Get
            Handle = _Handle
        End Get
    End Property

    Private _Key As Integer = 0
    Property Key() As Integer
        Set(ByVal Value As Integer)
            _Key = Value
        End Set
        Get
            Key = _Key
        End Get
    End Property

    Private _ActionCode As String = ""
    Property ActionCode() As String
        Set(ByVal Value As String)
            _ActionCode = Value
        End Set
        Get
            ActionCode = _ActionCode
        End Get
    End Property


    Private _KeyValue As Integer = 0
    Property KeyValue() As Integer
        Set(ByVal Value As Integer)
            _KeyValue = Value
        End Set
        Get
            KeyValue = _KeyValue
        End Get
    End Property

    Private _Buffer As Integer = -1
    Property Buffer() As Integer
        Set(ByVal Value As Integer)
            _Buffer = Value
        End Set
        Get
            Buffer = _Buffer
        End Get
    End Property

    Private _SendKeysValue As String = ""
    Property SendKeysValue() As String
        Set(ByVal Value As String)
            _SendKeysValue = Value
        End Set
        Get
            ' An empty stored value falls back to the character for Key, so Key 97 gives "a". Any
            ' stored name is wrapped in braces, so "ENTER" gives "{ENTER}".
            SendKeysValue = IIf(_SendKeysValue = "", Chr(_Key), "{" & _SendKeysValue & "}")
        End Get
    End Property

    Private _ScoreBox As TextBox = Nothing
    Property ScoreBox() As TextBox
        Set(ByVal Value As TextBox)
            _ScoreBox = Value
        End Set
        Get
            ScoreBox = _ScoreBox
        End Get
    End Property

    Private _AverageBox As Label = Nothing
    Property AverageBox() As Label
        Set(ByVal Value As Label)
            _AverageBox = Value
        End Set
        Get
            AverageBox = _AverageBox
        End Get
    End Property

    Private _Score As Single = 0
    ''' <summary>
    ''' initializeKeypads sets this to -1 before the test dialog. Any device still at -1 afterwards
    ''' is flagged as a keyboard, because no keypad score reached it.
    ''' </summary>
    Property Score() As Single
        Set(ByVal value As Single)
            _Score = value
        End Set
        Get
            Score = _Score
        End Get
    End Property

    ReadOnly Property keyCaption() As String
        Get
            If optKeypadInOut Then
                ' In in/out mode only a zero score reads "In". Any other value, including -1,
                ' reads "Out".
                keyCaption = IIf(Score = 0, "In", "Out")
            Else
                keyCaption = formatScore(Score, True)
            End If
        End Get
    End Property

    Private _IsKeyBoard As Boolean = False
    Property IsKeyBoard() As Boolean
        Set(ByVal Value As Boolean)
            _IsKeyBoard = Value
        End Set
        Get
            IsKeyBoard = _IsKeyBoard
        End Get
    End Property

    ReadOnly Property IsKeyPad() As Boolean
        Get
            IsKeyPad = Not _IsKeyBoard
        End Get
    End Property

    ''' <summary>
    ''' Whether the device was found when the devices were last listed (the keypad tester's list).
    ''' </summary>
    Property active As Boolean = False


    Private _TotalScore As Integer = 0
    ReadOnly Property TotalScore() As Integer
        Get
            TotalScore = _TotalScore
        End Get
    End Property
    ''' <summary>
    ''' The count is stored as a Single, and ScoredCount converts it to an Integer.
    ''' </summary>
    Private _ScoredCount As Single = 0
    ReadOnly Property ScoredCount() As Integer
        Get
            ScoredCount = _ScoredCount
        End Get
    End Property
    ReadOnly Property averageScoreStr() As String
        Get
            ' The average is rounded to two places and then shown with one decimal. For example, a
            ' total of 25 over 3 scores gives 8.33, shown as "8.3". With no scores accepted, the
            ' result is an empty string.
            Return If(_ScoredCount > 0, Format(Math.Round(_TotalScore / _ScoredCount, 2), "0.0;;"), "")
        End Get
    End Property

    Friend Sub acceptScore()
        ' Both statements after Then are conditional. Zero and the -1 "no score" marker are
        ' therefore never counted.
        If _Score > 0 Then _ScoredCount += 1 : _TotalScore += _Score
    End Sub

    Dim reportFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "/KeyPadTest_Results.txt"

    ''' <summary>
    ''' Clears the per-key fields that getKey refills, so a key from the previous event cannot carry
    ''' over. KeyValue, Score and the average totals are left untouched.
    ''' </summary>
    Friend Sub reset()
        _Key = 0
        _SendKeysValue = ""
        ' Assigning 0 to this String field leaves it as "0".
        _ActionCode = 0
    End Sub

    ''' <summary>
    ''' Starts a new average. The current Score is kept.
    ''' </summary>
    Friend Sub resetAverage()
        _TotalScore = 0
        _ScoredCount = 0
    End Sub

    'keyPadTest REPORTING - did not work reliably
    Friend Sub KPreportInit()
        writeAllText(reportFile, "KeyPad ID= " & _ID & " handle " & _Handle & "   isKeypad=" & IsKeyPad & vbNewLine, True)
    End Sub

    Friend Sub KPreportKeyPress()
        Dim st As String = "Key received on " & _ID & vbNewLine
        st = st & "Handle=" & _Handle & "   isKeypad=" & IsKeyPad & vbNewLine
        ' Keyboards report the decoded character code, and keypads report the assigned key index.
        st = st & IIf(_IsKeyBoard, "Key =" & _Key, "keyValue=" & _KeyValue) & "   actionCode =" & _ActionCode & "   score=" & _Score & vbNewLine
        st = st & vbNewLine
        writeAllText(reportFile, st, True)
    End Sub

    Friend Sub KPreportRecovery(ByVal handle As Integer, ByVal success As Boolean)
        If success Then
            ' The handle argument is reported beside this pad's ID.
            writeAllText(reportFile, "Recovered lost pad " & handle & " as " & _ID & vbNewLine, True)
        Else
            writeAllText(reportFile, "Unable to recover lost pad " & handle & vbNewLine, True)
        End If
    End Sub

End Class
