' Runs the slide-show control window, turning button clicks into forward/back slide requests and
' the Space key into a hold toggle, all passed out as events. Other code calls setEntry to show
' the shared current entry, or setHeader when a header slide is shown. The keyPressed flag links
' key-down and click handlers, so a click that follows a key-down is absorbed once instead of also
' changing the slide.
Option Explicit On
Option Strict On

Public Class frmDisplayControl
    Friend Event changeSlide(ByVal fwd As Boolean)
    Friend Event toggleHold()

    ''' <summary>
    ''' Set by any key-down on the form or either slide button, and cleared by the next button
    ''' click. A Space press on a focused button also makes that button click, and this flag stops
    ''' it from moving the slide as well.
    ''' </summary>
    Friend keyPressed As Boolean = False

    Private Sub frmDisplayControl_Shown(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles Me.Shown

        lblScore.Text = ""
        setScreenPosition(Me, 0)
    End Sub

    Friend Sub setEntry()
        ' ------------------------------
        ' Display current entry details
        ' ------------------------------
        With currEntry
            lblTitle.Text = .Text
            lblName.Text = CStr(.entrant.FullName)
            ' The score is shown only when positive; zero or a negative score leaves the label
            ' blank.
            If .score(-1) > 0 Then
                lblScore.Text = .formattedScore()
            Else
                lblScore.Text = ""
            End If

            If .hasAward Then
                lblAward.Text = .award.Name
                ' The award label's background marks whether an award exists: window colour with
                ' an award, the lighter control colour when empty.
                lblAward.BackColor = System.Drawing.SystemColors.Window
            Else
                lblAward.Text = ""
                lblAward.BackColor = System.Drawing.SystemColors.ControlLight

            End If

        End With

    End Sub

    ''' <summary>
    ''' Reuses the award label to show the header type and blanks title and name; the score label is
    ''' left as it was.
    ''' </summary>
    Friend Sub setHeader(ByVal headerType As String)
        lblAward.Text = headerType
        lblTitle.Text = ""
        lblName.Text = ""

    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles cmdPrevious.Click

        ' Sends the slide back one step unless a key-down just came before this click; either way,
        ' the flag is reset.
        If Not keyPressed Then RaiseEvent changeSlide(False)
        keyPressed = False
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles cmdNext.Click

        If Not keyPressed Then RaiseEvent changeSlide(True)
        keyPressed = False
    End Sub
    ' ----------------
    ' Allow A/V hold
    ' ----------------
    Private Sub frmDisplayControl_KeyDown(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.KeyEventArgs) _
                                           Handles Me.KeyDown, cmdNext.KeyDown, cmdPrevious.KeyDown

        ' Only Space raises toggleHold, but every key sets keyPressed.
        If e.KeyCode = Keys.Space Then RaiseEvent toggleHold()
        keyPressed = True

    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles cmdEnd.Click

        Me.Close()
    End Sub
End Class
