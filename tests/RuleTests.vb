Imports System.Collections.Specialized
Imports System.IO
Imports The_Big_Picture

''' <summary>The rules the program rests on: the trial and the key, counting pictures, thumbnail names, slide steps.</summary>
Public Class RuleTests

    ''' <summary>Where Key.setDate keeps the first-run record.</summary>
    Private Shared ReadOnly Property Record As String
        Get
            ' ApplicationData follows XDG_CONFIG_HOME, which UI sets to Home/config; the backslash
            ' is no path separator here, so the record is a single file in Home whose name begins
            ' with config\, which FirstStart's pattern finds.
            Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\6tfgssj78-s423331hg-lm392rstr.ini"
        End Get
    End Property

    ''' <summary>A first-run record as setDate writes it, but started at the given time.</summary>
    Private Shared Sub Started(ByVal time As Date)
        ' There are 1001 steps of x filler, with the date parts inserted at steps 400, 600, 800,
        ' 900 and 950; each part pushes the later ones along, so the year starts at character 400,
        ' the month at 603, the day at 804, the hour at 905 and the minutes at 956, in 1008
        ' characters.
        Dim text As New Text.StringBuilder
        For i As Integer = 0 To 1000
            Select Case i
                Case 400 : text.Append(time.ToString("yyyy"))
                Case 600 : text.Append(time.ToString("MM"))
                Case 800 : text.Append(time.ToString("dd"))
                Case 900 : text.Append(time.ToString("HH"))
                Case 950 : text.Append(time.ToString("mm"))
                Case Else : text.Append("x"c)
            End Select
        Next
        File.WriteAllText(Record, text.ToString)
    End Sub

    <Fact>
    Public Sub TheTrialIsRecordedOnceCountsDownAndExpires()
        Run(Sub()
                FirstStart()
                Assert.True(File.Exists(Record))
                File.Delete(Record)
                ' With no record getDate gives -2, and setDate then writes a new record worth 30
                ' days.
                Assert.Equal(-2S, Key.getDate())
                Key.setDate()
                Assert.Equal(30S, Key.getDate())
                Started(Now.AddDays(-10))
                ' setDate leaves an existing record alone, so a start ten days back gives 20.
                Key.setDate()
                Assert.Equal(20S, Key.getDate())
                ' A start in the future and an unreadable record both give -1.
                Started(Now.AddDays(2))
                Assert.Equal(-1S, Key.getDate())
                File.WriteAllText(Record, "unreadable")
                Assert.Equal(-1S, Key.getDate())
                ' Past 30 days Form1 loses full function: Save All is disabled when the menu
                ' opens, and Help shows 0 days.
                Started(Now.AddDays(-31))
                Start()
                Assert.Equal(-1, Main.daysRemain)
                Assert.False(Main.fullFunction)
                Calls(Main.ContextMenuStrip1, "OnOpening", New ComponentModel.CancelEventArgs)
                Assert.False(Main._SaveAll.Enabled)
                Forms.Help.Show()
                Assert.Equal("0", Forms.Help.Label23.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OnlyAKeyMadeFromTheOrganisationNameIsValid()
        ' A 20-character key not made from the name fails, as does a 19-character key and any key
        ' with an empty organisation name.
        Settings.orgName = "Sample School"
        Settings.keyNum = "0123456789abcdef0123"
        Assert.False(Key.CheckKey())
        Settings.keyNum = "0123456789abcdef012"
        Assert.False(Key.CheckKey())
        Settings.orgName = ""
        Settings.keyNum = "0123456789abcdef0123"
        Assert.False(Key.CheckKey())
        ' This test runs on the test thread outside Run, so it resets the settings itself for the
        ' tests that follow.
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub CountImagesMatchesExtensionsAndOpensASingleFolder()
        Dim folder As String = Path.Combine(Home, "count")
        ClipboardTests.Picture(folder, "one.PNG", Color.Red, Imaging.ImageFormat.Png)
        ClipboardTests.Picture(folder, "two.jpg", Color.Red, Imaging.ImageFormat.Jpeg)
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "")
        Run(Sub()
                Dim files As New StringCollection
                ' Extensions match in any letter case; five of these seven names count, with d.txt
                ' among those left out.
                files.AddRange({"a.JPG", "b.jpeg", "c.gif", "d.txt", "e.tif", "f.png", "g.bmp"})
                Assert.Equal(5, Main.countImages(files))
                Dim copied As New StringCollection
                copied.Add(folder)
                ' A folder copied alone is opened in place: the list grows from one entry to four,
                ' while only its two pictures count.
                Assert.Equal(2, Main.countImages(copied))
                Assert.Equal(4, copied.Count)
                copied = New StringCollection
                copied.AddRange({folder, "h.png"})
                ' When another entry is copied with it, the folder is not opened and only h.png
                ' counts.
                Assert.Equal(1, Main.countImages(copied))
            End Sub)
    End Sub

    <Fact>
    Public Sub ParseIntReadsTheDigitsOfAThumbnailName()
        Run(Sub()
                ' parseInt reads the digits in a thumbnail's name and gives 0 when there are none.
                Assert.Equal(12, Calls(Main, "parseInt", "pan12"))
                Assert.Equal(0, Calls(Main, "parseInt", "bord0"))
                Assert.Equal(0, Calls(Main, "parseInt", "pan"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeSlideStopsAtTheEndUnlessItRepeats()
        Run(Sub()
                Dim shown() As String = CollectionTests.Collect(3)
                ' With repeat off, stepping forward ends on the last picture with the timer
                ' stopped.
                Settings.ssRepeat = False
                Main.slideShowTime.Start()
                Calls(Main, "changeSlide", True)
                Assert.False(Main.slideShowTime.Enabled)
                Assert.Equal(shown(2), Field(Main, "curThumb"))
                Settings.ssRepeat = True
                ' With repeat on, the step wraps from the last picture to the first.
                Calls(Main, "changeSlide", True)
                Assert.Equal(shown(0), Field(Main, "curThumb"))
                ' A curThumb that is no longer in the collection makes the forward step begin at
                ' the first picture.
                Field(Main, "curThumb") = "deleted"
                Calls(Main, "changeSlide", True)
                Assert.Equal(shown(0), Field(Main, "curThumb"))
            End Sub)
    End Sub
End Class
