''' <summary>
''' The server settings that the core's modMachineSpecific_Options reads and writes with the
''' machine's options. The core declares them in modPCS_Common, which the launcher doesn't compile.
''' </summary>
Module modServerOptions
    Friend optPCSServer As String = "server.example"
    Friend optFTPServer As String = "ftp.example"
    Friend optUseHTTPS As Boolean = True
End Module
