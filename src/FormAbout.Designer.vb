<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelUnitProduct = New System.Windows.Forms.Label()
        Me.LabelUnitVersion = New System.Windows.Forms.Label()
        Me.LabelUnitSerialNo = New System.Windows.Forms.Label()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Location = New System.Drawing.Point(16, 16)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(77, 12)
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = "Product Name"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(16, 36)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(44, 12)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "Version"
        '
        'LabelUnitProduct
        '
        Me.LabelUnitProduct.AutoSize = True
        Me.LabelUnitProduct.Location = New System.Drawing.Point(16, 64)
        Me.LabelUnitProduct.Name = "LabelUnitProduct"
        Me.LabelUnitProduct.Size = New System.Drawing.Size(35, 12)
        Me.LabelUnitProduct.TabIndex = 2
        Me.LabelUnitProduct.Text = "Unit :"
        '
        'LabelUnitVersion
        '
        Me.LabelUnitVersion.AutoSize = True
        Me.LabelUnitVersion.Location = New System.Drawing.Point(16, 84)
        Me.LabelUnitVersion.Name = "LabelUnitVersion"
        Me.LabelUnitVersion.Size = New System.Drawing.Size(53, 12)
        Me.LabelUnitVersion.TabIndex = 3
        Me.LabelUnitVersion.Text = "Version :"
        '
        'LabelUnitSerialNo
        '
        Me.LabelUnitSerialNo.AutoSize = True
        Me.LabelUnitSerialNo.Location = New System.Drawing.Point(16, 104)
        Me.LabelUnitSerialNo.Name = "LabelUnitSerialNo"
        Me.LabelUnitSerialNo.Size = New System.Drawing.Size(65, 12)
        Me.LabelUnitSerialNo.TabIndex = 4
        Me.LabelUnitSerialNo.Text = "Serial No. :"
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(197, 128)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 5
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'FormAbout
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 163)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.LabelUnitSerialNo)
        Me.Controls.Add(Me.LabelUnitVersion)
        Me.Controls.Add(Me.LabelUnitProduct)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelUnitProduct As System.Windows.Forms.Label
    Friend WithEvents LabelUnitVersion As System.Windows.Forms.Label
    Friend WithEvents LabelUnitSerialNo As System.Windows.Forms.Label
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
End Class
