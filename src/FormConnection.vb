' Lets the user pick a serial port, test a connection through the global controller, and then open
' the main child window for that port. Load reads the ini file, fills the port list and, when the
' preset or saved port is present, checks CheckConnect so that CheckConnect_CheckedChanged runs
' the connection test. A passing test enables OK, stores the port and shows the DIP switch
' readings. flagCallProc is shared by the checkbox and combo handlers so that unchecking the box
' from code skips the connect and disconnect logic. Settings are saved when the form closes.
Imports System.IO.Ports

Public Class FormConnection
    ''' <summary>
    ''' The port set by SetPortNo before the form is shown; otherwise Load takes the one saved in
    ''' the ini file.
    ''' </summary>
    Private defaultPortNo As String = ""
    ''' <summary>
    ''' -1 lets CheckConnect_CheckedChanged act; it is set to 0 only around unchecking done in code,
    ''' so the handler returns at once for those changes.
    ''' </summary>
    Private flagCallProc As Integer = -1
    'Handle Load Event
    Private Sub FormConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gIniFile.SetFilePath(ClassFile.GetUserDataPath())
        gIniFile.LoadParameters()
        ' A port given through SetPortNo wins; the saved port is used only when none was given.
        If defaultPortNo = "" Then defaultPortNo = gIniFile.mComPortNo
        ComboPortNo.Items.Clear()
        LabelResult.Text = ""

        'Get USB COM Ports & set combo box
        Dim USBPorts() As String
        Dim id As String
        USBPorts = SerialPort.GetPortNames
        For Each id In USBPorts
            ComboPortNo.Items.Add(id)
        Next id
        ' Check whether there are no COM ports available then exit this form
        If ComboPortNo.Items.Count = 0 Then
            MessageBox.Show("There are no COM ports available.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            ' Return stops Load from setting a selection on the empty list after Close.
            Return
        End If
        'Auto select COM port no
        If defaultPortNo = "" Then
            ComboPortNo.SelectedIndex = 0
        Else
            ' A name that is not in the list leaves SelectedItem empty, so the check below falls
            ' back to the first port. Changing the selection runs
            ' ComboPortNo_SelectedIndexChanged, which unchecks the box before it is checked here.
            ComboPortNo.SelectedItem = defaultPortNo
            If ComboPortNo.SelectedItem <> Nothing Then
                '=>Auto connect
                Me.CheckConnect.Checked = True
            Else
                'Select From 1st Item
                ComboPortNo.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Dim portNo As String
        Dim title As String
        Dim formChild As New FormMain
        Call moduleCommon.GatherInformation()
        '
        portNo = CStr(ComboPortNo.SelectedItem)
        title = formChild.Name
        ' mComPortNo changes only after a successful test, so after testing COM3 and pressing OK
        ' on COM3 the open connection is kept and titled with the product name. Any other port is
        ' reconnected and keeps the form's Name as its title.
        If portNo = gIniFile.mComPortNo Then
            '================== Connect the same COM port...no connection here ============
            title = gController.GetProduct()
        Else
            '=====>Different COM port, disconnect and make connection with the new COM port
            gController.Disconnect()
            gController.Connect(portNo)
            gIniFile.mComPortNo = portNo
        End If
        formChild.MdiParent = FormMDIConnect    'MDI = the child window frame
        formChild.Text = title + ":" + portNo
        formChild.Show()
        Me.Close()  'Close this window
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' Disconnects even if nothing was connected; FormClosed still saves the ini settings.
        gController.Disconnect()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes effect only if called before Load runs, because Load reads defaultPortNo once.
    ''' </summary>
    Public Sub SetPortNo(ByVal portNo As String)
        defaultPortNo = portNo
    End Sub

    Private Sub ClearResult()
        Me.LabelResult.BackColor = Color.Silver
        Me.LabelResult.Text = ""
    End Sub


    Private Sub CheckConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckConnect.CheckedChanged
        If (flagCallProc = -1) Then
            If (Me.CheckConnect.Checked = True) Then
                '===Connect
                Call ClearResult()
                Dim portNo As String = ComboPortNo.SelectedItem.ToString()
                gController.Disconnect()
                ' Any earlier connection is dropped first, so only the newly selected port stays
                ' open.
                gController.Connect(portNo)
                If gController.IsConnected() Then
                    Me.LabelResult.BackColor = Color.Lime
                    Me.LabelResult.Text = "OK"
                    'Make OK button ENABLE
                    ButtonOk.Enabled = True
                    'Remember user's selection
                    gIniFile.mComPortNo = CStr(ComboPortNo.SelectedItem)
                    '
                    Call DispDSW(True)
                Else
                    '=>Failed....Silently uncheck the button without handling the event
                    Me.LabelResult.BackColor = Color.Red
                    Me.LabelResult.Text = "NG"
                    ' With the flag at 0, the nested CheckedChanged event skips the disconnect
                    ' branch, which would otherwise clear the "NG" text.
                    flagCallProc = 0
                    CheckConnect.Checked = False
                    flagCallProc = -1
                    ButtonOk.Enabled = False
                    '
                    Call DispDSW(False)
                End If
            Else
                '===Disconnect
                If gController.IsConnected Then
                    gController.Disconnect()
                End If
                LabelResult.BackColor = Color.Silver
                LabelResult.Text = ""
                '
                ButtonOk.Enabled = False
            End If
        End If
    End Sub

    Private Sub ComboPortNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPortNo.SelectedIndexChanged
        ' The box is unchecked without running its handler, so changing the port does not
        ' disconnect; only the result label is reset.
        flagCallProc = 0
        CheckConnect.Checked = False
        flagCallProc = -1
        Call ClearResult()
    End Sub

    Private Sub FormConnection_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gIniFile.SaveParameters()
    End Sub

    ''' <summary>
    ''' Reads the first four characters of GetDipSw, one per switch, where "1" picks the first
    ''' label. For example, "1010" shows USB, NORM, STROBE and SHORT; "2222" shows all four as
    ''' unknown.
    ''' </summary>
    Private Sub DispDSW(ByVal cont As Boolean)
        If cont = False Then
            LabelDSW1.Text = "unkown"
            LabelDSW2.Text = "unkown"
            LabelDSW3.Text = "unkown"
            LabelDSW4.Text = "unkown"
        ElseIf cont = True Then
            Dim mode As String
            mode = gController.GetDipSw
            If mode = "2222" Then
                LabelDSW1.Text = "unkown"
                LabelDSW2.Text = "unkown"
                LabelDSW3.Text = "unkown"
                LabelDSW4.Text = "unkown"
                Exit Sub
            End If
            If mode.Chars(0) = "1" Then
                LabelDSW1.Text = "USB"
            Else
                LabelDSW1.Text = "PANEL"
            End If
            If mode.Chars(1) = "1" Then
                LabelDSW2.Text = "EXTIN"
            Else
                LabelDSW2.Text = "NORM"
            End If
            If mode.Chars(2) = "1" Then
                LabelDSW3.Text = "STROBE"
            Else
                LabelDSW3.Text = "ONPFF"
            End If
            If mode.Chars(3) = "1" Then
                LabelDSW4.Text = "LONG"
            Else
                LabelDSW4.Text = "SHORT"
            End If
        End If
    End Sub
End Class
