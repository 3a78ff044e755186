' Stand-in for an LED power supply unit on a serial port, for tests and tries without the
' hardware. socat links a pseudo terminal to its standard input and output; it answers the
' unit's line protocol as ClassLEDPS speaks it, every line ending in CR LF.
' Arguments: DIP switches (four of 0 or 1, DSW1 first), LED type code (HIGH, STD, MID, LOW),
' product, version and serial number.
Module LedUnit
    Private dipsw As String
    Private ltype As String
    Private info As New Dictionary(Of String, String)
    ' The emission state, the level and the short, long and command times, as last set.
    Private values As New Dictionary(Of String, Integer) From {
        {"EMISS", 0}, {"LEVEL", 0}, {"TIMES", 500}, {"TIMEL", 1000}, {"TIMEC", 100}}

    Sub Main(ByVal args() As String)
        dipsw = Arg(args, 0, "1000")
        ' The shorter codes are filled to four characters with a space, as the unit sends them.
        ltype = Arg(args, 1, "HIGH").PadRight(4)
        info("PRDCT") = Arg(args, 2, "LED-PS")
        info("VERSI") = Arg(args, 3, "1.00")
        info("SERNO") = Arg(args, 4, "00000001")

        Dim line As String = Console.In.ReadLine()
        While line IsNot Nothing
            Console.Out.Write(Answer(line) + vbCrLf)
            Console.Out.Flush()
            line = Console.In.ReadLine()
        End While
    End Sub

    Private Function Arg(ByVal args() As String, ByVal index As Integer, ByVal fallback As String) As String
        If args.Length > index Then Return args(index)
        Return fallback
    End Function

    ' A query "NAMEX?" is answered "NAMEX:value"; a setting "NAMEX:value" or "SK-Master" is
    ' answered OK, or NG when the value is outside the unit's range.
    Private Function Answer(ByVal line As String) As String
        Dim name As String = Left(line, 5)
        Dim value As Integer

        If line = name + "?" Then
            If name = "DIPSW" Then Return name + ":" + dipsw
            If name = "LTYPE" Then Return name + ":" + ltype
            If info.ContainsKey(name) Then Return name + ":" + info(name)
            If values.ContainsKey(name) Then Return name + ":" + values(name).ToString
        ElseIf line = "SK-Master" Then
            Return "OK"
        ElseIf line.StartsWith(name + ":") AndAlso values.ContainsKey(name) AndAlso Integer.TryParse(line.Substring(6), value) Then
            If InRange(name, value) Then
                values(name) = value
                Return "OK"
            End If
        End If
        Return "NG"
    End Function

    Private Function InRange(ByVal name As String, ByVal value As Integer) As Boolean
        Select Case name
            Case "EMISS"
                Return value = 0 Or value = 1
            Case "LEVEL"
                Return value >= 0 And value <= 256
            Case Else
                Return value >= 50 And value <= 65000
        End Select
    End Function
End Module
