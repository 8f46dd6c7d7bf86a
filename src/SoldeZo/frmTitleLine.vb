Option Compare Text

Public Class frmTitleLine
    ' Title line fade up/down rate (fractions of full range)
    Const fadeIncr = 0.01
    Private fadeIn As Boolean = True
    Private _baseform As Object
    ReadOnly Property isVisible() As Boolean
        Get
            Return Me.Opacity > 0
        End Get
    End Property

    Public Sub New(baseForm As Form)
        InitializeComponent()
        Cursor = New Cursor(My.Resources.noCursor.Handle)
        _baseform = baseForm
    End Sub

    Private Sub frmTitleLine_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only moved to the image screen: showTitleLine and adjustTitleLine size it. frmImage places
        ' the image below the designer height, which it reads after Show (Mono runs Shown inside it).
        Location = imageScreen.Bounds.Location
    End Sub

    Private Sub frmTitleLine_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops both timers so neither ticks after the form closes.
        killTitleLine()
    End Sub

    Friend Sub showTitleLine()
        ' Prepare the label contents and font size (assume label is autosized and positioned)
        ' On entry, form is invisible and timers are off
        lblTitleString.Text = ""
        ' A separator is added only when earlier text exists, giving e.g. "(18) Gold - Dusk by"
        ' followed by the entrant's name.
        If showScore Then lblTitleString.Text &= IIf(lblTitleString.Text = "", "", " ") & "(" & currEntry.formattedScore(True) & ")"
        If showAward AndAlso currEntry.awards.Count > 0 Then lblTitleString.Text &= IIf(lblTitleString.Text = "", "", " ") & currEntry.award.Name
        If showTitle Then lblTitleString.Text &= IIf(lblTitleString.Text = "", "", " - ") & currEntry.Text
        If showEntrant Then lblTitleString.Text &= IIf(lblTitleString.Text = "", "", " by ") & currEntry.entrant.FullName
        lblTitleString.Font = New Font(lblTitleString.Font.FontFamily, optDisplayTitleFontSize, FontStyle.Bold)
        If Not lblTitleString.Text = "" Then
            adjustTitleLine()
            ' The form's height follows the label after any font shrink.
            Me.Height = lblTitleString.Height
            If (fadeInOut = FadeTypes.Babble Or fadeInOut = FadeTypes.FadeIn) And fadeTime > 0 Then
                Me.Opacity = 0.15
                fadeIn = True
                ' Each tick moves opacity by fadeIncr, so fadeTime 2 gives 20 ms ticks. Fade-in
                ' starts at 0.15, so it reaches full opacity in 85 steps, about 1.7 s.
                Me.timFade.Interval = fadeTime * 1000 * fadeIncr
                Me.timFade.Enabled = True
            Else
                Me.timFade.Interval = 1
                Me.Opacity = 1
            End If
            If hideTime > 0 Then
                ' The hide delay counts from the start of the fade-in plus one fade step, e.g.
                ' hideTime 4 with 20 ms steps gives 4020 ms.
                Me.timHide.Interval = hideTime * 1000 + Me.timFade.Interval
                Me.timHide.Enabled = True
            End If
        End If
    End Sub

    ' Place in the correct position under the image and make sure it is no wider than that control
    Friend Sub adjustTitleLine()
        If Me.lblTitleString.Text <> "" Then
            With displayImageForm
                Me.Left = .Left + 15
                Me.Width = .Width - 15
                ' Attempt to shrink title text to fit label
                Do While Me.lblTitleString.Width > Me.Width And lblTitleString.Font.SizeInPoints > 6
                    Me.lblTitleString.Font = New Font(lblTitleString.Font.FontFamily, lblTitleString.Font.SizeInPoints - 2, FontStyle.Bold)
                Loop
                ' Text that is still too wide is left-aligned so its start stays visible.
                If Me.lblTitleString.Width > Me.Width Then
                    Me.lblTitleString.Left = 0
                Else
                    Me.lblTitleString.Left = (Me.Width - Me.lblTitleString.Width) / 2
                End If
            End With
        End If
    End Sub


    Private Sub timHide_Tick(sender As Object, e As EventArgs) Handles timHide.Tick
        Me.timHide.Enabled = False
        hideTitleLine()
    End Sub

    Friend Sub hideTitleLine()
        If (fadeInOut = FadeTypes.Babble Or fadeInOut = FadeTypes.FadeOut) And fadeTime > 0 And Me.Opacity > 0 Then
            fadeIn = False
            Me.timFade.Interval = fadeTime * 1000 * fadeIncr
            Me.timFade.Enabled = True
        Else
            Me.Opacity = 0
            Me.timFade.Enabled = False
        End If
    End Sub

    Private Sub timFade_Tick(sender As Object, e As EventArgs) Handles timFade.Tick
        ' Fading out to zero calls hideTitleLine, which at zero opacity takes its else branch and
        ' stops this timer.
        If Me.Opacity + IIf(fadeIn, fadeIncr, -fadeIncr) <= 0 Then
            Me.Opacity = 0
            hideTitleLine()
        ElseIf Me.Opacity + IIf(fadeIn, fadeIncr, -fadeIncr) >= 1 Then
            Me.timFade.Enabled = False
        Else
            Me.Opacity += IIf(fadeIn, fadeIncr, -fadeIncr)
        End If
    End Sub

    Friend Sub killTitleLine()
        ' Make sure that the current title line is totally extinguished
        Me.Opacity = 0
        Me.timFade.Enabled = False
        Me.timHide.Enabled = False
        ' Repaints now so the cleared title is gone before the next image's wait loop.
        Me.Refresh()
    End Sub
End Class
