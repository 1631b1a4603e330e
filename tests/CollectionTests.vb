Imports System.IO
Imports The_Big_Picture

''' <summary>What the user does with the copied pictures: the strip, its menu, the slide show, Save All and Close.</summary>
Public Class CollectionTests

    ''' <summary>Starts the program and copies count pictures to it as a file list.</summary>
    Friend Shared Function Collect(ByVal count As Integer) As String()
        ' Each count gets its own folder, so different collections never share files.
        Dim folder As String = Path.Combine(Home, "collect" & count)
        Dim colours() As Color = {Color.Red, Color.Green, Color.Blue, Color.Yellow}
        Dim files(count - 1) As String
        For n As Integer = 0 To count - 1
            ' Names are zero-padded, 00 to 15 for sixteen pictures, so that they sort in copy
            ' order; the colours repeat every four pictures.
            files(n) = ClipboardTests.Picture(folder, n.ToString("00") & ".png", colours(n Mod 4), Imaging.ImageFormat.Png)
        Next
        ClipboardTests.StartWaiting()
        ClipboardTests.CopyFiles(files)
        WaitFor(Function() Main.ImageList1.Images.Count = count And Main.PictureBox1.Image IsNot Nothing)
        ' The keys are the paths of the copies Form1 stores, in strip order; later tests check
        ' them on disk and against curThumb.
        Return Keys()
    End Function

    Friend Shared Function Keys() As String()
        Return Main.ImageList1.Images.Keys.Cast(Of String).ToArray
    End Function

    Private Shared Function Thumb(ByVal index As Integer) As Control
        ' Each entry of FlowLayoutPanel1 is a panel that holds its thumbnail as its first child,
        ' and the panel's BackColor marks the current thumbnail.
        Return Main.FlowLayoutPanel1.Controls(index).Controls(0)
    End Function

    ''' <summary>Opens the thumbnail menu as a right-click does (WM_CONTEXTMENU).</summary>
    Private Shared Sub RightClick(ByVal index As Integer)
        ' &H7B is WM_CONTEXTMENU, sent to the thumbnail with itself as the source window and an
        ' lParam of -1, the value for a menu requested without a mouse position.
        Calls(Thumb(index), "WndProc", Message.Create(Thumb(index).Handle, &H7B, Thumb(index).Handle, New IntPtr(-1)))
    End Sub

    Private Shared Sub Menu(ByVal index As Integer, ByVal item As ToolStripMenuItem)
        RightClick(index)
        ' The menu is opened on the thumbnail first so that the item's handler acts on that
        ' thumbnail; OnItemClicked is then raised directly.
        Calls(Main.ContextMenuStrip2, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
    End Sub

    <Fact>
    Public Sub TheStripShowsAClickedThumbnailScrollsAndKeepsItsHeight()
        Run(Sub()
                ' Sixteen pictures make the strip wider than Panel1, which the scrolling steps
                ' need.
                Dim shown() As String = Collect(16)
                Calls(Thumb(2), "OnClick", EventArgs.Empty)
                ' Clicking a thumbnail makes its key curThumb and turns its panel white, while the
                ' other panels stay black.
                Assert.Equal(shown(2), Field(Main, "curThumb"))
                Assert.Equal(Color.White, Main.FlowLayoutPanel1.Controls(2).BackColor)
                Assert.Equal(Color.Black, Main.FlowLayoutPanel1.Controls(15).BackColor)
                Assert.True(Main.FlowLayoutPanel1.Width > Main.Panel1.Width)
                ' Hovering over scrollRight moves the strip step by step, so the test waits for it
                ' to pass -40 and then leaves.
                Calls(Main.scrollRight, "OnMouseEnter", EventArgs.Empty)
                WaitFor(Function() Main.FlowLayoutPanel1.Left < -40)
                Calls(Main.scrollRight, "OnMouseLeave", EventArgs.Empty)
                ' A click on either scroll button jumps to the end: Left becomes 0 for ScrollLeft,
                ' and Panel1.Width minus the strip's width for scrollRight, which lines the
                ' strip's right edge up with the panel's.
                Calls(Main.ScrollLeft, "OnClick", EventArgs.Empty)
                Assert.Equal(0, Main.FlowLayoutPanel1.Left)
                Calls(Main.scrollRight, "OnClick", EventArgs.Empty)
                Assert.Equal(Main.Panel1.Width - Main.FlowLayoutPanel1.Width, Main.FlowLayoutPanel1.Left)
                ' Dragging vertAdj from y 2 to y -20 moves it 22 pixels up; afterwards the row
                ' height is 50 and the thumbnail is 44, six pixels less.
                Calls(Main.vertAdj, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 2, 0))
                Calls(Main.vertAdj, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, -20, 0))
                Calls(Main.vertAdj, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, -20, 0))
                Assert.Equal(50, Settings.thumbRowHeight)
                Assert.Equal(44, Thumb(0).Height)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheThumbnailMenuMovesDisplaysAndDeletes()
        Run(Sub()
                Dim copied() As String = Collect(3)
                RightClick(0)
                ' The first thumbnail cannot move left, and the last cannot move right.
                Assert.False(Main.move_left.Enabled)
                Assert.True(Main.move_right.Enabled)
                Main.ContextMenuStrip2.Close()
                ' Traced from [0,1,2]: moving index 0 right gives [1,0,2], then moving index 1,
                ' which is now copy 0, right gives [1,2,0].
                Menu(0, Main.move_right)
                Menu(1, Main.move_right)
                Assert.Equal({copied(1), copied(2), copied(0)}, Keys())
                RightClick(2)
                Assert.False(Main.move_right.Enabled)
                Main.ContextMenuStrip2.Close()
                ' Deleting index 1 removes copy 2 from the strip and deletes its stored file,
                ' leaving [1,0].
                Menu(1, Main._delete)
                Assert.Equal({copied(1), copied(0)}, Keys())
                Assert.False(File.Exists(copied(2)))
                ' Display on index 1 makes copy 0 current and highlights its panel.
                Menu(1, Main._display)
                Assert.Equal(copied(0), Field(Main, "curThumb"))
                Assert.Equal(Color.White, Main.FlowLayoutPanel1.Controls(1).BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSlideShowAdvancesWrapsStepsAndEnds()
        Run(Sub()
                Dim shown() As String = Collect(3)
                Answer(Sub(dialog)
                           Dim preferences As SlideshowPref = dialog
                           ' One second between slides appears as a timer interval of 1000 ms.
                           preferences.NumericUpDown1.Value = 1
                           preferences.CheckBox2.Checked = True
                           preferences.CheckBox3.Checked = False
                           preferences.OK_Button.PerformClick()
                       End Sub)
                Main._slideshow.PerformClick()
                Assert.True(Main.ContainsFocus)
                ' During the show the strip's row, row 2, is collapsed to height 0; stopping the
                ' show restores it to 30.
                Assert.Equal(0, Main.TableLayoutPanel1.RowStyles(2).Height)
                Assert.Equal(1000, Main.slideShowTime.Interval)
                ' The show starts with the first picture and then moves to the second.
                WaitFor(Function() Field(Main, "curThumb") = shown(0))
                WaitFor(Function() Field(Main, "curThumb") = shown(1))
                ' Left steps back one slide and stops the show; pressed again on the first slide,
                ' it wraps to the last.
                Calls(Main, "OnKeyUp", New KeyEventArgs(Windows.Forms.Keys.Left))
                Assert.Equal(shown(0), Field(Main, "curThumb"))
                Assert.False(Main.slideShowTime.Enabled)
                Assert.Equal(30, Main.TableLayoutPanel1.RowStyles(2).Height)
                Calls(Main, "OnKeyUp", New KeyEventArgs(Windows.Forms.Keys.Left))
                Assert.Equal(shown(2), Field(Main, "curThumb"))
                ' A running show is set up by hand so that Escape can be seen to stop it and
                ' restore the strip.
                Main.TableLayoutPanel1.RowStyles(2).Height = 0
                Main.slideShowTime.Start()
                Calls(Main, "OnKeyUp", New KeyEventArgs(Windows.Forms.Keys.Escape))
                Assert.False(Main.slideShowTime.Enabled)
                Assert.Equal(30, Main.TableLayoutPanel1.RowStyles(2).Height)
                ' Cancelling the preferences dialog opened from the thumbnail menu starts no show.
                Answer(Sub(dialog) CType(dialog, SlideshowPref).Cancel_Button.PerformClick())
                Menu(1, Main._slide_show)
                Assert.False(Main.slideShowTime.Enabled)
            End Sub)
    End Sub

    ''' <summary>Save All into folder, answering the folder dialog and then the given steps.</summary>
    Private Shared Sub SaveAll(ByVal folder As String, ByVal save As Action, ByVal ParamArray steps() As Action(Of Form))
        ' The dialogs are answered before save is called because save blocks in the folder dialog;
        ' the folder browser's OK comes first, then the given steps in order.
        Directory.CreateDirectory(folder)
        Main.FolderBrowserDialog1.SelectedPath = folder
        Answer({Says(DialogResult.OK)}.Concat(steps).ToArray)
        save()
    End Sub

    Private Shared Function Saved(ByVal folder As String) As String()
        ' Only the sorted file names are kept, so the result can be compared with a fixed list.
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray
    End Function

    <Fact>
    Public Sub SaveAllNumbersTheCollectionAndAsksAboutAFolderWithPictures()
        Run(Sub()
                Dim copied() As String = Collect(2)
                Dim empty As String = Path.Combine(Home, "save-empty")
                ' In an empty folder the pictures are numbered 001.jpg and 002.jpg in strip order
                ' with their stored bytes unchanged, and hasImage goes false.
                SaveAll(empty, AddressOf Main._SaveAll.PerformClick)
                Assert.Equal({"001.jpg", "002.jpg"}, Saved(empty))
                Assert.Equal(File.ReadAllBytes(copied(1)), File.ReadAllBytes(Path.Combine(empty, "002.jpg")))
                Assert.False(Field(Main, "hasImage"))

                Dim gaps As String = Path.Combine(Home, "save-gaps")
                Directory.CreateDirectory(gaps)
                File.WriteAllText(Path.Combine(gaps, "001.jpg"), "kept")
                File.WriteAllText(Path.Combine(gaps, "003.jpg"), "kept")
                ' With 001 and 003 already present, Add puts the two new pictures into the free
                ' numbers 002 and 004 and leaves both old files alone.
                SaveAll(gaps, Sub() Menu(0, Main._save_all), Sub(dialog) CType(dialog, SaveOptions).Add_.PerformClick())
                Assert.Equal({"001.jpg", "002.jpg", "003.jpg", "004.jpg"}, Saved(gaps))
                Assert.Equal("kept", File.ReadAllText(Path.Combine(gaps, "003.jpg")))

                Dim missing As String = Path.Combine(Home, "save-missing")
                ' This folder is never created, so saving into it brings a message box and still
                ' creates nothing.
                Main.FolderBrowserDialog1.SelectedPath = missing
                Dim message As String = Nothing
                Answer(Says(DialogResult.OK), Sub(dialog)
                                                  message = dialog.Text
                                                  dialog.DialogResult = DialogResult.OK
                                              End Sub)
                Main._SaveAll.PerformClick()
                Assert.Equal("The Big Picture", message)
                Assert.False(Directory.Exists(missing))

                ' Cancel writes nothing, while Replace numbers from 001 again, overwriting that
                ' file with the first picture and leaving 003 as it was.
                SaveAll(gaps, AddressOf Main._SaveAll.PerformClick, Sub(dialog) CType(dialog, SaveOptions).Cancel_.PerformClick())
                Assert.Equal("kept", File.ReadAllText(Path.Combine(gaps, "001.jpg")))
                SaveAll(gaps, AddressOf Main._SaveAll.PerformClick, Sub(dialog) CType(dialog, SaveOptions).replace_.PerformClick())
                Assert.Equal(File.ReadAllBytes(copied(0)), File.ReadAllBytes(Path.Combine(gaps, "001.jpg")))
                Assert.Equal("kept", File.ReadAllText(Path.Combine(gaps, "003.jpg")))
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseAsksToSaveThenRemovesTheStoredCopies()
        Run(Sub()
                Dim copied() As String = Collect(2)
                ' Cancel on the save question keeps Form1 open along with its stored copies; No
                ' closes it without saving and deletes them.
                Answer(Says(DialogResult.Cancel))
                Main._Close.PerformClick()
                Assert.True(Main.Visible)
                Assert.True(File.Exists(copied(0)))
                Answer(Says(DialogResult.No))
                Main._Close.PerformClick()
                Assert.False(Main.Visible)
                Assert.False(File.Exists(copied(0)) Or File.Exists(copied(1)))
            End Sub)
    End Sub
End Class
