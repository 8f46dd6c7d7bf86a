Imports Xunit
Imports EvteTo

Public Class SmokeTests
    <Fact>
    Public Sub MachineOptionsRoundTrip()
        Dim f = IO.Path.GetTempFileName()
        modMachineSpecific_Options.setDefaults()
        modMachineSpecific_Options.optCheckForUpdates = False
        modMachineSpecific_Options.optRemoveDB = 3
        modMachineSpecific_Options.exportMachineSpecific_Options(f)
        modMachineSpecific_Options.setDefaults()
        modMachineSpecific_Options.importMachineSpecific_Options(f)
        Assert.False(modMachineSpecific_Options.optCheckForUpdates)
        Assert.Equal(3, modMachineSpecific_Options.optRemoveDB)
    End Sub
End Class
