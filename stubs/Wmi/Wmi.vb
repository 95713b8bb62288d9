' Stand-in for WMI (winmgmts) off Windows. Prepara_Rotolo_Seriali's GetObject("winmgmts:\\.\root\cimv2") binds to
' this module's GetObject: a module of the program's namespace comes before the imported Interaction.GetObject.
' ExecQuery lists the serial ports that device stand-ins (stubs/DeviceStandIn) serve in the working directory.
Module WmiStandIn

    Function GetObject(PathName As String) As Object
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return Interaction.GetObject(PathName)
        Return New Wmi
    End Function

End Module

Public Class Wmi

    ' COMn.wmi holds the Caption and DeviceID of the device on ./COMn; it counts while ./COMn is there.
    Public Function ExecQuery(query As String) As Object
        Return From f In IO.Directory.GetFiles(IO.Directory.GetCurrentDirectory(), "COM*.wmi")
               Where IO.File.Exists(IO.Path.ChangeExtension(f, Nothing))
               Select New WmiPorta(IO.File.ReadAllLines(f))
    End Function

End Class

Public Class WmiPorta

    Public ReadOnly Property Caption As String
    Public ReadOnly Property DeviceID As String

    Sub New(righe As String())
        Caption = righe(0)
        DeviceID = righe(1)
    End Sub

End Class
