''' <summary>
''' A modal dialog that edits the connected unit's short, long and command times through the shared
''' gController. Load copies the unit's three values into the numeric boxes and OK writes them back
''' in that order. Any exception ends the dialog with Abort instead of OK.
''' </summary>
Public Class FormSetting
    'Handle Load Event: the unit's times are read each time the dialog is shown
    Private Sub FormSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            NumericShortTime.Value = gController.GetShortTime
            NumericLongTime.Value = gController.GetLongTime
            NumericCmdTime.Value = gController.GetCmdTime
        Catch ex As Exception
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End Try
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Try
            ' CInt rounds a fractional Decimal to the nearest whole number, with halves going to
            ' the even neighbour.
            gController.SetShortTime(CInt(NumericShortTime.Value))
            gController.SetLongTime(CInt(NumericLongTime.Value))
            gController.SetCmdTime(CInt(NumericCmdTime.Value))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' If a later setter throws, the times written before it stay on the unit, and Abort is
            ' the only sign of that.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try
        Me.Close()
    End Sub
End Class
