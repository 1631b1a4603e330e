Imports System.IO
Imports The_Big_Picture

''' <summary>Copying a picture, files or a folder in another X program, through xclip, reaches Form1.</summary>
Public Class ClipboardTests

    ''' <summary>
    ''' Each picture is a 120 by 90 bitmap filled with one colour and saved in the given format; the
    ''' folder is created first and the full path is returned.
    ''' </summary>
    Friend Shared Function Picture(ByVal folder As String, ByVal name As String, ByVal colour As Color, ByVal format As Imaging.ImageFormat) As String
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Using bitmap As New Bitmap(120, 90)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.Clear(colour)
            End Using
            bitmap.Save(file, format)
        End Using
        Return file
    End Function

    ''' <summary>Copies the file's content to the X clipboard as type, as another program would.</summary>
    Friend Shared Sub Copy(ByVal type As String, ByVal file As String)
        ' The path is quoted so that a folder with spaces still reaches xclip as one argument.
        Process.Start("xclip", "-selection clipboard -t " & type & " -i """ & file & """").WaitForExit()
    End Sub

    Friend Shared Sub CopyFiles(ByVal ParamArray files() As String)
        Dim list As String = Path.Combine(Home, "copied.txt")
        IO.File.WriteAllLines(list, files.Select(Function(f) New Uri(f).AbsoluteUri))
        Copy("text/uri-list", list)
    End Sub

    ''' <summary>Starts the program and lets it go to the back, as it does before anything is copied.</summary>
    Friend Shared Sub StartWaiting()
        FirstStart()
        ' Copies start only once RemindWait has stopped, so none arrive during the start-up wait.
        WaitFor(Function() Not Main.RemindWait.Enabled)
    End Sub

    ''' <summary>
    ''' Holds the title of the last answered message box; Nothing means none has opened since
    ''' AnswerMessage.
    ''' </summary>
    Private Shared message As String

    ''' <summary>Answers the next message box with OK and keeps its title in message.</summary>
    Private Shared Sub AnswerMessage()
        ' Cleared first so that a WaitFor on message sees only a box opened after this call.
        message = Nothing
        Answer(Sub(dialog)
                   message = dialog.Text
                   dialog.DialogResult = DialogResult.OK
               End Sub)
    End Sub

    <Fact>
    Public Sub ACopiedPictureIsShownOnceAndAnUnreadableOneGivesAMessage()
        Dim folder As String = Path.Combine(Home, "copy")
        Run(Sub()
                StartWaiting()
                Dim a As String = Picture(folder, "a.png", Color.Red, Imaging.ImageFormat.Png)
                Copy("image/png", a)
                ' Form1 both stores the picture in ImageList1 and shows it.
                WaitFor(Function() Main.ImageList1.Images.Count = 1 And Main.PictureBox1.Image IsNot Nothing)
                ' Copying the same file again adds nothing; this is checked after a 1.5 second
                ' pause because there is no change to wait for.
                Copy("image/png", a)
                Pause(1500)
                Assert.Equal(1, Main.ImageList1.Images.Count)
                Copy("image/png", Picture(folder, "b.png", Color.Blue, Imaging.ImageFormat.Png))
                WaitFor(Function() Main.ImageList1.Images.Count = 2)
                AnswerMessage()
                IO.File.WriteAllText(Path.Combine(folder, "broken.png"), "not a picture")
                Copy("image/png", Path.Combine(folder, "broken.png"))
                WaitFor(Function() message IsNot Nothing)
                Assert.Equal(2, Main.ImageList1.Images.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopiedFilesAndAFolderLoadTheirPicturesOnly()
        Dim folder As String = Path.Combine(Home, "files")
        Dim pictures As String = Path.Combine(Home, "folder")
        Run(Sub()
                StartWaiting()
                Dim text As String = Path.Combine(folder, "zz.txt")
                Directory.CreateDirectory(folder)
                IO.File.WriteAllText(text, "not a picture")
                ' The list holds three pictures in three formats and one text file, and only the
                ' pictures load.
                Dim files() As String = {Picture(folder, "a.png", Color.Red, Imaging.ImageFormat.Png),
                                         Picture(folder, "b.jpg", Color.Green, Imaging.ImageFormat.Jpeg),
                                         Picture(folder, "c.bmp", Color.Blue, Imaging.ImageFormat.Bmp), text}
                CopyFiles(files)
                WaitFor(Function() Main.ImageList1.Images.Count = 3 And Main.PictureBox1.Image IsNot Nothing)
                ' The progress bar ends at the number of pictures counted, three, and its form is
                ' hidden afterwards.
                Assert.Equal(3, Forms.progress.ProgressBar1.Value)
                Assert.False(Forms.progress.Visible)
                CopyFiles(files)
                Pause(1500)
                Assert.Equal(3, Main.ImageList1.Images.Count)
                Picture(pictures, "d.gif", Color.Yellow, Imaging.ImageFormat.Gif)
                Picture(pictures, "e.tif", Color.White, Imaging.ImageFormat.Tiff)
                ' Copying a folder alone loads the pictures inside it, here the gif and the tif.
                CopyFiles(pictures)
                WaitFor(Function() Main.ImageList1.Images.Count = 5)
                AnswerMessage()
                IO.File.WriteAllText(Path.Combine(folder, "broken.png"), "not a picture")
                ' The broken file brings a message box titled with the program's name, yet the
                ' good picture copied with it still loads.
                CopyFiles(Path.Combine(folder, "broken.png"), Picture(folder, "f.png", Color.Black, Imaging.ImageFormat.Png))
                WaitFor(Function() Main.ImageList1.Images.Count = 6 And Not Forms.progress.Visible)
                Assert.Equal("The Big Picture", message)
            End Sub)
    End Sub
End Class
