' Shows a caption line for the current entry above the displayed image, then fades it in, hides it
' after a delay and fades it out. showTitleLine builds the text through setTitle and waits for the
' Shown event. It then starts timFade and timHide. When timHide ticks it calls hideTitleLine,
' which either restarts timFade in the fading-down direction or drops opacity to zero.
' timFade_Tick moves Opacity by fadeIncr in the direction held in fadeIn. Option Compare Text
' makes the string comparisons here case-insensitive.
Option Compare Text
Public Class frmTitleLine

#Region " Local variables "
    ''' <summary>
    ''' Opacity step per fade tick. With fadeTime 2 the tick interval is 2 * 1000 * 0.01 = 20 ms, so
    ''' a full 0-to-1 fade takes about 2 seconds.
    ''' </summary>
    Private Const fadeIncr As Double = 0.01
    Private fadeIn As Boolean = True
    ''' <summary>
    ''' Keeps the font this form created so setTitleFont can dispose the previous one when it swaps
    ''' fonts.
    ''' </summary>
    Private titleFont As Font = Nothing
    Public ReadOnly Property isVisible As Boolean
        Get
            ' Judged by opacity rather than Visible, because hiding only sets Opacity to zero.
            Return Opacity > 0.0
        End Get
    End Property

#End Region

#Region " Form behavior "
    Private isShown As Boolean = False
    Public Sub New(ByVal baseForm As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' I can't make designer stop marking the cursor dialog as error so fix it manually.
        Me.Cursor = New Cursor(My.Resources.noCursor.Handle)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmTitleLine_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Used in showTitleLine to make sure that form has been created before setting properties.
        isShown = True
    End Sub
    Private Sub frmTitleLine_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        killTitleLine()
    End Sub
#End Region

#Region " Display "
    Friend Sub showTitleLine(ByVal offset As Integer)

        ' Set the letters to the title we want - static property for everywhere but the TN page
        Dim opts As clsPDIShowOptions = currPDIShowOptions

        setTitleString()

        ' Pumps messages until the Shown handler has set isShown, so the size and visibility below
        ' are applied to a created form.
        While Not isShown : Application.DoEvents() : End While
        Me.Visible = lblTitleString.Text <> ""
        Me.Height = lblTitleString.Height

        ' Fade in ' Freakin' out. Show until time is out
        If (opts.fadeInOut = 0 Or opts.fadeInOut = 2) And opts.fadeTime > 0 Then
            ' Fade-in starts from 0.15, leaving 85 steps. At fadeTime 2 that is about 1.7 seconds.
            Me.Opacity = 0.15
            fadeIn = True
            timFade.Interval = opts.fadeTime * 1000 * fadeIncr
            timFade.Enabled = True
        Else
            ' A one-millisecond interval means timHide adds only 1 ms when there is no fade-in.
            timFade.Interval = 1
            Me.Opacity = 1
        End If
        If opts.hideTime > 0 Then
            ' The hide delay adds one fade interval, not the whole fade. For example, hideTime 5
            ' with a 20 ms interval gives 5020 ms.
            timHide.Interval = opts.hideTime * 1000 + timFade.Interval
            timHide.Enabled = True
        End If
        opts = Nothing
    End Sub
    Friend Sub setTitleString()
        setTitle(currPDIShowOptions)
    End Sub
    ''' <summary>
    ''' Uses the options from setShowOptions(True), places the line beside the score label and stops
    ''' both timers so the line stays up.
    ''' </summary>
    Friend Sub setTopNstring(ByVal lblscore As Object)
        setTitle(setShowOptions(True))
        adjustTitleLine(lblscore)
        timFade.Enabled = False
        timHide.Enabled = False
        Me.Opacity = 100
    End Sub
    ''' <summary>
    ''' Starts from empty each call. The ID prefix is added last so it leads, giving text like "(7)
    ''' Dawn by entrant of club [file.jpg]". The title appears only when the class requires titles,
    ''' or permits them and the entry text is a title.
    ''' </summary>
    Private Sub setTitle(opts As clsPDIShowOptions)
        With opts
            lblTitleString.Text = ""
            ' Title
            If .showTitle And (currEntry.compClass.TitlesRequired Or (currEntry.compClass.TitlesPermitted And currEntry.TextIsTitle)) Then lblTitleString.Text = currEntry.Text
            ' Entrant
            If .showEntrant Then lblTitleString.Text &= IIf(lblTitleString.Text <> "", " by ", "") & currEntry.entrant.FullName
            ' Club
            If .showClub Then lblTitleString.Text &= IIf(lblTitleString.Text <> "", " of ", "") & currEntry.entrant.ClubName
            ' Filename
            If .showFileName Then lblTitleString.Text &= IIf(lblTitleString.Text <> "", " ", "") & "[" & currEntry.ImageFileName & "]"
            ' ID
            If .showID Then lblTitleString.Text = "(" & currEntry.ID & ") " & lblTitleString.Text

            If lblTitleString.Text <> "" Then
                setTitleFont(optDisplayTitleFontSize)
                ' Doubling ampersands keeps the label from treating them as mnemonic markers.
                lblTitleString.Text = lblTitleString.Text.Replace("&", "&&").Trim
                Me.Height = lblTitleString.Height
            End If
        End With
    End Sub

    Private Sub setTitleFont(ByVal size As Single)
        Dim oldFont As Font = titleFont
        ' The new font is assigned before the old one is disposed, so the label never holds a
        ' disposed font.
        titleFont = New Font(lblTitleString.Font.FontFamily, size, FontStyle.Bold)
        lblTitleString.Font = titleFont
        If oldFont IsNot Nothing Then oldFont.Dispose()
    End Sub

    Friend Sub adjustTitleLine(ByVal lblScore As Label)

        If lblTitleString.Text <> "" Then
            Dim scoreWidth As Integer = lblScore.Width

            ' The image width is capped at the display form width. For example, a 1920-wide form
            ' and a 1600 projector width give a margin of 160; with a 100-wide score label the
            ' line starts 260 in and is 1500 wide.
            Dim imWidth As Integer = currComp.ProjectorResolutionX
            If imWidth > displayImageForm.Width Then imWidth = displayImageForm.Width
            With displayImageForm
                Dim marginWidth As Integer = (.Width - imWidth) / 2
                If marginWidth < 0 Then marginWidth = 0
                ' Sits just above the image control, but never above the display form's top.
                Me.Top = .Top + .cmImage.Top - Me.Height
                If Me.Top < .Top Then Me.Top = .Top
                Me.Left = .Left + marginWidth + scoreWidth
                Me.Width = imWidth - scoreWidth
                lblScore.Left = marginWidth
                lblScore.Top = Me.Top - .Top
            End With
            ' Shrinks the font 2 points at a time until the text fits or the size reaches 6.
            While lblTitleString.Width > Me.Width And lblTitleString.Font.SizeInPoints > 6
                setTitleFont(lblTitleString.Font.SizeInPoints - 2)
            End While
            ' If the text and score still overflow, it is left-aligned; otherwise it is centred,
            ' shifted left by half the score width.
            If lblTitleString.Width + scoreWidth > Me.Width Then
                lblTitleString.Left = 0
            Else
                lblTitleString.Left = ((Me.Width - lblTitleString.Width) / 2) - (scoreWidth / 2)
            End If

        End If

    End Sub
#End Region

#Region " Handle display "
    Private Sub timHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timHide.Tick
        timHide.Enabled = False
        hideTitleLine()
    End Sub
    Friend Sub hideTitleLine()
        Dim opts As clsPDIShowOptions = currPDIShowOptions
        ' Fade in ' Freakin' out. Show until time is out
        If (opts.fadeInOut = 0 Or opts.fadeInOut = 3) And opts.fadeTime > 0 And Me.Opacity > 0.0 Then
            fadeIn = False
            timFade.Interval = opts.fadeTime * 1000 * fadeIncr
            timFade.Enabled = True
        Else
            Me.Opacity = 0
            timFade.Enabled = False
        End If
        opts = Nothing
    End Sub
    Private Sub timFade_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timFade.Tick
        ' At zero while fading down, hideTitleLine sees zero opacity and takes its branch that
        ' stops the timer.
        If Me.Opacity + IIf(fadeIn, fadeIncr, -fadeIncr) <= 0 Then
            Me.Opacity = 0
            hideTitleLine()
        ElseIf Me.Opacity + IIf(fadeIn, fadeIncr, -fadeIncr) >= 1 Then
            ' Stops without stepping to 1, so a fade-in ends one step short of full opacity.
            timFade.Enabled = False
        Else
            Me.Opacity += IIf(fadeIn, fadeIncr, -fadeIncr)
        End If
    End Sub
    Friend Sub killTitleLine()
        ' Called on closing so no timer tick fires against a closing form.
        Me.Opacity = 0
        timFade.Enabled = False
        timHide.Enabled = False
        Me.Refresh()
    End Sub
#End Region

End Class
