Imports System.IO.Ports

Public Class ConnectionTests
    ' Connect shows OK and the DIP switches, another port releases Connect, a port that
    ' does not open shows NG, and Exit disconnects and closes the window.
    <Fact>
    Sub ConnectShowsTheSwitchesAndExitDisconnects()
        ' Points /dev/ttyUSB79 at a missing target, so a port of that name can be chosen but fails
        ' to open. The -f flag replaces a link left by an earlier run, because the Delete at the
        ' end is not reached when an assertion fails.
        Process.Start("ln", "-sf /nonexistent /dev/ttyUSB79").WaitForExit()
        ' DIP switches 1010, DSW1 first, are expected to show as USB, NORM, STROBE, SHORT.
        Using unit As New Unit(70, "1010")
            Ui.Run(
                Sub()
                    Dim window As FormConnection = Ui.ConnectionWindows(Ui.MainWindow(), 1)(0)
                    ' The combo is expected to hold exactly the ports that SerialPort reports now,
                    ' including the broken link and the unit's link.
                    Assert.Equal(SerialPort.GetPortNames().Length, window.ComboPortNo.Items.Count)

                    window.ComboPortNo.SelectedItem = unit.Port
                    window.CheckConnect.Checked = True
                    Assert.Equal("OK", window.LabelResult.Text)
                    Assert.Equal(Color.Lime, window.LabelResult.BackColor)
                    Assert.Equal({"USB", "NORM", "STROBE", "SHORT"}, {window.LabelDSW1.Text, window.LabelDSW2.Text, window.LabelDSW3.Text, window.LabelDSW4.Text})
                    Assert.True(window.ButtonOk.Enabled)

                    ' Changing the port while connected must uncheck Connect and clear the result
                    ' before the next attempt.
                    window.ComboPortNo.SelectedItem = "/dev/ttyUSB79"
                    Assert.False(window.CheckConnect.Checked)
                    Assert.Equal("", window.LabelResult.Text)
                    window.CheckConnect.Checked = True
                    Assert.Equal("NG", window.LabelResult.Text)
                    Assert.Equal(Color.Red, window.LabelResult.BackColor)
                    ' A failed open leaves Connect unchecked, so OK stays disabled.
                    Assert.False(window.CheckConnect.Checked)
                    Assert.False(window.ButtonOk.Enabled)

                    window.ComboPortNo.SelectedItem = unit.Port
                    window.CheckConnect.Checked = True
                    ' The controller must already be disconnected and the window disposed when
                    ' PerformClick returns.
                    window.ButtonExit.PerformClick()
                    Assert.False(gController.IsConnected())
                    Assert.True(window.IsDisposed)
                End Sub)
        End Using
        IO.File.Delete("/dev/ttyUSB79")
    End Sub

    ' The port of a closed connection window is selected and connected again by the next.
    <Fact>
    Sub NextConnectionWindowReconnectsToTheSavedPort()
        ' Ui.Run clears the tests' data folder first, so the only saved port is the one this test
        ' makes.
        Using unit1 As New Unit(70, ""), unit2 As New Unit(71, "")
            Ui.Run(
                Sub()
                    Dim main As FormMDIConnect = Ui.MainWindow()
                    Dim window As FormConnection = Ui.ConnectionWindows(main, 1)(0)
                    window.ComboPortNo.SelectedItem = unit2.Port
                    window.CheckConnect.Checked = True
                    window.ButtonExit.PerformClick()

                    ' ConnectionWindows opens a fresh window. It is expected to select the port
                    ' saved when the previous window exited while connected, and to connect to it.
                    Dim again As FormConnection = Ui.ConnectionWindows(main, 1)(0)
                    Assert.Equal(unit2.Port, again.ComboPortNo.SelectedItem)
                    Assert.True(again.CheckConnect.Checked)
                    Assert.Equal("OK", again.LabelResult.Text)
                    Assert.True(gController.IsConnected())
                End Sub)
        End Using
    End Sub
End Class
