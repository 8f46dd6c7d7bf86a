Option Compare Text
''' <summary>
''' The launcher: the MDI container that sets the application up and shows the welcome page (until
''' the user turns it off) and then frmAction.
''' </summary>
Public Class frmBelneNia
    Private Sub frmBelneNia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveCompetitionData)
        Me.Text = appTitle
        ' A missing ShowWelcome.txt, or one holding "Y", shows the welcome page first.
        Dim welcome As Form = Nothing
        Dim showWelcome As String = appFamilyFolder("ShowWelcome.txt")
        If Not FileIO.FileSystem.FileExists(showWelcome) OrElse FileIO.FileSystem.ReadAllText(showWelcome).Trim = "Y" Then
            welcome = New frmWelcome
        End If
        showFirstForm(Me, New frmAction, welcome, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub
End Class
