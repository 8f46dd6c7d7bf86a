' Lets the user write an email subject and body in a form, then checks it and, unless NoSend is
' set, sends it with at most one attachment. Callers set ToAddress, attachment and NoSend before
' showing the form and read DialogResult afterward. The send handler clears the shared hasError
' flag, lets the checks set it, and stops if any did. Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text

Public Class EmailTextEditor
    Private _toAddress As String = ""
    Private _log As Boolean = True
    Private _noSend As Boolean = False
    Private _attachment As String = ""

    Public Property ToAddress As String
        Get
            Return _toAddress
        End Get
        Set(value As String)
            _toAddress = value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return txtSubject.Text
        End Get
        Set(value As String)
            txtSubject.Text = value
        End Set
    End Property

    Public Property Body As String
        Get
            Return txtBody.Text
        End Get
        Set(value As String)
            txtBody.Text = value
        End Set
    End Property

    Public Property Log As Boolean
        Get
            Return _log
        End Get
        Set(value As Boolean)
            _log = value
        End Set
    End Property

    Public Property NoSend As Boolean
        Get
            Return _noSend
        End Get
        Set(value As Boolean)
            _noSend = value
        End Set
    End Property

    Public WriteOnly Property attachment As String
        Set(value As String)
            _attachment = value
        End Set

    End Property
    Private Sub EmailTextEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Inside an MDI parent the form drops its border so it sits flush in the parent window.
        If Not MdiParent Is Nothing Then
            FormBorderStyle = FormBorderStyle.None
        End If

        Text = appTitle & " - Email text"
    End Sub

    Private Sub EmailTextEditor_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        txtBody.SelectionLength = 0
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        Dim emailOrAddress As String

        ' hasError must be reset here because the checks below only set it to True.
        hasError = False
        If txtSubject.Text.Trim = "" Then
            ' A blank subject is accepted if the user clicks OK, while Cancel counts as an error.
            If MsgBox("Your message has no subject", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                hasError = True
            End If
        End If

        If txtBody.Text.Trim = "" Then
            MsgBox("Your message has no text", MsgBoxStyle.OkOnly, appTitle)
            hasError = True
        End If

        ' The address goes through a local variable and is written back, so any change isInvalid
        ' makes to it reaches ToAddress.
        emailOrAddress = (ToAddress)
        isInvalid(emailOrAddress, "Recipient's email", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False)
        ToAddress = emailOrAddress

        ' Both checks run before this return, so the user can see both the subject and body
        ' messages.
        If hasError Then
            Return
        End If

        ' With NoSend nothing is sent, but the form still closes with OK so the caller can read
        ' Subject and Body.
        If Not _noSend Then
            Dim azip As New List(Of String)

            If _attachment <> "" Then
                azip.Add(_attachment)
            End If

            sendEmail(ToAddress, txtBody.Text.Trim, txtSubject.Text.Trim, azip, "", True, chkCopyMe.Checked, True)
        End If

        DialogResult = Global.System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

End Class
