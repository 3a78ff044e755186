Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the program's forms in the test process, as the program's UI thread does.
Module Ui
    ' The user data folder of the tests, so that Settings.ini starts empty.
    Public ReadOnly DataHome As String = IO.Path.Combine(IO.Path.GetTempPath(), "ledps-tests-" & Process.GetCurrentProcess().Id)

    ' What an event handler of the test's thread threw, kept in place of the error dialog.
    Private handlerFailure As Exception

    Private Sub KeepFailure(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        handlerFailure = e.Exception
    End Sub

    ' Runs body on its own STA thread, closes the forms it left open and rethrows its failure.
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        handlerFailure = Nothing
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataHome)
        If IO.Directory.Exists(DataHome) Then IO.Directory.Delete(DataHome, True)
        Dim thread As New Thread(
            Sub()
                AddHandler Application.ThreadException, AddressOf KeepFailure
                Try
                    ' Gives the thread its message queue, which a timer needs to start.
                    Application.DoEvents()
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
                For Each form As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                    form.Close()
                Next
                gController.Disconnect()
                RemoveHandler Application.ThreadException, AddressOf KeepFailure
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        If Not thread.Join(TimeSpan.FromSeconds(60)) Then
            Throw New TimeoutException("Still open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(form) form.GetType().Name & " " & form.Text)))
        End If
        If failure Is Nothing Then failure = handlerFailure
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ' The program's main window, shown as the program shows it at its start.
    Function MainWindow() As FormMDIConnect
        Dim main As FormMDIConnect = LEDPS_Demo_Software.My.MyProject.Forms.FormMDIConnect
        main.Show()
        Return main
    End Function

    ' Opens n connection windows, as Menu > Get Port Number... and Connect > n Port(s)... do.
    Function ConnectionWindows(ByVal main As FormMDIConnect, ByVal n As Integer) As FormConnection()
        Modal(Sub() main.GetPortNumberToolStripMenuItem.PerformClick())
        Dim items() As ToolStripMenuItem = {main.Ports1ToolStripMenuItem, main.Ports2ToolStripMenuItem, main.Ports3ToolStripMenuItem}
        items(n - 1).PerformClick()
        Return main.MdiChildren.OfType(Of FormConnection)().OrderBy(Function(window) window.Text).ToArray()
    End Function

    ' Connects a connection window to port and presses OK; returns the unit window that opens.
    Function OpenUnit(ByVal main As FormMDIConnect, ByVal window As FormConnection, ByVal port As String) As FormMain
        window.ComboPortNo.SelectedItem = port
        window.CheckConnect.Checked = True
        window.ButtonOk.PerformClick()
        Return main.MdiChildren.OfType(Of FormMain)().Single(Function(unitWindow) unitWindow.LabelCOM.Text = port)
    End Function

    ' Lets the forms handle their messages and timers for a while.
    Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ' Runs body; each message box or dialog that opens meanwhile is handed to handle, and closed
    ' if handle leaves it open. Returns the texts of the message boxes and the titles of the dialogs.
    Function Modal(ByVal body As Action, Optional ByVal handle As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing Then Return
                timer.Stop()
                Try
                    Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    seen.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                    If handle IsNot Nothing Then handle(dialog)
                    Pump(100)
                Finally
                    If dialog.Visible Then dialog.Close()
                    timer.Start()
                End Try
            End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ' Raises a control's protected event method, as the user's action on it does.
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Module

' A stand-in LED unit (stubs/LedUnit) that socat links to /dev/ttyUSBn for one test.
Class Unit
    Implements IDisposable
    Private Shared ReadOnly StandIn As String = FindStandIn()
    Public ReadOnly Port As String
    Private ReadOnly socat As Process

    ' args: DIP switches, LED type code, product, version and serial number. program: another
    ' program to answer on the port in place of the stand-in.
    Sub New(ByVal number As Integer, ByVal args As String, Optional ByVal program As String = Nothing)
        Port = "/dev/ttyUSB" & number
        If program Is Nothing Then program = ("mono " & StandIn & " " & args).Trim()
        socat = Process.Start(New ProcessStartInfo("socat", "pty,rawer,link=" & Port & " EXEC:""" & program & """") With {.UseShellExecute = False})
        Dim until As Date = Now.AddSeconds(10)
        While Not IO.File.Exists(Port) AndAlso Now < until
            Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function FindStandIn() As String
        Dim dir As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.Directory.Exists(IO.Path.Combine(dir.FullName, "stubs"))
            dir = dir.Parent
        End While
        Return IO.Path.Combine(dir.FullName, "stubs", "LedUnit", "bin", "Debug", "net48", "LedUnit.exe")
    End Function

    ' Stops the unit: from then on nothing answers on its port.
    Sub Dispose() Implements IDisposable.Dispose
        If Not socat.HasExited Then
            Process.Start("kill", CStr(socat.Id)).WaitForExit()
            socat.WaitForExit(10000)
        End If
    End Sub
End Class
