Imports The_Big_Picture

''' <summary>Start, the Help window with the licence, key and trial, Options and Move To Back, each through its own forms.</summary>
Public Class AppTests

    ''' <summary>
    ''' A first start shows the opening picture with Help on top and a fresh 30-day trial in which
    ''' the program runs with full function; the picture is then cleared within WaitFor's default 15
    ''' seconds.
    ''' </summary>
    <Fact>
    Public Sub StartWaitsBehindWithTheTrialRunning()
        Run(Sub()
                FirstStart()
                Assert.NotNull(Main.PictureBox1.Image)
                Assert.Equal(30, Main.daysRemain)
                Assert.True(Main.fullFunction)
                Assert.True(Forms.Help.Visible)
                WaitFor(Function() Main.PictureBox1.Image Is Nothing)
                Assert.Equal(PictureBoxSizeMode.Zoom, Main.PictureBox1.SizeMode)
                ' Start keeps the settings and the trial record, so a second start on the same day
                ' still finds 30 days.
                Start()
                Assert.Equal(30, Main.daysRemain)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpUnlocksItsPagesOnceTheLicenceIsAccepted()
        Run(Sub()
                FirstStart()
                Dim help As Help = Forms.Help
                ' Until the licence is accepted, Help hides its page buttons, its close button and
                ' CheckBox1, and it opens on TabPage3.
                Assert.False(help.Button4.Visible Or help.Button8.Visible Or help.Button1.Visible Or help.CheckBox1.Visible)
                Assert.Equal("TabPage3", help.instructions.SelectedTab.Name)
                help.CheckBox2.Checked = True
                ' Each page button selects the tab page that has the same name as the button, so
                ' the loop compares names.
                For Each page As Button In {help.Button4, help.Button5, help.Button6, help.Button7, help.Button8, help.Button3}
                    page.PerformClick()
                    Assert.Equal(page.Name, help.instructions.SelectedTab.Name)
                Next
                Assert.Contains("Version 1.0.0", help.Label8.Text)
                ' Clearing CheckBox1 before closing means the next Start, which keeps settings,
                ' leaves Help closed until the Help item opens it with its pages unlocked.
                help.CheckBox1.Checked = False
                help.Button1.PerformClick()
                Assert.False(help.Visible)
                Start()
                Assert.False(Forms.Help.Visible)
                Main._Help.PerformClick()
                Assert.True(Forms.Help.Visible)
                Assert.True(Forms.Help.Button8.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' Declining the licence closes Form1 and leaves EULAokay false.
    ''' </summary>
    <Fact>
    Public Sub DeclineClosesTheProgram()
        Run(Sub()
                FirstStart()
                Forms.Help.Button2.PerformClick()
                Assert.False(Main.Visible)
                Assert.False(Settings.EULAokay)
            End Sub)
    End Sub

    <Fact>
    Public Sub AWrongKeyIsRefusedAndClearedAndTheTrialShowsItsDays()
        Run(Sub()
                FirstStart()
                Dim help As Help = Forms.Help
                help.CheckBox2.Checked = True
                help.Button8.PerformClick()
                Assert.Equal("30", help.Label23.Text)
                help.Button7.PerformClick()
                help.TextBox2.Text = "Sample School"
                help.TextBox10.Text = "abcde"
                help.TextBox11.Text = "fghij"
                help.TextBox12.Text = "klmno"
                help.TextBox13.Text = "pqrst"
                ' The answers are queued before the click because checkKeybutton blocks in two
                ' modal message boxes, and Answer's timer keeps ticking inside their loops.
                Answer(Says(DialogResult.OK), Says(DialogResult.OK))
                help.checkKeybutton.PerformClick()
                ' A refused key empties the key boxes and the organisation name and leaves keyNum
                ' empty, while the trial still gives full function.
                WaitFor(Function() help.TextBox10.Text = "")
                Assert.Equal("", Settings.keyNum)
                Assert.Equal("", help.TextBox2.Text)
                Assert.True(Main.fullFunction)
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsOkAppliesTheBorderAndCancelChangesNothing()
        Run(Sub()
                FirstStart()
                ' The step runs while Options is modal, so it sets the boxes and presses OK
                ' itself.
                Answer(Sub(dialog)
                           Dim options As Options = dialog
                           options.CheckBox2.Checked = False
                           options.OK_Button.PerformClick()
                       End Sub)
                Main._options.PerformClick()
                Assert.Equal(FormBorderStyle.None, Main.FormBorderStyle)
                ' Cancel discards both changes: the border stays off, and showBorder and
                ' fullScreen keep the values the first dialog left.
                Answer(Sub(dialog)
                           Dim options As Options = dialog
                           options.CheckBox1.Checked = False
                           options.CheckBox2.Checked = True
                           options.Cancel_Button.PerformClick()
                       End Sub)
                Main._options.PerformClick()
                Assert.Equal(FormBorderStyle.None, Main.FormBorderStyle)
                Assert.False(Settings.showBorder)
                Assert.True(Settings.fullScreen)
            End Sub)
    End Sub

    <Fact>
    Public Sub MoveToBackAndDoubleClickSendTheWindowBehindTheOthers()
        Run(Sub()
                FirstStart()
                ' Both routes are tried: the menu item, and the picture's protected OnDoubleClick,
                ' which is reached by reflection.
                For Each moveBack As Action In {AddressOf Main._movetoback.PerformClick, Sub() Calls(Main.PictureBox1, "OnDoubleClick", EventArgs.Empty)}
                    Main.WindowState = FormWindowState.Maximized
                    Main.BringToFront()
                    ' Stacking reads the X server's order, which can lag behind BringToFront, so
                    ' the test waits until Form1 is above Help.
                    WaitFor(Function() Stacking(Main) > Stacking(Forms.Help))
                    moveBack()
                    Assert.Equal(FormWindowState.Normal, Main.WindowState)
                    ' Moving back also turns a maximised window to Normal, and it must put Form1
                    ' below Help within two seconds.
                    WaitFor(Function() Stacking(Main) < Stacking(Forms.Help), 2)
                Next
            End Sub)
    End Sub
End Class
