Imports Xunit
Public Class DebugTests
    <Fact>
    Public Sub AwardsForm()
        Dim root = newSandbox()
        optHomeClubName = "X"
        Dim main As New Form
        main.Show()
        IO.Directory.CreateDirectory(appFamilyFolder("Templates"))
        IO.File.Copy("/tmp/bn/data/PCS/PhotoComp/Templates/Club competition.pcst", appFamilyFolder("Templates/Club competition.pcst"))
        Dim act As New frmAction
        showFirstForm(main, act, Nothing, Nothing)
        For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(10) : Next
        Dim org As New frmUpdateOrgDataPhotoComp
        showForm(org, False)
        For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(10) : Next
        Dim log As New Text.StringBuilder
        log.AppendLine("org visible " & org.Visible & " " & org.Bounds.ToString)
        Dim aw As New frmDefineAwards With {.updateMaster = True}
        showForm(aw, False)
        For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(10) : Next
        log.AppendLine("act visible " & act.Visible & " org " & org.Visible)
        log.AppendLine("aw visible " & aw.Visible & " " & aw.Bounds.ToString & " handle " & aw.IsHandleCreated & " main " & main.Bounds.ToString)
        IO.File.WriteAllText("/tmp/bn/debug.txt", log.ToString)
    End Sub
End Class
