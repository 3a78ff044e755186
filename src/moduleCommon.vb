Module moduleCommon
    ' The one controller and the one settings file that every form shares.
    Public gController As New ClassLEDPS
    Public gIniFile As New ClassParams

    ' The unit's emission state, as SetEmission takes it and GetEmission returns it.
    Public Enum fEmissionEnum
        Off = 0
        [On] = 1
    End Enum

    ' The connected unit's information, filled by GatherInformation for the about box.
    Public gProduct As String = ""
    Public gVersion As String = ""
    Public gSerialNo As String = ""

    Public Sub GatherInformation()
        If gController.IsOpen Then
            gProduct = gController.GetProduct()
            gVersion = gController.GetVersion()
            gSerialNo = gController.GetSerialNo()
        End If
    End Sub
End Module
