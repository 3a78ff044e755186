''' <summary>
''' Drives the unit window end to end. Each test starts units on pseudo-terminal ports, opens the
''' main window and one connection window, and presses OK with Open or Ui.OpenUnit. It then works
''' the window's controls and checks both the controls and the unit through the shared gController.
''' Because gController is a single object for all windows, reads such as GetLevel or GetEmission go
''' to whichever port it was last connected to, and the tests rely on that being the unit just
''' opened. Ui.Run clears the tests' data folder before each test and disconnects afterwards.
''' </summary>
Public Class UnitWindowTests
    ' Opens the unit window of a stand-in unit as a user does, through a connection window.
    Private Shared Function Open(ByVal unit As Unit) As FormMain
        ' Each call shows the main window again and runs Get Port Number, which MainWindowTests
        ' expects to close the child windows already open.
        Dim main As FormMDIConnect = Ui.MainWindow()
        Return Ui.OpenUnit(main, Ui.ConnectionWindows(main, 1)(0), unit.Port)
    End Function

    ' OK opens the unit window with the product and port in its title, the LED type, the
    ' port and the unit's intensity.
    <Fact>
    Sub OkOpensTheUnitWindow()
        ' DIP switches 1000, LED type MID and product LED-X; the version and serial number fall
        ' back to the unit's defaults.
        Using unit As New Unit(70, "1000 MID LED-X")
            Ui.Run(
                Sub()
                    ' The level is set through a direct connection before any window exists, so
                    ' the window's intensity can only come from reading the unit. Disconnect lets
                    ' the connection window connect afresh.
                    gController.Connect(unit.Port)
                    gController.SetLevel(40)
                    gController.Disconnect()

                    Dim unitWindow As FormMain = Open(unit)
                    Assert.Equal("LED-X:" & unit.Port, unitWindow.Text)
                    ' MID is expected as 400mA, the same mapping LedpsTests checks.
                    Assert.Equal("400mA", unitWindow.LabelType.Text)
                    Assert.Equal(unit.Port, unitWindow.LabelCOM.Text)
                    ' 40 % is sent on the unit's 0..256 scale and must read back as exactly 40.
                    Assert.Equal("40", unitWindow.TextBoxIntensity.Text)
                    Assert.Equal(40, unitWindow.TrackBarIntensity.Value)
                    Assert.Empty(Application.OpenForms.OfType(Of FormConnection)())
                End Sub)
        End Using
    End Sub

    ' The emission button turns the unit's emission on with the LED picture, and off.
    <Fact>
    Sub EmissionButtonTurnsTheUnitOnAndOff()
        Using unit As New Unit(70, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    ' Setting Checked raises CheckedChanged as a click does, so the command has
                    ' reached the unit before the next line reads it back.
                    unitWindow.CheckEmission.Checked = True
                    Assert.Equal(1, gController.GetEmission())
                    Assert.NotNull(unitWindow.PictureEmission.Image)
                    ' While emission is on, the button is expected to offer OFF.
                    Assert.Equal("OFF", unitWindow.CheckEmission.Text)
                    unitWindow.CheckEmission.Checked = False
                    Assert.Equal(0, gController.GetEmission())
                    Assert.Null(unitWindow.PictureEmission.Image)
                End Sub)
        End Using
    End Sub

    ' Moving the slider sends its level and shows it in the box.
    <Fact>
    Sub SliderSendsTheLevel()
        Using unit As New Unit(70, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    ' Setting Value does not raise Scroll, so OnScroll is raised by reflection, as
                    ' a dragged slider would raise it.
                    unitWindow.TrackBarIntensity.Value = 60
                    Ui.Raise(unitWindow.TrackBarIntensity, "OnScroll", EventArgs.Empty)
                    Assert.Equal("60", unitWindow.TextBoxIntensity.Text)
                    Assert.Equal(60, gController.GetLevel())
                End Sub)
        End Using
    End Sub

    ' A level typed in the box and Enter moves the slider and sends it; text out of range
    ' or not a number goes back to the last level.
    <Fact>
    Sub IntensityBoxSendsTheLevelOnEnter()
        Using unit As New Unit(70, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    ' Sets the text, then raises KeyDown with Enter, as typing and pressing Enter
                    ' would.
                    Dim enter As Action(Of String) =
                        Sub(text)
                            unitWindow.TextBoxIntensity.Text = text
                            Ui.Raise(unitWindow.TextBoxIntensity, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                        End Sub
                    enter("75")
                    Assert.Equal(75, unitWindow.TrackBarIntensity.Value)
                    Assert.Equal(75, gController.GetLevel())
                    ' 101 is one past the 0..100 range, so the box must go back to 75. The final
                    ' level check shows nothing else was sent.
                    enter("101")
                    Assert.Equal("75", unitWindow.TextBoxIntensity.Text)
                    enter("abc")
                    Assert.Equal("75", unitWindow.TextBoxIntensity.Text)
                    Assert.Equal(75, gController.GetLevel())
                End Sub)
        End Using
    End Sub

    ' Polling locks the controls for PANEL and frees them for USB; EXTIN locks the
    ' emission button and mirrors the unit's emission on it; a silent unit closes the window.
    <Fact>
    Sub PollingFollowsTheSwitchesAndTheUnit()
        ' Switch patterns 0000, 1000 and 1100 are the PANEL, USB and EXTIN cases named above. Each
        ' Open closes the previous unit window through Get Port Number, so only the newest window
        ' is checked.
        Using panel As New Unit(70, "0000"), usb As New Unit(71, "1000"), extin As New Unit(72, "1100")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(panel)
                    ' Polling needs the message loop, so messages are pumped for 500 ms before the
                    ' controls are checked.
                    Ui.Pump(500)
                    Assert.False(unitWindow.CheckEmission.Enabled)
                    Assert.False(unitWindow.TrackBarIntensity.Enabled)
                    Assert.False(unitWindow.TextBoxIntensity.Enabled)

                    unitWindow = Open(usb)
                    ' Disabled by hand, so only a poll can account for it being enabled again.
                    unitWindow.TrackBarIntensity.Enabled = False
                    Ui.Pump(500)
                    Assert.True(unitWindow.CheckEmission.Enabled)
                    Assert.True(unitWindow.TrackBarIntensity.Enabled)

                    unitWindow = Open(extin)
                    ' Emission is turned on through gController, not the button, so only a poll
                    ' can check the button.
                    gController.SetEmission(1)
                    Ui.Pump(500)
                    Assert.False(unitWindow.CheckEmission.Enabled)
                    Assert.True(unitWindow.TextBoxIntensity.Enabled)
                    Assert.True(unitWindow.CheckEmission.Checked)

                    ' Stopping this unit silences its port. The loop pumps for up to 10 seconds
                    ' for a poll to notice and close the window.
                    extin.Dispose()
                    Dim until As Date = Now.AddSeconds(10)
                    While Not unitWindow.IsDisposed AndAlso Now < until
                        Ui.Pump(100)
                    End While
                    Assert.True(unitWindow.IsDisposed)
                End Sub)
        End Using
    End Sub

    ' Menu > Setting... reads the unit's times each time it opens, writes them with OK
    ' and leaves them with Cancel.
    <Fact>
    Sub SettingDialogReadsAndWritesTheTimes()
        Using unit As New Unit(70, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    Dim read As New List(Of Decimal)
                    Ui.Modal(
                        Sub() unitWindow.SettingToolStripMenuItem1.PerformClick(),
                        Sub(dialog)
                            Dim setting As FormSetting = DirectCast(dialog, FormSetting)
                            read.AddRange({setting.NumericShortTime.Value, setting.NumericLongTime.Value, setting.NumericCmdTime.Value})
                            ' 700, 2000 and 60 all lie within the unit's 50..65000 range for
                            ' times, so each write is accepted.
                            setting.NumericShortTime.Value = 700
                            setting.NumericLongTime.Value = 2000
                            setting.NumericCmdTime.Value = 60
                            setting.ButtonOk.PerformClick()
                        End Sub)
                    ' This opening must read 700, which shows that Load fetches the times again
                    ' rather than keeping the dialog's last values.
                    Ui.Modal(
                        Sub() unitWindow.SettingToolStripMenuItem1.PerformClick(),
                        Sub(dialog)
                            Dim setting As FormSetting = DirectCast(dialog, FormSetting)
                            read.Add(setting.NumericShortTime.Value)
                            setting.NumericShortTime.Value = 900
                            ' Cancel must not write 900; the final check finds 700 still on the
                            ' unit.
                            setting.ButtonCancel.PerformClick()
                        End Sub)

                    ' 500, 1000 and 100 are the unit's starting times; 700 is the value OK wrote.
                    Assert.Equal({500D, 1000D, 100D, 700D}, read)
                    Assert.Equal({700, 2000, 60}, {gController.GetShortTime(), gController.GetLongTime(), gController.GetCmdTime()})
                    Assert.False(unitWindow.IsDisposed)
                End Sub)
        End Using
    End Sub

    ' With a unit, About... in the unit window shows the unit's product, version and
    ' serial number.
    <Fact>
    Sub AboutInTheUnitWindowShowsTheUnit()
        ' Product LED-X, version 2.10 and serial SN42 are expected after FormAbout's three label
        ' prefixes.
        Using unit As New Unit(70, "1000 HIGH LED-X 2.10 SN42")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    Dim lines() As String = Nothing
                    Ui.Modal(
                        Sub() unitWindow.AboutToolStripMenuItem1.PerformClick(),
                        Sub(dialog)
                            Dim about As FormAbout = DirectCast(dialog, FormAbout)
                            lines = {about.LabelUnitProduct.Text, about.LabelUnitVersion.Text, about.LabelUnitSerialNo.Text}
                            about.ButtonOk.PerformClick()
                        End Sub)
                    Assert.Equal({"Unit : LED-X", "Version : 2.10", "Serial No. : SN42"}, lines)
                    ' About only reads the unit, so the unit window must stay open.
                    Assert.False(unitWindow.IsDisposed)
                End Sub)
        End Using
    End Sub

    ' Setting... and About... close the unit window when the unit does not answer them.
    <Fact>
    Sub DialogsCloseTheUnitWindowWhenTheUnitIsSilent()
        Using unit1 As New Unit(70, ""), unit2 As New Unit(71, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit1)
                    ' With the unit stopped, FormSetting's Load throws and ends the dialog with
                    ' Abort. The unit window is then expected to close.
                    unit1.Dispose()
                    Ui.Modal(Sub() unitWindow.SettingToolStripMenuItem1.PerformClick())
                    Assert.True(unitWindow.IsDisposed)

                    unitWindow = Open(unit2)
                    ' The same check for About: reading the product from a silent port throws, as
                    ' LedpsTests shows, and FormAbout closes with Abort.
                    unit2.Dispose()
                    Ui.Modal(Sub() unitWindow.AboutToolStripMenuItem1.PerformClick())
                    Assert.True(unitWindow.IsDisposed)
                End Sub)
        End Using
    End Sub

    ' Menu > Exit turns the emission off, then disconnects.
    <Fact>
    Sub ExitTurnsTheEmissionOffAndDisconnects()
        Using unit As New Unit(70, "")
            Ui.Run(
                Sub()
                    Dim unitWindow As FormMain = Open(unit)
                    ' Emission goes on first, so reading 0 afterwards shows that Exit turned it
                    ' off.
                    unitWindow.CheckEmission.Checked = True
                    unitWindow.ExitToolStripMenuItem1.PerformClick()
                    Assert.True(unitWindow.IsDisposed)
                    Assert.False(gController.IsConnected())
                    ' Exit left the controller disconnected, so the test connects directly to read
                    ' the emission state.
                    gController.Connect(unit.Port)
                    Assert.Equal(0, gController.GetEmission())
                End Sub)
        End Using
    End Sub

    ' With two unit windows, activating one reconnects the controller to its port.
    <Fact>
    Sub ActivatingAUnitWindowReconnectsToItsPort()
        Using unit1 As New Unit(70, "1000"), unit2 As New Unit(71, "1100")
            Ui.Run(
                Sub()
                    Dim main As FormMDIConnect = Ui.MainWindow()
                    Dim windows() As FormConnection = Ui.ConnectionWindows(main, 2)
                    Dim first As FormMain = Ui.OpenUnit(main, windows(0), unit1.Port)
                    Dim second As FormMain = Ui.OpenUnit(main, windows(1), unit2.Port)

                    ' Activation is handled through the message loop, so messages are pumped
                    ' before the saved port and the switches are read back.
                    first.Activate()
                    Ui.Pump(100)
                    Assert.Equal(unit1.Port, gIniFile.mComPortNo)
                    Assert.Equal("1000", gController.GetDipSw())
                    second.Activate()
                    Ui.Pump(100)
                    ' 1100 belongs only to unit2, so this read shows the controller moved to the
                    ' second window's port.
                    Assert.Equal("1100", gController.GetDipSw())
                End Sub)
        End Using
    End Sub
End Class
