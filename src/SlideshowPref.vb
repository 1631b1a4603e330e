''' <summary>
''' Edits the slideshow preferences held in My.Settings: loading copies the four values into the
''' controls, OK writes them back and saves, and Cancel closes without changing anything.
''' </summary>
Public Class SlideshowPref

    Private Sub SlideshowPref_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDown1.Value = My.Settings.ssTime
        CheckBox2.Checked = My.Settings.ssRepeat
        CheckBox1.Checked = My.Settings.ssArrow
        CheckBox3.Checked = My.Settings.ssThumbnails
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.ssTime = NumericUpDown1.Value
        My.Settings.ssArrow = CheckBox1.Checked
        My.Settings.ssRepeat = CheckBox2.Checked
        My.Settings.ssThumbnails = CheckBox3.Checked
        ' Save persists the values beyond this run; without it the changes would last only until
        ' the program exits.
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
