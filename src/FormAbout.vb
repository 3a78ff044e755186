Public Class FormAbout
    'Handle Load Event: runs each time the box is shown
    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LabelProductName.Text = gIniFile.mVersion.ProductName
            LabelVersion.Text = "Version " + gIniFile.mVersion.ProductVersion
            ' The unit's lines stay empty while no port is open.
            LabelUnitProduct.Text = "Unit : "
            LabelUnitVersion.Text = "Version : "
            LabelUnitSerialNo.Text = "Serial No. : "
            If gController.IsOpen Then
                Call moduleCommon.GatherInformation()
                LabelUnitProduct.Text += gProduct
                LabelUnitVersion.Text += gVersion
                LabelUnitSerialNo.Text += gSerialNo
            End If
        Catch ex As Exception
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End Try
    End Sub
End Class
