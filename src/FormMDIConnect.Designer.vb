<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMDIConnect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMDIConnect))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetPortNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ports1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ports2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ports3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindoeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.ConnectToolStripMenuItem, Me.WindoeToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(584, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetPortNumberToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(51, 22)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'GetPortNumberToolStripMenuItem
        '
        Me.GetPortNumberToolStripMenuItem.Name = "GetPortNumberToolStripMenuItem"
        Me.GetPortNumberToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GetPortNumberToolStripMenuItem.Text = "Get Port Number..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExitToolStripMenuItem.Text = "Exit..."
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ports1ToolStripMenuItem, Me.Ports2ToolStripMenuItem, Me.Ports3ToolStripMenuItem})
        Me.ConnectToolStripMenuItem.Enabled = False
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(67, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'Ports1ToolStripMenuItem
        '
        Me.Ports1ToolStripMenuItem.Name = "Ports1ToolStripMenuItem"
        Me.Ports1ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.Ports1ToolStripMenuItem.Text = "1 Port..."
        '
        'Ports2ToolStripMenuItem
        '
        Me.Ports2ToolStripMenuItem.Name = "Ports2ToolStripMenuItem"
        Me.Ports2ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.Ports2ToolStripMenuItem.Text = "2 Ports..."
        '
        'Ports3ToolStripMenuItem
        '
        Me.Ports3ToolStripMenuItem.Name = "Ports3ToolStripMenuItem"
        Me.Ports3ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.Ports3ToolStripMenuItem.Text = "3 Ports..."
        '
        'WindoeToolStripMenuItem
        '
        Me.WindoeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.HorizontalToolStripMenuItem, Me.VerticalToolStripMenuItem})
        Me.WindoeToolStripMenuItem.Name = "WindoeToolStripMenuItem"
        Me.WindoeToolStripMenuItem.Size = New System.Drawing.Size(66, 22)
        Me.WindoeToolStripMenuItem.Text = "Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.CascadeToolStripMenuItem.Text = "Cascade..."
        '
        'HorizontalToolStripMenuItem
        '
        Me.HorizontalToolStripMenuItem.Name = "HorizontalToolStripMenuItem"
        Me.HorizontalToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.HorizontalToolStripMenuItem.Text = "Horizontal..."
        '
        'VerticalToolStripMenuItem
        '
        Me.VerticalToolStripMenuItem.Name = "VerticalToolStripMenuItem"
        Me.VerticalToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.VerticalToolStripMenuItem.Text = "Vertical..."
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(66, 22)
        Me.AboutToolStripMenuItem.Text = "About..."
        '
        'FormMDIConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMDIConnect"
        Me.Text = "TORDALOR-TALRENIX Support Software"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ports1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ports2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ports3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetPortNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindoeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
