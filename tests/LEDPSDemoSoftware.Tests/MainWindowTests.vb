Imports System.IO.Ports

Public Class MainWindowTests
    ' The program starts with its main window, and Menu > Exit... ends it.
    <Fact>
    Sub StartShowsTheMainWindowAndExitEndsTheProgram()
        Ui.Run(
            Sub()
                Dim title As String = Nothing
                Dim menus As String = Nothing
                Dim connectOn As Boolean = True
                ' MyApplication.Main blocks in its message loop. The reads and the exit must
                ' therefore come from a forms timer that fires inside that loop on this thread.
                Dim timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick,
                    Sub()
                        ' Stopped first, so the handler runs only once even while the exit below
                        ' processes messages.
                        timer.Stop()
                        Dim main As FormMDIConnect = LEDPS_Demo_Software.My.MyProject.Forms.FormMDIConnect
                        Try
                            title = main.Text
                            menus = String.Join(",", main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(item) item.Text))
                            connectOn = main.ConnectToolStripMenuItem.Enabled
                        Finally
                            ' In Finally, so the window closes even when a read throws. Otherwise
                            ' Main would never return and Ui.Run would give up after 60 seconds.
                            main.ExitToolStripMenuItem.PerformClick()
                        End Try
                    End Sub
                timer.Start()

                ' Returns only once the main window has closed. The values are asserted after that
                ' on this thread, so a failed assertion is not thrown inside the timer's event
                ' handler.
                LEDPS_Demo_Software.My.MyApplication.Main({})

                ' The expected title follows the built assembly's product version, so the test
                ' needs no edit when the version changes.
                Dim version As String = FileVersionInfo.GetVersionInfo(GetType(FormMDIConnect).Assembly.Location).ProductVersion
                Assert.Equal("TORDALOR-TALRENIX Support Software v" & version, title)
                Assert.Equal("Menu,Connect,Window,About...", menus)
                ' Connect is expected to stay disabled until Get Port Number has run; the next
                ' test expects that item to enable it.
                Assert.False(connectOn)
                Assert.Empty(Application.OpenForms.OfType(Of FormMDIConnect)())
            End Sub)
    End Sub

    ' Get Port Number says how many ports there are, turns on the items that fit and
    ' closes the child windows.
    <Fact>
    Sub GetPortNumberCountsThePortsAndClosesTheChildWindows()
        Using unit1 As New Unit(70, ""), unit2 As New Unit(71, ""), unit3 As New Unit(72, "")
            Ui.Run(
                Sub()
                    Dim main As FormMDIConnect = Ui.MainWindow()
                    ' Counted the same way the message is expected to count. With the three unit
                    ' links and no other ports, count is 3 and the text reads "Number : 3 Ports".
                    Dim count As Integer = SerialPort.GetPortNames().Length

                    ' Ui.Modal reads the message box's text and closes it, so the click does not
                    ' block here.
                    Dim said As List(Of String) = Ui.Modal(Sub() main.GetPortNumberToolStripMenuItem.PerformClick())
                    Assert.Equal({"Found COM ports!" & vbCrLf & "Number : " & count & " Ports"}, said)
                    Assert.True(main.ConnectToolStripMenuItem.Enabled)
                    ' Three ports exist, so the 3 Ports item is expected to be enabled.
                    Assert.True(main.Ports3ToolStripMenuItem.Enabled)

                    main.Ports1ToolStripMenuItem.PerformClick()
                    Assert.Single(main.MdiChildren)
                    ' A second Get Port Number is expected to close the one child window opened
                    ' just above.
                    Ui.Modal(Sub() main.GetPortNumberToolStripMenuItem.PerformClick())
                    Assert.Empty(main.MdiChildren)
                End Sub)
        End Using
    End Sub

    ' Connect > 1, 2 or 3 Port(s)... opens that many numbered connection windows and turns
    ' Connect off.
    <Fact>
    Sub ConnectItemsOpenThatManyConnectionWindows()
        Using unit1 As New Unit(70, ""), unit2 As New Unit(71, ""), unit3 As New Unit(72, "")
            Ui.Run(
                Sub()
                    Dim main As FormMDIConnect = Ui.MainWindow()
                    ' Each pass calls ConnectionWindows, which runs Get Port Number first and so
                    ' closes the previous pass's windows. That is why exactly n titles are
                    ' expected each time.
                    For n As Integer = 1 To 3
                        Dim titles = Ui.ConnectionWindows(main, n).Select(Function(child) child.Text)
                        ' The titles are sorted by text, so for n = 2 they must be COM
                        ' Connection:1 and COM Connection:2.
                        Assert.Equal(Enumerable.Range(1, n).Select(Function(i) "COM Connection:" & i), titles)
                        Assert.False(main.ConnectToolStripMenuItem.Enabled)
                    Next
                End Sub)
        End Using
    End Sub

    ' Window > Cascade, Horizontal and Vertical arrange the child windows.
    <Fact>
    Sub WindowItemsArrangeTheChildWindows()
        Using unit1 As New Unit(70, ""), unit2 As New Unit(71, "")
            Ui.Run(
                Sub()
                    Dim main As FormMDIConnect = Ui.MainWindow()
                    ' Two windows are enough: tiling shares one coordinate and separates the
                    ' other, while cascading offsets both.
                    Dim windows() As FormConnection = Ui.ConnectionWindows(main, 2)
                    Dim first As Form = windows(0)
                    Dim second As Form = windows(1)

                    ' Horizontal tiling stacks the windows one above the other, so they share Left
                    ' but not Top.
                    main.HorizontalToolStripMenuItem.PerformClick()
                    Assert.Equal(first.Left, second.Left)
                    Assert.NotEqual(first.Top, second.Top)
                    main.VerticalToolStripMenuItem.PerformClick()
                    Assert.Equal(first.Top, second.Top)
                    Assert.NotEqual(first.Left, second.Left)
                    main.CascadeToolStripMenuItem.PerformClick()
                    Assert.NotEqual(first.Top, second.Top)
                    Assert.NotEqual(first.Left, second.Left)
                End Sub)
        End Using
    End Sub

    ' Without a unit, About... shows the program's name and version and no unit.
    <Fact>
    Sub AboutInTheMainWindowShowsTheProgramVersion()
        Ui.Run(
            Sub()
                Dim main As FormMDIConnect = Ui.MainWindow()
                ' Kept outside the handler, because the dialog has already closed and Modal has
                ' returned by the time the assertions run.
                Dim about As FormAbout = Nothing
                Dim shown As List(Of String) = Ui.Modal(
                    Sub() main.AboutToolStripMenuItem.PerformClick(),
                    Sub(dialog)
                        about = DirectCast(dialog, FormAbout)
                        about.ButtonOk.PerformClick()
                    End Sub)

                ' A dialog is recorded by its title, About, since it is a form and not a message
                ' box.
                Assert.Equal({"About"}, shown)
                Assert.Equal("Version " & FileVersionInfo.GetVersionInfo(GetType(FormAbout).Assembly.Location).ProductVersion, about.LabelVersion.Text)
                ' No unit is open, so the line keeps only its prefix and no unit data is appended.
                Assert.Equal("Unit : ", about.LabelUnitProduct.Text)
                ' Closing About must leave the main window shown.
                Assert.True(main.Visible)
            End Sub)
    End Sub
End Class
