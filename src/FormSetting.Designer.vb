<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetting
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
        Me.LabelShortTime = New System.Windows.Forms.Label()
        Me.NumericShortTime = New System.Windows.Forms.NumericUpDown()
        Me.LabelLongTime = New System.Windows.Forms.Label()
        Me.NumericLongTime = New System.Windows.Forms.NumericUpDown()
        Me.LabelCmdTime = New System.Windows.Forms.Label()
        Me.NumericCmdTime = New System.Windows.Forms.NumericUpDown()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        CType(Me.NumericShortTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericLongTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericCmdTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelShortTime
        '
        Me.LabelShortTime.AutoSize = True
        Me.LabelShortTime.Location = New System.Drawing.Point(16, 20)
        Me.LabelShortTime.Name = "LabelShortTime"
        Me.LabelShortTime.Size = New System.Drawing.Size(83, 12)
        Me.LabelShortTime.TabIndex = 0
        Me.LabelShortTime.Text = "Short time :"
        '
        'NumericShortTime
        '
        Me.NumericShortTime.Location = New System.Drawing.Point(112, 16)
        Me.NumericShortTime.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericShortTime.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericShortTime.Name = "NumericShortTime"
        Me.NumericShortTime.Size = New System.Drawing.Size(80, 19)
        Me.NumericShortTime.TabIndex = 1
        Me.NumericShortTime.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'LabelLongTime
        '
        Me.LabelLongTime.AutoSize = True
        Me.LabelLongTime.Location = New System.Drawing.Point(16, 48)
        Me.LabelLongTime.Name = "LabelLongTime"
        Me.LabelLongTime.Size = New System.Drawing.Size(83, 12)
        Me.LabelLongTime.TabIndex = 2
        Me.LabelLongTime.Text = "Long time :"
        '
        'NumericLongTime
        '
        Me.NumericLongTime.Location = New System.Drawing.Point(112, 44)
        Me.NumericLongTime.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericLongTime.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericLongTime.Name = "NumericLongTime"
        Me.NumericLongTime.Size = New System.Drawing.Size(80, 19)
        Me.NumericLongTime.TabIndex = 3
        Me.NumericLongTime.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'LabelCmdTime
        '
        Me.LabelCmdTime.AutoSize = True
        Me.LabelCmdTime.Location = New System.Drawing.Point(16, 76)
        Me.LabelCmdTime.Name = "LabelCmdTime"
        Me.LabelCmdTime.Size = New System.Drawing.Size(83, 12)
        Me.LabelCmdTime.TabIndex = 4
        Me.LabelCmdTime.Text = "Command time :"
        '
        'NumericCmdTime
        '
        Me.NumericCmdTime.Location = New System.Drawing.Point(112, 72)
        Me.NumericCmdTime.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericCmdTime.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericCmdTime.Name = "NumericCmdTime"
        Me.NumericCmdTime.Size = New System.Drawing.Size(80, 19)
        Me.NumericCmdTime.TabIndex = 5
        Me.NumericCmdTime.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(36, 104)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 6
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(124, 104)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 7
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormSetting
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(216, 139)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.NumericShortTime)
        Me.Controls.Add(Me.LabelShortTime)
        Me.Controls.Add(Me.NumericLongTime)
        Me.Controls.Add(Me.LabelLongTime)
        Me.Controls.Add(Me.NumericCmdTime)
        Me.Controls.Add(Me.LabelCmdTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setting"
        CType(Me.NumericShortTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericLongTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericCmdTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelShortTime As System.Windows.Forms.Label
    Friend WithEvents NumericShortTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelLongTime As System.Windows.Forms.Label
    Friend WithEvents NumericLongTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelCmdTime As System.Windows.Forms.Label
    Friend WithEvents NumericCmdTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
