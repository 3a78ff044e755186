<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConnection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConnection))
        Me.ComboPortNo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.CheckConnect = New System.Windows.Forms.CheckBox()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelDSW1 = New System.Windows.Forms.Label()
        Me.LabelDSW2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelDSW3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelDSW4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ComboPortNo
        '
        Me.ComboPortNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPortNo.FormattingEnabled = True
        Me.ComboPortNo.Location = New System.Drawing.Point(60, 26)
        Me.ComboPortNo.Name = "ComboPortNo"
        Me.ComboPortNo.Size = New System.Drawing.Size(74, 20)
        Me.ComboPortNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Port :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ButtonOk
        '
        Me.ButtonOk.Enabled = False
        Me.ButtonOk.Location = New System.Drawing.Point(16, 91)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 2
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'CheckConnect
        '
        Me.CheckConnect.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckConnect.AutoSize = True
        Me.CheckConnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckConnect.Location = New System.Drawing.Point(152, 25)
        Me.CheckConnect.Name = "CheckConnect"
        Me.CheckConnect.Size = New System.Drawing.Size(57, 22)
        Me.CheckConnect.TabIndex = 3
        Me.CheckConnect.Text = "Connect"
        Me.CheckConnect.UseVisualStyleBackColor = True
        '
        'LabelResult
        '
        Me.LabelResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelResult.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelResult.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelResult.Location = New System.Drawing.Point(152, 52)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(57, 20)
        Me.LabelResult.TabIndex = 4
        Me.LabelResult.Text = "OK"
        Me.LabelResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(112, 91)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExit.TabIndex = 2
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(247, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "DSW1"
        '
        'LabelDSW1
        '
        Me.LabelDSW1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDSW1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelDSW1.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDSW1.Location = New System.Drawing.Point(293, 10)
        Me.LabelDSW1.Name = "LabelDSW1"
        Me.LabelDSW1.Size = New System.Drawing.Size(82, 20)
        Me.LabelDSW1.TabIndex = 4
        Me.LabelDSW1.Text = "unknown"
        Me.LabelDSW1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDSW2
        '
        Me.LabelDSW2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDSW2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelDSW2.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDSW2.Location = New System.Drawing.Point(293, 40)
        Me.LabelDSW2.Name = "LabelDSW2"
        Me.LabelDSW2.Size = New System.Drawing.Size(82, 20)
        Me.LabelDSW2.TabIndex = 4
        Me.LabelDSW2.Text = "unknown"
        Me.LabelDSW2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(247, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "DSW2"
        '
        'LabelDSW3
        '
        Me.LabelDSW3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDSW3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelDSW3.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDSW3.Location = New System.Drawing.Point(293, 68)
        Me.LabelDSW3.Name = "LabelDSW3"
        Me.LabelDSW3.Size = New System.Drawing.Size(82, 20)
        Me.LabelDSW3.TabIndex = 4
        Me.LabelDSW3.Text = "unknown"
        Me.LabelDSW3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(247, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "DSW3"
        '
        'LabelDSW4
        '
        Me.LabelDSW4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDSW4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelDSW4.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDSW4.Location = New System.Drawing.Point(293, 94)
        Me.LabelDSW4.Name = "LabelDSW4"
        Me.LabelDSW4.Size = New System.Drawing.Size(82, 20)
        Me.LabelDSW4.TabIndex = 4
        Me.LabelDSW4.Text = "unknown"
        Me.LabelDSW4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(247, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "DSW4"
        '
        'FormConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelDSW4)
        Me.Controls.Add(Me.LabelDSW3)
        Me.Controls.Add(Me.LabelDSW2)
        Me.Controls.Add(Me.LabelDSW1)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.CheckConnect)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboPortNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConnection"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "COM Connection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboPortNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents CheckConnect As System.Windows.Forms.CheckBox
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelDSW1 As System.Windows.Forms.Label
    Friend WithEvents LabelDSW2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelDSW3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelDSW4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
