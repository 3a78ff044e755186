<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModeSimple = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModeAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackBarIntensity = New System.Windows.Forms.TrackBar()
        Me.CheckEmission = New System.Windows.Forms.CheckBox()
        Me.TextBoxIntensity = New System.Windows.Forms.TextBox()
        Me.MENUToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SliderIntensity = New System.Windows.Forms.TrackBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureEmission = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureOpenCh1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelCOM = New System.Windows.Forms.Label()
        CType(Me.TrackBarIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SliderIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureEmission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureOpenCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionToolStripMenuItem})
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(65, 20)
        Me.SettingsToolStripMenuItem1.Text = "&Settings..."
        '
        'ConnectionToolStripMenuItem
        '
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        Me.ConnectionToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ConnectionToolStripMenuItem.Text = "&Connection..."
        '
        'ModeToolStripMenuItem1
        '
        Me.ModeToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuModeSimple, Me.MenuModeAdvanced})
        Me.ModeToolStripMenuItem1.Name = "ModeToolStripMenuItem1"
        Me.ModeToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.ModeToolStripMenuItem1.Text = "&Mode"
        '
        'MenuModeSimple
        '
        Me.MenuModeSimple.Name = "MenuModeSimple"
        Me.MenuModeSimple.Size = New System.Drawing.Size(132, 22)
        Me.MenuModeSimple.Text = "&Simple"
        '
        'MenuModeAdvanced
        '
        Me.MenuModeAdvanced.Name = "MenuModeAdvanced"
        Me.MenuModeAdvanced.Size = New System.Drawing.Size(132, 22)
        Me.MenuModeAdvanced.Text = "&Advanced"
        '
        'MENUToolStripMenuItem
        '
        Me.MENUToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem1, Me.AdvancedToolStripMenuItem})
        Me.MENUToolStripMenuItem.Name = "MENUToolStripMenuItem"
        Me.MENUToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.MENUToolStripMenuItem.Text = "MENU"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        'AdvancedToolStripMenuItem
        '
        Me.AdvancedToolStripMenuItem.Name = "AdvancedToolStripMenuItem"
        Me.AdvancedToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AdvancedToolStripMenuItem.Text = "Advanced"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleToolStripMenuItem, Me.AdvancedToolStripMenuItem1})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ModeToolStripMenuItem.Text = "&Mode"
        '
        'SimpleToolStripMenuItem
        '
        Me.SimpleToolStripMenuItem.Name = "SimpleToolStripMenuItem"
        Me.SimpleToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.SimpleToolStripMenuItem.Text = "&Simple"
        '
        'AdvancedToolStripMenuItem1
        '
        Me.AdvancedToolStripMenuItem1.Name = "AdvancedToolStripMenuItem1"
        Me.AdvancedToolStripMenuItem1.Size = New System.Drawing.Size(132, 22)
        Me.AdvancedToolStripMenuItem1.Text = "&Advanced"
        '
        'TrackBarIntensity
        '
        Me.TrackBarIntensity.Location = New System.Drawing.Point(8, 18)
        Me.TrackBarIntensity.Maximum = 100
        Me.TrackBarIntensity.Name = "TrackBarIntensity"
        Me.TrackBarIntensity.Size = New System.Drawing.Size(156, 45)
        Me.TrackBarIntensity.SmallChange = 16
        Me.TrackBarIntensity.TabIndex = 16
        Me.TrackBarIntensity.TickFrequency = 16
        Me.TrackBarIntensity.Value = 50
        '
        'CheckEmission
        '
        Me.CheckEmission.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckEmission.BackColor = System.Drawing.SystemColors.Control
        Me.CheckEmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckEmission.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEmission.Location = New System.Drawing.Point(14, 55)
        Me.CheckEmission.Name = "CheckEmission"
        Me.CheckEmission.Size = New System.Drawing.Size(97, 49)
        Me.CheckEmission.TabIndex = 0
        Me.CheckEmission.Text = "ON"
        Me.CheckEmission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckEmission.UseVisualStyleBackColor = False
        '
        'TextBoxIntensity
        '
        Me.TextBoxIntensity.AcceptsReturn = True
        Me.TextBoxIntensity.Location = New System.Drawing.Point(171, 19)
        Me.TextBoxIntensity.MaxLength = 3
        Me.TextBoxIntensity.Name = "TextBoxIntensity"
        Me.TextBoxIntensity.Size = New System.Drawing.Size(32, 19)
        Me.TextBoxIntensity.TabIndex = 17
        Me.TextBoxIntensity.Text = "100"
        '
        'MENUToolStripMenuItem1
        '
        Me.MENUToolStripMenuItem1.Name = "MENUToolStripMenuItem1"
        Me.MENUToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.MENUToolStripMenuItem1.Text = "&Menu"
        '
        'SettingsToolStripMenuItem2
        '
        Me.SettingsToolStripMenuItem2.Name = "SettingsToolStripMenuItem2"
        Me.SettingsToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.SettingsToolStripMenuItem2.Text = "&Settings..."
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TrackBarIntensity)
        Me.GroupBox2.Controls.Add(Me.TextBoxIntensity)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(128, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(218, 85)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Intensity:"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(134, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 17)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "100%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "0%"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SliderIntensity
        '
        Me.SliderIntensity.Location = New System.Drawing.Point(8, 18)
        Me.SliderIntensity.Maximum = 255
        Me.SliderIntensity.Name = "SliderIntensity"
        Me.SliderIntensity.Size = New System.Drawing.Size(156, 45)
        Me.SliderIntensity.SmallChange = 16
        Me.SliderIntensity.TabIndex = 16
        Me.SliderIntensity.TickFrequency = 16
        Me.SliderIntensity.Value = 128
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(171, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(32, 19)
        Me.TextBox1.TabIndex = 17
        Me.TextBox1.Text = "255"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(310, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 23)
        Me.Button2.TabIndex = 22
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem2, Me.AboutToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(361, 26)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem2
        '
        Me.MenuToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem1})
        Me.MenuToolStripMenuItem2.Name = "MenuToolStripMenuItem2"
        Me.MenuToolStripMenuItem2.Size = New System.Drawing.Size(51, 22)
        Me.MenuToolStripMenuItem2.Text = "&Menu"
        '
        'SettingToolStripMenuItem1
        '
        Me.SettingToolStripMenuItem1.Name = "SettingToolStripMenuItem1"
        Me.SettingToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.SettingToolStripMenuItem1.Text = "&Setting..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(127, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(66, 22)
        Me.AboutToolStripMenuItem1.Text = "About..."
        '
        'PictureEmission
        '
        Me.PictureEmission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureEmission.Location = New System.Drawing.Point(16, 40)
        Me.PictureEmission.Name = "PictureEmission"
        Me.PictureEmission.Size = New System.Drawing.Size(93, 9)
        Me.PictureEmission.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureEmission.TabIndex = 13
        Me.PictureEmission.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.ValneRia_Logo_RGB
        Me.PictureBox1.Location = New System.Drawing.Point(14, 109)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(97, 37)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'PictureOpenCh1
        '
        Me.PictureOpenCh1.Location = New System.Drawing.Point(14, 35)
        Me.PictureOpenCh1.Name = "PictureOpenCh1"
        Me.PictureOpenCh1.Size = New System.Drawing.Size(93, 9)
        Me.PictureOpenCh1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureOpenCh1.TabIndex = 13
        Me.PictureOpenCh1.TabStop = False
        '
        'Timer1
        '
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.Location = New System.Drawing.Point(193, 40)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(55, 12)
        Me.LabelType.TabIndex = 25
        Me.LabelType.Text = "LED Type"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "LED Type :"
        '
        'LabelCOM
        '
        Me.LabelCOM.AutoSize = True
        Me.LabelCOM.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCOM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelCOM.Location = New System.Drawing.Point(293, 40)
        Me.LabelCOM.Name = "LabelCOM"
        Me.LabelCOM.Size = New System.Drawing.Size(51, 15)
        Me.LabelCOM.TabIndex = 27
        Me.LabelCOM.Text = "COM**"
        Me.LabelCOM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 162)
        Me.Controls.Add(Me.LabelCOM)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelType)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureEmission)
        Me.Controls.Add(Me.CheckEmission)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "LED Power Supply Unit"
        CType(Me.TrackBarIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.SliderIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureEmission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureOpenCh1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MENUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuModeSimple As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuModeAdvanced As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackBarIntensity As System.Windows.Forms.TrackBar
    Friend WithEvents PictureEmission As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxIntensity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MENUToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SliderIntensity As System.Windows.Forms.TrackBar
    Friend WithEvents PictureOpenCh1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelCOM As System.Windows.Forms.Label
    Friend WithEvents CheckEmission As System.Windows.Forms.CheckBox

End Class
