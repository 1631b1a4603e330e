''' <summary>
''' Edits the full-screen and border settings. On load, two check boxes show the stored values. OK
''' writes them back to My.Settings and has Form1 reapply its border style before closing, while
''' Cancel closes and leaves the settings unchanged.
''' </summary>
Public Class Options

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.OK_Button.BackColor = Me.BackColor
        Me.Cancel_Button.BackColor = Me.BackColor
        Me.CheckBox1.Checked = My.Settings.fullScreen
        Me.CheckBox2.Checked = My.Settings.showBorder
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.fullScreen = Me.CheckBox1.Checked
        My.Settings.showBorder = Me.CheckBox2.Checked
        Form1.setBorderStyle()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
