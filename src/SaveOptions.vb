''' <summary>
''' Asks whether a new ordered collection should overwrite a folder's images or be added to them,
''' and returns the choice as DialogResult. The count shown comes from Form1.saveDialogFileNum,
''' which must be set before the form is shown.
''' </summary>
Public Class SaveOptions

    Private Sub SaveOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String = " images "
        ' Uses the singular noun for one file, so a count of 1 reads "Overwrite the 1 image in the
        ' folder".
        If Form1.saveDialogFileNum = 1 Then
            s = " image "
        End If
        Label1.Text = "Overwrite the " & Form1.saveDialogFileNum & s & "in the folder with this new ordered collection or add it to the existing" & s & "?"
    End Sub

    Private Sub replace__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles replace_.Click
        ' Yes means overwrite, which keeps it apart from OK, which means add.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub Add__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
