''' <summary>
''' Runs a help window that shows the licence text, the tutorial pages, the version and a key entry
''' area, and keeps its choices in My.Settings. The tab headers are hidden, and six buttons renamed
''' after the tab pages switch pages by that shared name, while oldBut tracks which button is
''' highlighted. The licence checkbox drives setAccess, which hides the other pages and the close
''' box until the box is ticked. The key is typed into four boxes that addinput joins into numcode.
''' The check button saves the key, and a one-shot timer then calls Key.CheckKey and refreshes the
''' trial text through keyDisplay.
''' </summary>
Public Class Help
    ''' <summary>
    ''' Name of the currently highlighted page button; it stays empty until setPage first sets it,
    ''' so PageButton_Click can skip restoring a colour.
    ''' </summary>
    Private oldBut As String = ""
    ''' <summary>
    ''' Joined text of the four key boxes, rebuilt by addinput on every edit and saved by
    ''' checkKeybutton_Click.
    ''' </summary>
    Private numcode As String = ""

    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckBox1.Checked = My.Settings.ShowSplash
        Me.CheckBox2.Checked = My.Settings.EULAokay
        Me.Button1.BackColor = Me.BackColor
        Dim ver As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        Me.Label8.Text = Me.Label8.Text + vbCrLf + "Version " + ver
        Me.TextBox1.Text = My.Resources.BigPicture_EULA()
        ' Owner-draw mode with a fixed item height of 1 pixel effectively hides the tab headers,
        ' so Button3 to Button8 act as the page selectors.
        Me.instructions.DrawMode = TabDrawMode.OwnerDrawFixed
        Me.instructions.ItemSize = New Size(0, 1)
        Me.instructions.SizeMode = TabSizeMode.Fixed
        With Me.instructions.TabPages
            ' Each button takes its tab page's Name, so a click can select the tab and find the
            ' button again with that one string.
            Me.Button3.Text = .Item(0).Text
            Me.Button3.Name = .Item(0).Name
            Me.Button3.BackColor = Me.BackColor
            Me.Button4.Text = .Item(1).Text
            Me.Button4.Name = .Item(1).Name
            Me.Button4.BackColor = Me.BackColor
            Me.Button5.Text = .Item(2).Text
            Me.Button5.Name = .Item(2).Name
            Me.Button5.BackColor = Me.BackColor
            Me.Button6.Text = .Item(3).Text
            Me.Button6.Name = .Item(3).Name
            Me.Button6.BackColor = Me.BackColor
            Me.Button7.Text = .Item(4).Text
            Me.Button7.Name = .Item(4).Name
            Me.Button7.BackColor = Me.BackColor
            Me.Button8.Text = .Item(5).Text
            Me.Button8.Name = .Item(5).Name
            Me.Button8.BackColor = Me.BackColor
        End With

        With My.Settings
            ' A stored key of 20 or more characters is split into four 5-character parts at
            ' positions 0-4, 5-9, 10-14 and 15-19, and any characters past 20 are not shown; a
            ' shorter key leaves the boxes empty.
            If .keyNum.Length >= 20 Then
                Me.TextBox10.Text = .keyNum.Substring(0, 5)
                Me.TextBox11.Text = .keyNum.Substring(5, 5)
                Me.TextBox12.Text = .keyNum.Substring(10, 5)
                Me.TextBox13.Text = .keyNum.Substring(15, 5)
            End If
            Me.TextBox2.Text = .orgName
        End With
        Me.checkKeybutton.BackColor = Me.BackColor
        ' setAccess must run before setPage so that EULAokay matches the checkbox when the start
        ' page is chosen.
        setAccess()
        keyDisplay()
        setPage()
    End Sub


    ''' <summary>
    ''' Shows page 0 while the licence is not accepted and the last page when Key.CheckKey fails;
    ''' otherwise it shows the page saved at the last close. It then highlights the matching button
    ''' and clears the selection in the licence text.
    ''' </summary>
    Private Sub setPage()
        With My.Settings
            If (.EULAokay = False) Then
                .helpPage = 0
            ElseIf (Key.CheckKey() = False) Then
                .helpPage = Me.instructions.TabCount - 1
            End If
        End With
        Me.instructions.SelectedIndex = My.Settings.helpPage
        Dim selName As String = Me.instructions.SelectedTab.Name
        ' Because child controls are not searched, the match is a control placed directly on the
        ' form with this name, which is the button rather than the tab page inside instructions.
        Dim cont() = Me.Controls.Find(selName, False)
        cont(0).BackColor = Color.White
        oldBut = selName
        Me.TextBox1.SelectionStart = 0
        Me.TextBox1.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Copies the licence checkbox into EULAokay and shows the splash checkbox, the close button,
    ''' Button4 to Button8 and the title-bar control box only when it is ticked; Button3 always
    ''' stays visible.
    ''' </summary>
    Private Sub setAccess()
        With My.Settings
            .EULAokay = Me.CheckBox2.Checked
            Me.CheckBox1.Visible = .EULAokay
            Me.Button1.Visible = .EULAokay
            Me.Button4.Visible = .EULAokay
            Me.Button5.Visible = .EULAokay
            Me.Button6.Visible = .EULAokay
            Me.Button7.Visible = .EULAokay
            Me.Button8.Visible = .EULAokay
            Me.ControlBox = .EULAokay

        End With
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckBox1.CheckedChanged
        My.Settings.ShowSplash = Me.CheckBox1.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("mailto:technicalsupport@samplelearning.example?subject=Improving Big Picture")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked, LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("http://www.samplelearning.example/index.php")
    End Sub

    ''' <summary>
    ''' Declining clears the acceptance, closes this window and then calls Form1.closeAll.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.EULAokay = False
        Me.Close()
        Form1.closeAll()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBox2.CheckedChanged
        setAccess()
        keyDisplay()
    End Sub

    Private Sub PageButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click
        ' Restores the previous button's colour before the new one is highlighted; this is skipped
        ' when no button has been highlighted yet.
        If (Not oldBut = "") Then
            Dim cont() = Me.Controls.Find(oldBut, False)
            cont(0).BackColor = Me.BackColor
        End If

        ' sender is late-bound here; its name is the tab page name that Help_Load copied onto the
        ' button.
        Me.instructions.SelectTab(sender.name)
        Me.Controls.Find(sender.name, False)(0).BackColor = Color.White
        oldBut = sender.name

    End Sub

    Private Sub Help_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Remembers the current page so setPage can reopen it, unless the licence or key rules
        ' choose another page.
        My.Settings.helpPage = Me.instructions.SelectedIndex
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' After five characters, focus jumps to the next box; the last box has no forward jump.
        If (Me.TextBox10.Text.Length > 4) Then
            Me.TextBox11.Focus()
        End If
        addinput()
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        If (Me.TextBox11.Text.Length > 4) Then
            Me.TextBox12.Focus()
        End If
        ' Clearing a box moves focus back to the previous one, so backspacing can run across the
        ' boxes.
        If (Me.TextBox11.Text.Length = 0) Then
            Me.TextBox10.Focus()
        End If
        addinput()
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        If (Me.TextBox12.Text.Length > 4) Then
            Me.TextBox13.Focus()
        End If
        If (Me.TextBox12.Text.Length = 0) Then
            Me.TextBox11.Focus()
        End If
        addinput()
    End Sub


    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        If (Me.TextBox13.Text.Length = 0) Then
            Me.TextBox12.Focus()
        End If
        addinput()
    End Sub

    Private Sub addinput()
        ' No separators are added, so four full boxes give a 20-character code that Help_Load can
        ' split again.
        numcode = Me.TextBox10.Text + Me.TextBox11.Text + Me.TextBox12.Text + Me.TextBox13.Text
    End Sub

    Private Sub checkKeybutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkKeybutton.Click
        ' Both values go into My.Settings before the check; MsgBox is modal, so the timer starts
        ' only after the message is dismissed, and the check itself runs in checkWait_Tick.
        My.Settings.orgName = Me.TextBox2.Text
        My.Settings.keyNum = numcode
        MsgBox("Please note that verifying the software key will take several seconds", , "Enter Software Key")
        Me.checkWait.Start()
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub checkWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkWait.Tick
        ' Stopping the timer first turns it into a single delayed call rather than a repeating
        ' one.
        Me.checkWait.Stop()
        Me.Cursor = Cursors.Default

        If (Key.CheckKey() = True) Then
            MsgBox("Thank you for purchasing the full Enterprise license version of the Big Picture. All features will remain unlocked.", , "Verify Software Key")
            Form1.fullFunction = True
            My.Settings.Save()
        Else
            MsgBox("Sorry, the software key cannot be validated. Please re-enter the organisation name and key code as they appear on the email from Sample Learning Co. If there is still a problem contact the software supplier.", , "Verify Software Key")
            ' On failure the stored key and organisation are wiped and the boxes cleared; clearing
            ' the boxes also fires their TextChanged handlers, which resets numcode to empty.
            Form1.fullFunction = False
            With My.Settings
                .keyNum = ""
                .orgName = ""
                .Save()
            End With
            Me.TextBox2.Text = ""
            Me.TextBox10.Text = ""
            Me.TextBox11.Text = ""
            Me.TextBox12.Text = ""
            Me.TextBox13.Text = ""
        End If

        ' A remaining trial period turns full function back on even when the key check failed.
        If (Form1.daysRemain > 0) Then
            Form1.fullFunction = True
        End If

        keyDisplay()

    End Sub

    Private Sub keyDisplay()
        ' Chooses one of three messages: a valid key hides the day-count labels, a positive
        ' daysRemain shows that count, and zero or less shows 0 with the trial-ended text.
        If (Key.CheckKey() = True) Then
            Label22.Visible = False
            Label23.Visible = False
            Label24.Visible = False
            Label20.Text = "Thank you for purchasing the full Enterprise Edition software license. All features will remain available."
        ElseIf (Form1.daysRemain > 0) Then
            Label20.Text = "You have 30 days in which to try the full Enterprise Edition of the Big Picture absolutely free. The Enteprise Edition provides all the features of the Free Edition, plus the ability to save collections of images." + vbCrLf + vbCrLf + "The Big Picture reverts to the Free Edition version after the trial period if you decide not to purchase a software key."
            Label23.Text = Form1.daysRemain
            Label22.Visible = True
            Label23.Visible = True
            Label24.Visible = True
        ElseIf (Form1.daysRemain <= 0) Then
            Label20.Text = "The 30 day Enterprise Edition trial period has ended. You can continue using all of Big Picture's features except for saving collected images. To continue saving collections, please purchase an Enterprise Edition software key from our website."
            Label23.Text = 0
            Label22.Visible = True
            Label23.Visible = True
            Label24.Visible = True
        End If
    End Sub


End Class
