''' <summary>
''' Drives an LED unit over a serial line with a text command protocol, and supplies the application
''' and per-user folders and a settings file for the chosen port. ClassLEDPS owns one SerialPort,
''' and Connect must open it before any Get or Set call. Every command goes through SendAndReceive,
''' which writes one CRLF-terminated line and reads one reply line. Query commands contain "?" and
''' have the first six characters of their reply stripped; other commands must be answered with "OK"
''' or "NG", which CheckResult turns into 1 or 0. A failed exchange clears the connected flag that
''' IsConnected reports, and ClassParams keeps the port number in Settings.ini inside the folder
''' given to SetFilePath.
''' </summary>
Public Class ClassFile
    Public Shared Function ApplicationPath() As String

        Dim appPath As String
        appPath = My.Application.Info.DirectoryPath
        Return appPath

    End Function

    Public Shared Function GetUserDataPath() As String
        Dim userDir As String
        ' SpecialFolderOption.Create makes the base folder if it is missing, and the subfolder
        ' appended below is created when absent, intermediate folders included, so callers can
        ' write into the returned path at once.
        userDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData, System.Environment.SpecialFolderOption.Create)
        userDir = userDir + "\EVMELIO\LED-PS Demo Software"
        If (System.IO.Directory.Exists(userDir) = False) Then
            System.IO.Directory.CreateDirectory(userDir)
        End If
        ' The path has no trailing separator, so callers add "\" before a file name.
        Return userDir
    End Function
End Class

Public Class ClassLEDPS
    Private thePort As System.IO.Ports.SerialPort
    Private flagConnected As Boolean
    Private dipsw As String

    Public Sub New()

        ' With these defaults a silent unit makes a command fail after about two seconds. The CR
        ' LF NewLine is both what WriteLine appends and what ReadLine waits for.
        thePort = New System.IO.Ports.SerialPort
        thePort.NewLine = vbCrLf
        thePort.PortName = "COM1"
        thePort.ReadTimeout = 2000
        thePort.WriteTimeout = 2000
        thePort.BaudRate = 38400
        thePort.Handshake = System.IO.Ports.Handshake.None
        flagConnected = False
    End Sub

    Public Sub Connect(ByVal portName As String)

        Try
            ' PortName cannot be changed while the port is open, so calling Connect on an open
            ' port throws here and the Catch closes it.
            thePort.PortName = portName
            thePort.Open()
            ' Queried only after the port is open. Any exception from Open closes the port, and
            ' the connected flag keeps its previous value. A query that gets no reply clears the
            ' flag again, so it stays set only when the unit answers.
            flagConnected = True
            ' GetDipSw swallows its own errors, so only setting the name or opening the port
            ' reaches the Catch.
            dipsw = GetDipSw()

        Catch
            thePort.Close()
        End Try
    End Sub

    Public Function IsConnected() As Boolean
        Return flagConnected
    End Function

    Public Function IsOpen() As Boolean
        Return thePort.IsOpen
    End Function

    Public Sub Disconnect()

        Try
            ' Close errors are ignored so the flag below is always cleared.
            thePort.Close()
        Catch
        End Try

        flagConnected = False
    End Sub

    Public Function IsEmitting() As Integer
        Dim result As Integer
        Dim backinfo As String

        Try
            backinfo = SendAndReceive("EMISS?", True)
            ' Only the first character of the trimmed reply is tested: "O" gives -1, the Integer
            ' value of True, and anything else gives 0. An empty reply throws on indexing and is
            ' rethrown.
            If backinfo(0) = "O" Then
                result = -1
            Else
                result = 0
            End If
        Catch ex As Exception
            result = 0
            Throw (ex)
        End Try

        Return result
    End Function

    Public Function GetDipSw() As String
        Dim result As String
        Dim backinfo As String

        Try
            backinfo = SendAndReceive("DIPSW?", True)
            result = backinfo
        Catch ex As Exception
            ' Failures are swallowed, and "2222" is returned in place of a reply.
            result = "2222"
        End Try
        Return result
    End Function

    Public Function GetLType() As String
        Dim result As String
        Dim backinfo As String

        Try
            backinfo = SendAndReceive("LTYPE?", True)
            ' The trimmed reply must match exactly, and three codes carry a trailing space; for
            ' example "STD " becomes "700mA". Unlisted replies are returned unchanged.
            Select Case backinfo
                Case "HIGH"
                    backinfo = "1500mA"
                Case "STD "
                    backinfo = "700mA"
                Case "MID "
                    backinfo = "400mA"
                Case "LOW "
                    backinfo = "300mA"
            End Select

            result = backinfo
        Catch ex As Exception
            result = ""
            Throw (ex)
        End Try

        Return result
    End Function

    Private Function SendAndReceive(ByVal sendStr As String, ByVal trimResult As Boolean) As String
        Dim backInfo As String
        Dim result As String
        Dim checkCmd As Boolean

        Try
            ' A write failure, or no reply line within the read timeout, clears the connected flag
            ' and becomes one generic exception, so callers cannot tell the two apart.
            thePort.WriteLine(sendStr)
            backInfo = thePort.ReadLine()
        Catch
            result = ""

            flagConnected = False
            Throw New System.Exception("ERROR: No connection")
        End Try

        ' A command counts as a query only when "?" appears after its first character.
        If (sendStr.IndexOf("?") > 0) Then
            checkCmd = True
        Else
            checkCmd = False
        End If

        If (checkCmd = True) Then
            If (trimResult = True) Then
                ' Drops the first six characters, so a ten-character reply keeps its last four for
                ' the caller to parse.
                result = Microsoft.VisualBasic.Right(backInfo, backInfo.Length - 6)
            Else
                result = backInfo
            End If
        Else
            ' Setting commands must get exactly "OK" or "NG", and anything else throws. trimResult
            ' is ignored on this branch, so callers passing Nothing, read as False, change
            ' nothing.
            Select Case backInfo
                Case "OK"
                    result = "OK"
                Case "NG"
                    result = "NG"
                Case Else
                    result = ""
                    Throw New System.Exception("ERROR: invalid command")
            End Select
        End If

        Return result
    End Function

    Private Function CheckResult(ByVal receiveStr As String) As Integer
        Dim result As Integer

        ' Only an exact "OK" gives 1; "NG" gives 0 like any other string.
        If receiveStr = "OK" Then
            result = 1
        Else
            result = 0
        End If

        Return result
    End Function

    Public Function SetEmission(ByVal isOn As Integer) As Integer
        Dim backinfo As String
        Dim result As Integer

        ' isOn is not checked here; its decimal text is sent and the unit's OK or NG decides the
        ' result.
        backinfo = SendAndReceive("EMISS:" + isOn.ToString, False)
        result = CheckResult(backinfo)

        Return result
    End Function

    Public Function GetEmission() As Integer
        Dim result As Integer
        Dim backinfo As String

        backinfo = SendAndReceive("EMISS?", True)
        ' CInt throws on a non-numeric reply, and that error reaches the caller unchanged.
        result = CInt(backinfo)

        Return result
    End Function

    Public Function SetLevel(ByVal level As Integer) As Integer
        Dim backinfo As String
        Dim result As Integer

        ' Out-of-range levels return 0 without sending anything.
        If (level >= 0 And level <= 100) Then
            ' Scales the 0-100 percentage by 2.56 and truncates, so 50 becomes 128 and 100 becomes
            ' 256.
            level = Fix(level * 2.56)
            backinfo = SendAndReceive("LEVEL:" + level.ToString, False)
            result = CheckResult(backinfo)
        Else
            result = 0
        End If

        Return result
    End Function

    Public Function GetLevel() As Integer
        Dim result As Integer
        Dim backinfo As String

        backinfo = SendAndReceive("LEVEL?", True)
        ' Divides the raw reading by 2.55 and rounds on assignment to Integer: a reply of 128
        ' gives 50.2, stored as 50.
        result = CInt(backinfo) / 2.55

        Return result
    End Function

    Public Function SetServiceMode() As Integer
        Dim backinfo As String
        Dim result As Integer

        backinfo = SendAndReceive("SK-Master", Nothing)
        result = CheckResult(backinfo)

        Return result
    End Function

    Public Function GetVersion() As String
        Dim result As String

        result = SendAndReceive("VERSI?", True)

        Return result
    End Function

    Public Function GetSerialNo() As String
        Dim result As String

        result = SendAndReceive("SERNO?", True)

        Return result
    End Function

    Public Function GetProduct() As String
        Dim result As String

        result = SendAndReceive("PRDCT?", True)

        Return result
    End Function

    Public Function SetShortTime(ByVal time As Integer) As Integer
        Dim backinfo As String
        Dim result As Integer

        ' The bounds are inclusive: 50 and 65000 are sent, while 49 returns 0 with no serial
        ' traffic.
        If (time >= 50 And time <= 65000) Then
            backinfo = SendAndReceive("TIMES:" + time.ToString, Nothing)
            result = CheckResult(backinfo)
        Else
            result = 0
        End If

        Return result
    End Function

    Public Function GetShortTime() As Integer
        Dim result As Integer
        Dim backinfo As String

        backinfo = SendAndReceive("TIMES?", True)
        result = CInt(backinfo)

        Return result
    End Function

    Public Function SetLongTime(ByVal time As Integer) As Integer
        Dim backinfo As String
        Dim result As Integer

        ' Same inclusive 50 to 65000 check as SetShortTime.
        If (time >= 50 And time <= 65000) Then
            backinfo = SendAndReceive("TIMEL:" + time.ToString, Nothing)
            result = CheckResult(backinfo)
        Else
            result = 0
        End If

        Return result
    End Function

    Public Function GetLongTime() As Integer
        Dim result As Integer
        Dim backinfo As String

        backinfo = SendAndReceive("TIMEL?", True)
        result = CInt(backinfo)

        Return result
    End Function

    Public Function SetCmdTime(ByVal time As Integer) As Integer
        Dim backinfo As String
        Dim result As Integer

        ' Same inclusive 50 to 65000 check as the other time setters.
        If (time >= 50 And time <= 65000) Then
            backinfo = SendAndReceive("TIMEC:" + time.ToString, Nothing)
            result = CheckResult(backinfo)
        Else
            result = 0
        End If

        Return result
    End Function

    Public Function GetCmdTime() As Integer
        Dim result As Integer
        Dim backinfo As String

        backinfo = SendAndReceive("TIMEC?", True)
        result = CInt(backinfo)

        Return result
    End Function
End Class

Public Class ClassParams
    ''' <summary>
    ''' The file name, its section and key, and the port number used when nothing is stored.
    ''' </summary>
    Const kFileName As String = "Settings.ini"
    Const kSectionName As String = "SETTINGS"
    Const kPortNoName As String = "COM"
    Const kDefPortNo As Integer = 1

    Public mFilePath As String
    ''' <summary>
    ''' The port number is held as text: the constructor turns the default 1 into "1", and
    ''' LoadParameters replaces it with the string read.
    ''' </summary>
    Public mComPortNo As String
    ''' <summary>
    ''' Version details of the running assembly's file, read once at construction.
    ''' </summary>
    Public mVersion As FileVersionInfo
    Private Shared flagUseController As Boolean = False

    Public Sub New()
        mComPortNo = kDefPortNo
        mVersion = Diagnostics.FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
    End Sub

    Public Sub SetFilePath(ByVal filePath As String)
        mFilePath = filePath
    End Sub

    Public Sub LoadParameters()
        Dim data As System.Text.StringBuilder
        Dim fileName As String

        data = New System.Text.StringBuilder
        ' Comparing a String with Nothing is also true for an empty string, so an unset or empty
        ' path keeps the default port.
        If mFilePath = Nothing Then
            Exit Sub
        End If

        fileName = mFilePath + "\" + kFileName

        ' Passes the section, the key, the default 1 as text, a buffer with a capacity of 256, and
        ' the full path of Settings.ini.
        PrivateProfile.GetPrivateProfileString(kSectionName, kPortNoName, kDefPortNo, data, 256, fileName)
        mComPortNo = data.ToString

    End Sub

    Public Sub SaveParameters()
        Dim fileName As String

        fileName = mFilePath + "\" + kFileName

        ' Uses the same section, key and file name that LoadParameters reads.
        PrivateProfile.WritePrivateProfileString(kSectionName, kPortNoName, mComPortNo, fileName)


    End Sub
End Class
