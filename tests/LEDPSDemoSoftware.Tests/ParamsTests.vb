Public Class ParamsTests
    ' The port that SaveParameters writes to Settings.ini is read back by LoadParameters,
    ' the default when there is no file.
    <Fact>
    Sub SavedPortIsReadBackFromTheSettingsFile()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim params As New ClassParams
        params.SetFilePath(folder)
        params.LoadParameters()
        Assert.Equal("1", params.mComPortNo)

        params.mComPortNo = "/dev/ttyUSB0"
        params.SaveParameters()
        params.mComPortNo = "/dev/ttyUSB1"
        params.SaveParameters()

        Dim again As New ClassParams
        again.SetFilePath(folder)
        again.LoadParameters()
        Assert.Equal("/dev/ttyUSB1", again.mComPortNo)
        Assert.Equal({"[SETTINGS]", "COM=/dev/ttyUSB1"}, IO.File.ReadAllLines(IO.Directory.GetFiles(folder).Single()))
    End Sub
End Class
