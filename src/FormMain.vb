''' <summary>
''' Drives an LED power supply through the shared gController and gIniFile objects. On load it fills
''' the type, port and intensity controls from the controller and starts a 200 ms polling timer. The
''' trackbar, text box and emission checkbox send user changes to the controller, and
''' prevIntensityValue stops repeat SetLevel calls. Each tick reads the DIP switch string and, when
''' the saved port matches the label, enables or disables controls and may copy the device's
''' emission state into the checkbox with flagCallFunc cleared. Menu dialogs pause the timer, and
''' closing turns emission off and disconnects.
''' </summary>
Public Class FormMain
    ''' <summary>
    ''' Last level sent or shown; compared before each SetLevel so an unchanged value is not resent,
    ''' and written back into the text box when typed input is rejected.
    ''' </summary>
    Dim prevIntensityValue As Integer = 0
    Dim prev_dipsw As String = "2222"
    ''' <summary>
    ''' When False, CheckedChanged updates only the picture and caption without calling SetEmission.
    ''' </summary>
    Dim flagCallFunc As Boolean = True

    Private Sub FormMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '------
        ' check labelCom
        '------
        FormMDIConnect.AboutToolStripMenuItem.Enabled = False
        ' Reconnects only when the label's port differs from the saved one, e.g. label "COM3"
        ' against saved "COM1" moves the connection to COM3 and stores it.
        Dim comStr As String = LabelCOM.Text

        If comStr = gIniFile.mComPortNo Then Exit Sub
        gController.Disconnect()
        gController.Connect(comStr)
        gIniFile.mComPortNo = comStr
        prev_dipsw = gController.GetDipSw
    End Sub


    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            '------
            ' LED Power Supply Unit 
            '------

            If gController.IsOpen Then

                ' Get LED Type on FormMain 2014-5-29 
                LabelType.Text = gController.GetLType

                ' Get Com Port on FormMain 2014-5-26 
                LabelCOM.Text = gIniFile.mComPortNo

                Me.TextBoxIntensity.Text = CStr(gController.GetLevel)
                ' A level outside the trackbar's range makes the Value setter throw, which ends in
                ' the Catch and an Abort close.
                TrackBarIntensity.Value = CInt(Me.TextBoxIntensity.Text)

            End If

            ' Also runs when the port is closed, converting whatever the box already holds;
            ' non-numeric text lands in the Catch.
            prevIntensityValue = CInt(Me.TextBoxIntensity.Text)
            Timer1.Interval = 200
            Timer1.Start()

        Catch ex As Exception
            ' FormClosing keeps Abort and reports OK only for a normal close.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End Try

    End Sub
    Private Sub CheckEmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEmission.CheckedChanged
        Try
            If CheckEmission.Checked Then
                If flagCallFunc Then gController.SetEmission(fEmissionEnum.On)
                PictureEmission.Image = My.Resources.big_led_grn
                ' The caption names the action a click would take, so it reads "OFF" while
                ' emission is on.
                CheckEmission.Text = "OFF"
            Else
                If flagCallFunc Then gController.SetEmission(fEmissionEnum.Off)
                PictureEmission.Image = Nothing
                CheckEmission.Text = "ON"
            End If
        Catch
            ' Any controller failure closes the form; FormClosing then reports OK because
            ' DialogResult is not Abort.
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' TrackBar status change
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TrackBarIntensity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarIntensity.Scroll, SliderIntensity.Scroll
        Try
            ' Both scroll sources are handled, but only TrackBarIntensity.Value is read.
            If prevIntensityValue <> TrackBarIntensity.Value Then
                prevIntensityValue = TrackBarIntensity.Value
                TextBoxIntensity.Text = prevIntensityValue.ToString
                gController.SetLevel(prevIntensityValue)
            End If
        Catch
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' TextBox Change
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TextBoxIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim value As Integer = CInt(Me.TextBoxIntensity.Text)
            ' Only 0 to 100 is accepted; typing "150" restores the previous value, e.g. "40".
            If value >= 0 And value <= 100 Then
                If prevIntensityValue <> value Then
                    TrackBarIntensity.Value = value
                    prevIntensityValue = value
                    gController.SetLevel(value)
                End If
            Else
                TextBoxIntensity.Text = prevIntensityValue.ToString
            End If
        Catch ex As System.InvalidCastException
            TextBoxIntensity.Text = prevIntensityValue.ToString
        Catch
            Me.Close()
        End Try
    End Sub
    Private Sub TextBoxIntensity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIntensity.KeyDown
        ' Nothing is sent while typing; the value is committed only on Enter.
        If e.KeyCode = Keys.Enter Then
            Try
                Dim value As Integer = CInt(Me.TextBoxIntensity.Text)
                If value >= 0 And value <= 100 Then
                    If prevIntensityValue <> value Then
                        TrackBarIntensity.Value = value
                        prevIntensityValue = value
                        gController.SetLevel(value)
                    End If
                Else
                    TextBoxIntensity.Text = prevIntensityValue.ToString
                End If
            Catch ex As System.Exception When TypeOf ex Is System.InvalidCastException OrElse TypeOf ex Is System.OverflowException
                TextBoxIntensity.Text = prevIntensityValue.ToString
            Catch
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Stopping the timer first keeps a tick from polling the controller during shutdown.
        Timer1.Stop()
        ' An Abort set by a failed load is kept; any other close reports OK.
        If Me.DialogResult <> Windows.Forms.DialogResult.Abort Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        Try
            ' A failure to switch emission off is swallowed so Disconnect still runs.
            gController.SetEmission(fEmissionEnum.Off)
        Catch
        End Try
        gController.Disconnect()

    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Stop()
        Dim returnValue As DialogResult = FormAbout.ShowDialog()
        If returnValue = Windows.Forms.DialogResult.Abort Then
            Me.Close()
        Else
            Timer1.Start()
        End If

    End Sub

    Private Sub SettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingToolStripMenuItem1.Click
        Timer1.Stop()
        ' The timer stays stopped while the modal dialog is open and restarts unless the dialog
        ' returns Abort, which closes this form too.
        Dim returnValue As DialogResult = FormSetting.ShowDialog()
        If returnValue = Windows.Forms.DialogResult.Abort Then
            Me.Close()
        Else
            Timer1.Start()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close() 'ends program
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try

            ' Read before the port check, so a failed read goes to the Catch even when the port
            ' has changed.
            Dim curr_dipsw As String = gController.GetDipSw

            If gIniFile.mComPortNo = LabelCOM.Text Then

                ' For "10.." all three controls are enabled, for "11.." the checkbox is disabled
                ' because emission follows the device, and a first character other than "1"
                ' disables all three. A string shorter than two characters throws into the Catch.
                If curr_dipsw.Chars(0) = "1" Then '5*
                    If curr_dipsw.Chars(1) = "1" Then '7*FM 
                        CheckEmission.Enabled = False
                        TrackBarIntensity.Enabled = True
                        TextBoxIntensity.Enabled = True
                    Else
                        CheckEmission.Enabled = True
                        TrackBarIntensity.Enabled = True
                        TextBoxIntensity.Enabled = True
                    End If
                Else
                    CheckEmission.Enabled = False
                    TrackBarIntensity.Enabled = False
                    TextBoxIntensity.Enabled = False
                End If

                If curr_dipsw.Chars(1) = "1" Then '7*FM 
                    ' Cleared so that setting Checked below does not send the device's own state
                    ' back to it.
                    Me.flagCallFunc = False

                    Select Case gController.GetEmission

                        Case fEmissionEnum.Off

                            CheckEmission.Checked = False

                        Case fEmissionEnum.On

                            CheckEmission.Checked = True

                    End Select
                    Me.flagCallFunc = True

                ElseIf curr_dipsw = "2222" Then
                    ' Reached only when the second character is not "1" and the whole string
                    ' equals "2222".
                    Me.Close()
                End If
            End If


        Catch
            ' While the port is still open, a failed poll is ignored and retried on the next tick.
            ' The form closes only once the port has closed. A failed emission read leaves the
            ' emission button sending again.
            Me.flagCallFunc = True
            If gController.IsOpen Then
            Else
                Me.Close()
            End If

        End Try


    End Sub

    Private Sub AboutToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        ' Same pause, show and resume pattern as the Setting menu item, using the About dialog.
        Timer1.Stop()
        Dim returnValue As DialogResult = FormAbout.ShowDialog()
        If returnValue = Windows.Forms.DialogResult.Abort Then
            Me.Close()
        Else
            Timer1.Start()
        End If
    End Sub
End Class
