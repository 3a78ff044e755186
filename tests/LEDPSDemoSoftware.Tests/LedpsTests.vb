' The rules of ClassLEDPS that the unit window rests on, against stand-in units.
Public Class LedpsTests
    <Fact>
    Sub LedTypeCodesMapToCurrents()
        Dim codes() As String = {"HIGH", "STD", "MID", "LOW", "ABCD"}
        Dim units() As Unit = codes.Select(Function(code, i) New Unit(70 + i, "1000 " & code)).ToArray()
        Try
            Dim types As New List(Of String)
            For Each unit As Unit In units
                Dim controller As New ClassLEDPS
                controller.Connect(unit.Port)
                types.Add(controller.GetLType())
                controller.Disconnect()
            Next
            Assert.Equal({"1500mA", "700mA", "400mA", "300mA", "ABCD"}, types)
        Finally
            For Each unit As Unit In units
                unit.Dispose()
            Next
        End Try
    End Sub

    ' 0..100 % is sent as 0..256 and read back as a percentage.
    <Fact>
    Sub LevelIsScaledBothWays()
        Using unit As New Unit(70, "")
            Dim controller As New ClassLEDPS
            controller.Connect(unit.Port)
            Assert.Equal(1, controller.SetLevel(100))
            Assert.Equal(100, controller.GetLevel())
            controller.SetLevel(50)
            Assert.Equal(50, controller.GetLevel())
            controller.Disconnect()
        End Using
    End Sub

    ' Out of range, nothing is sent (no port is open here) and 0 is returned.
    <Fact>
    Sub LevelsAndTimesOutOfRangeSendNothing()
        Dim controller As New ClassLEDPS
        Assert.Equal(0, controller.SetLevel(101))
        Assert.Equal(0, controller.SetLevel(-1))
        Assert.Equal(0, controller.SetShortTime(49))
        Assert.Equal(0, controller.SetLongTime(65001))
        Assert.Equal(0, controller.SetCmdTime(49))
        Assert.Throws(Of Exception)(Function() controller.SetCmdTime(50))
    End Sub

    ' A setting answered NG gives 0; one answered with neither OK nor NG throws.
    <Fact>
    Sub SettingAnswersAreChecked()
        Using unit As New Unit(70, ""), echo As New Unit(71, Nothing, "cat")
            Dim controller As New ClassLEDPS
            controller.Connect(unit.Port)
            Assert.Equal(0, controller.SetEmission(2))
            Assert.Equal(1, controller.SetServiceMode())
            controller.Disconnect()
            controller.Connect(echo.Port)
            Dim thrown As Exception = Assert.Throws(Of Exception)(Function() controller.SetEmission(1))
            Assert.Equal("ERROR: invalid command", thrown.Message)
            controller.Disconnect()
        End Using
    End Sub

    ' A unit that stops answering gives "No connection" and clears the connected flag.
    <Fact>
    Sub SilentUnitGivesNoConnection()
        Dim controller As New ClassLEDPS
        Using unit As New Unit(70, "")
            controller.Connect(unit.Port)
            Assert.True(controller.IsConnected())
        End Using
        Dim thrown As Exception = Assert.Throws(Of Exception)(Function() controller.GetProduct())
        Assert.Equal("ERROR: No connection", thrown.Message)
        Assert.False(controller.IsConnected())
        Assert.Equal("2222", controller.GetDipSw())
        controller.Disconnect()
    End Sub
End Class
