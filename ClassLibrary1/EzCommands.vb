Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' The plug-in's start: AutoCAD calls Initialize once it has loaded the assembly, and runs the
''' command methods by the names typed at its command line.
''' </summary>
Public Class EzCommands
    Implements IExtensionApplication

    Public Sub Initialize() Implements IExtensionApplication.Initialize
        EzIni_Start()
    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub

    <CommandMethod("EZUSERLIB")>
    Public Sub EzUserLibCommand()
        EzUserLib_Main()
    End Sub

    <CommandMethod("EZCAL")>
    Public Sub EzCalCommand()
        EzCal_Main()
    End Sub

    <CommandMethod("EZLANDCOORDTRANS")>
    Public Sub EzLandCoordtransCommand()
        EzLandCoordtrans_Main()
    End Sub

    <CommandMethod("EZPSTAIR")>
    Public Sub EzPstairCommand()
        EzPstair_Main()
    End Sub
End Class
