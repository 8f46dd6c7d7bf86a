' Shows a form on a chosen screen that works in one of three modes, picked by the write-only
' properties before it is shown. In identify mode it paints the screen's number; in alignment mode
' it paints a centred frame and crosshair sized to the projector resolution, or shows the setup
' image instead; otherwise it can show a logo and startup text. Activation positions the form and
' routes MouseUp from image and label children to the same handler as the form. Key and mouse
' input both lead to endup, which sets a shared flag or closes the form depending on the mode.
Option Compare Text

Public Class frmBlack

    Const penWidth As Integer = 10
    Const border As Integer = 10

    ''' <summary>
    ''' Read by Paint and KeyUp, so the mode properties below must be set before the form is
    ''' painted.
    ''' </summary>
    Dim _alignmentFrame As Boolean = False
    ''' <summary>
    ''' Starts at controlScreenIndex until the screenIndex property overrides it; used on every
    ''' activation.
    ''' </summary>
    Dim _screenIndex As Integer = controlScreenIndex
    Dim _identify As Boolean = False
    Dim _clickToClose As Boolean = False
    ''' <summary>
    ''' Holds the font currently assigned to lblFontSize so that setFontSize can dispose it when it
    ''' is replaced.
    ''' </summary>
    Dim _sizeFont As Font = Nothing

    ''' <summary>
    ''' Also shows or hides the two instruction labels, so they appear only in alignment mode.
    ''' </summary>
    Public WriteOnly Property showAlignmentFrame As Boolean
        Set(value As Boolean)
            _alignmentFrame = value
            lblFontSize.Visible = _alignmentFrame
            lblEsc.Visible = _alignmentFrame
        End Set
    End Property
    Public WriteOnly Property screenIndex As Integer
        Set(value As Integer)
            _screenIndex = value
        End Set
    End Property
    Public WriteOnly Property identify As Boolean
        Set(value As Boolean)
            _identify = value
        End Set
    End Property

    Public WriteOnly Property clickToClose As Boolean
        Set(value As Boolean)
            _clickToClose = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on every activation, so each child handler is removed before it is added again; without
    ''' that a child would gain one more MouseUp subscription each time and endup would run
    ''' repeatedly.
    ''' </summary>
    Private Sub frmBlack_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        Call setScreenPosition(Me, _screenIndex)
        For Each c As Control In Me.Controls
            If TypeOf c Is cmImage.CMimage Or TypeOf c Is Label Then
                RemoveHandler c.MouseUp, AddressOf Me.frmBlack_MouseUp
                AddHandler c.MouseUp, AddressOf Me.frmBlack_MouseUp
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only acts when optShowAtStartup is "L" (case-insensitive under Option Compare Text). The
    ''' logo takes the centre half of the form, and the text starts 10 px below it. For a 1600x1200
    ''' form with startup text, the logo is 800x600 at (400,0) and the text box starts at y 610.
    ''' </summary>
    Public Sub setLogoText()
        Dim txtY As Integer = CInt(Me.Height / 2)
        If optShowAtStartup = "L" Then
            ' WARNING: don't resize the textbox or the image will be resized twice
            If FileIO.FileSystem.FileExists(currComp.showLogoPath(True)) Then
                With cmDisplay
                    .Visible = True
                    .Size = New Size(CInt(Me.Width / 2), CInt(Me.Height / 2))
                    ' With no startup text ("&null") the logo is centred vertically at a quarter
                    ' of the height; otherwise it sits at the top to leave room for the text.
                    .Location = New Point(CInt(Me.Width / 4), IIf(optstartUptext = "&null", Me.Height / 4, 0))
                    .Show(currComp.showLogoPath(True), True)
                    txtY = .Location.Y + .Size.Height + 10
                End With
            End If
            With txtStartupText
                .Visible = (optstartUptext <> "&null")
                .Size = New Size(Me.Width, CInt(Me.Height / 2))
                .Location = New Point(0, txtY)
                ' Startup text is drawn 8 points larger than the display title size.
                .Font = New Font(.Font.FontFamily, optDisplayTitleFontSize + 8, FontStyle.Bold)
                .Text = getCompetitionTitle()
            End With
        End If
    End Sub

    Private Sub frmBlack_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If _identify Then
            Dim stmp As String
            Dim i As Integer
            Dim font As New Font("Times New Roman", 80, FontStyle.Bold)
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            i = 1
            ' The number drawn is the 1-based position in Screen.AllScreens of the screen that
            ' holds lblEsc; i advances only past screens that do not match.
            For Each scrn As Screen In Screen.AllScreens
                If scrn.Equals(Screen.FromControl(lblEsc)) Then
                    stmp = CStr(i)
                    e.Graphics.DrawString(stmp, font, Brushes.White, New Rectangle(0, 0, Me.Width, Me.Height), sf)
                Else
                    i = i + 1
                End If
            Next
            font.Dispose()
            sf.Dispose()
        ElseIf _alignmentFrame Then
            ' An empty optSetupImage selects the drawn frame; any other value is shown as an image
            ' instead.
            If optSetupImage = "" Then
                Dim p As New Pen(Color.White, penWidth)
                ' Inset alignment keeps the 10 px stroke inside the rectangle, so the frame's
                ' outer edge lies on the projector boundary rather than being clipped.
                p.Alignment = Drawing2D.PenAlignment.Inset
                ' The frame is the projector resolution clamped to the form and centred. A
                ' 1920x1080 projector on a 1600x1200 form gives w 1600, h 1080, x 0 and y 60.
                Dim w As Integer = currComp.ProjectorResolutionX
                If w > Me.Width Then w = Me.Width
                Dim h As Integer = currComp.ProjectorResolutionY
                If h > Me.Height Then h = Me.Height
                Dim x As Integer = CInt(Me.Width - w) / 2
                If x < 0 Then x = 0
                Dim y As Integer = CInt(Me.Height - h) / 2
                If y < 0 Then x = 0
                Dim r As New Rectangle(x, y, w, h)
                e.Graphics.DrawRectangle(p, r)
                e.Graphics.DrawLine(p, x + w \ 2, y, x + w \ 2, y + h)  ' vertical line
                e.Graphics.DrawLine(p, x, y + h \ 2, x + w, y + h \ 2)  ' horizonal line
                p.Dispose()

                'draw instructions
                With lblFontSize
                    ' Places the font-size label 20 px below the frame top and indented past the
                    ' pen width and the border.
                    .Top = y + 20
                    .Left = x + penWidth + border + 2
                    .Width = w - 20 - 4
                End With

                With lblEsc
                    ' Puts the Esc hint 40 px in from the frame's bottom-right corner.
                    .Top = y + h - 40 - .Height
                    .Left = x + w - 40 - .Width
                End With

            Else
                With Me.cmDisplay
                    .Size = Me.ClientRectangle.Size
                    .Location = New Point(0, 0)
                    .Show(optSetupImage, True)
                    .Visible = True
                End With
            End If
            ' Runs on every alignment-mode paint, so the label always reflects the current
            ' optDisplayTitleFontSize.
            Call setFontSize()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new bold font at optDisplayTitleFontSize and disposes the previous one only after
    ''' the label has the new one, so the label never holds a disposed font.
    ''' </summary>
    Private Sub setFontSize()
        Dim oldFont As Font = _sizeFont
        _sizeFont = New Font(lblFontSize.Font.FontFamily, optDisplayTitleFontSize, FontStyle.Bold)
        lblFontSize.Font = _sizeFont
        If oldFont IsNot Nothing Then oldFont.Dispose()
        Call showBlackForm()
    End Sub
    Private Sub frmBlack_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If _alignmentFrame Then
            ' Key value 38 grows the title font size and 40 shrinks it, in steps of 2; it stops
            ' growing once it reaches 72 and stops shrinking once it reaches 6. Any other key ends
            ' the form.
            Select Case e.KeyValue
                Case 38
                    If optDisplayTitleFontSize < 72 Then optDisplayTitleFontSize += 2
                    Call setFontSize()
                Case 40
                    If optDisplayTitleFontSize > 6 Then optDisplayTitleFontSize -= 2
                    Call setFontSize()
                Case Else
                    Call endup()
            End Select
        Else
            Call endup()
        End If
    End Sub

    Private Sub frmBlack_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Call endup()
    End Sub
    ''' <summary>
    ''' Identify mode takes precedence and only sets identifyComplete, leaving the form open for its
    ''' caller. Otherwise the form closes only in alignment or click-to-close mode; in any other
    ''' case input has no effect.
    ''' </summary>
    Private Sub endup()
        If _identify Then
            identifyComplete = True
        ElseIf _alignmentFrame Or _clickToClose Then
            Me.Close()
        End If

    End Sub

End Class
