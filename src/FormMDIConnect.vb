' Serves as the main MDI window: it counts the computer's serial ports, then opens one to three
' FormConnection child windows inside itself. Get Port Number enables the Connect choices that the
' port count allows and closes any open children. Choosing a Ports item disables Connect and opens
' that many children, each titled with its position. The window menu arranges the children, and
' the About dialog can end the program.
Imports System.IO.Ports

Public Class FormMDIConnect

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Setting DialogResult before closing lets a caller that showed this form modally read OK
        ' as the outcome.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub FormMDIConnect_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub FormMDIConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The product version comes from the shared gIniFile object, so that object must be set up
        ' before this form loads.
        Me.Text += " v" + gIniFile.mVersion.ProductVersion
    End Sub

    Private Sub GetPortNumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GetPortNumberToolStripMenuItem.Click
        ' Only the number of names is used below; the names themselves never reach the child
        ' windows.
        Dim openPorts As String() = SerialPort.GetPortNames()  'Find all the available COM ports on the computer
        Dim openForm As Form

        'Setup all the COM ports you want and hide the one's you don't want
        Select Case openPorts.Length
            ' With no ports, the Ports items keep their previous state, but disabling Connect
            ' makes them unreachable.
            Case 0
                ConnectToolStripMenuItem.Enabled = False
                MessageBox.Show("There are no COM ports available.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 1
                ConnectToolStripMenuItem.Enabled = True
                Ports1ToolStripMenuItem.Enabled = True
                Ports2ToolStripMenuItem.Enabled = False
                Ports3ToolStripMenuItem.Enabled = False
                MessageBox.Show("Found COM ports!" & vbCrLf & "Number : 1 Port", "COM Ports", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 2
                ConnectToolStripMenuItem.Enabled = True
                Ports1ToolStripMenuItem.Enabled = True
                Ports2ToolStripMenuItem.Enabled = True
                Ports3ToolStripMenuItem.Enabled = False
                MessageBox.Show("Found COM ports!" & vbCrLf & "Number : 2 Ports", "COM Ports", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Only three child layouts exist, so four or more ports still cap the choice at three
            ' windows, while the message reports the real count.
            Case Is > 2
                ConnectToolStripMenuItem.Enabled = True
                Ports1ToolStripMenuItem.Enabled = True
                Ports2ToolStripMenuItem.Enabled = True
                Ports3ToolStripMenuItem.Enabled = True
                MessageBox.Show("Found COM ports!" & vbCrLf & "Number : " & openPorts.Length & " Ports", "COM Ports", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select

        'Close all your child windows
        For Each openForm In Me.MdiChildren
            ' MdiChildren returns an array, so closing forms inside the loop does not disturb it.
            ' Clearing the children here lets the next Connect choice start from a title count of
            ' zero.
            openForm.Close()
            openForm.Dispose()
        Next
    End Sub

    Private Sub Ports1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ports1ToolStripMenuItem.Click
        Dim form1 As New FormConnection

        ' Connect stays disabled until the next port scan, so a second set of windows cannot be
        ' stacked on the first.
        ConnectToolStripMenuItem.Enabled = False

        'create the form and set its MdiParent to this form
        'to attach it to main window
        form1.MdiParent = Me

        ' MdiParent is assigned before MdiChildren is read, so the count includes this form,
        ' giving a title suffix of ":1" when no other children are open.
        form1.Text &= ":" + CStr(Me.MdiChildren.Length)

        'show the form
        form1.Show()
    End Sub

    Private Sub Ports2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ports2ToolStripMenuItem.Click

        Dim form1 As New FormConnection
        Dim form2 As New FormConnection

        ConnectToolStripMenuItem.Enabled = False

        form1.MdiParent = Me
        ' Each form is attached before its title is built, so with no earlier children the two
        ' windows get ":1" and ":2".
        form1.Text &= ":" + CStr(Me.MdiChildren.Length)
        form1.Show()

        form2.MdiParent = Me
        form2.Text &= ":" + CStr(Me.MdiChildren.Length)
        form2.Show()

    End Sub

    Private Sub Ports3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ports3ToolStripMenuItem.Click

        Dim form1 As New FormConnection
        Dim form2 As New FormConnection
        Dim form3 As New FormConnection

        ConnectToolStripMenuItem.Enabled = False

        form1.MdiParent = Me
        ' Following the same attach-then-count order gives ":1", ":2" and ":3" for the three
        ' windows.
        form1.Text &= ":" + CStr(Me.MdiChildren.Length)
        form1.Show()

        form2.MdiParent = Me
        form2.Text &= ":" + CStr(Me.MdiChildren.Length)
        form2.Show()

        form3.MdiParent = Me
        form3.Text &= ":" + CStr(Me.MdiChildren.Length)
        form3.Show()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub HorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub VerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' FormAbout is shown modally through its default instance, and an Abort result from it
        ' closes this main window as well.
        Dim r As DialogResult = FormAbout.ShowDialog

        If r = Windows.Forms.DialogResult.Abort Then
            Me.Close()
        End If
    End Sub
End Class
