' Watches the Windows clipboard as a clipboard viewer and shows each newly copied picture, or each
' picture file in a copied file list, scaled to fit the primary screen. WndProc handles
' WM_DRAWCLIPBOARD and skips repeats, using a SHA-256 hash for images and a comparison of sorted
' lists for file lists. It hands new pictures to displaySaveImage, which writes a scaled JPEG temp
' file and adds a 160x120 thumbnail to ImageList1, keyed by that file's path. The ImageList key
' list is the shared record: the strip, display, slideshow, reordering, saving and cleanup all
' index into it, and curThumb holds the key on display. Thumbnail panels are rebuilt by
' createThumbs after each change and map back to their index through the digits in their names,
' and the form leaves the viewer chain with ChangeClipboardChain when it closes.
Imports System.Runtime.InteropServices
Imports System.Collections.Specialized
Imports System.Text.RegularExpressions
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Imaging
Imports System.Security.Cryptography

Public Class Form1

    ''' <summary>
    ''' Windows message sent along the clipboard viewer chain when the clipboard contents change;
    ''' WndProc handles it, then forwards it.
    ''' </summary>
    Const WM_DRAWCLIPBOARD As Integer = &H308
    ''' <summary>
    ''' Sent when a window leaves the viewer chain; wParam is the leaving window and lParam the one
    ''' after it.
    ''' </summary>
    Const WM_CHANGECBCHAIN As Integer = &H30D
    ''' <summary>
    ''' Next window in the clipboard viewer chain, as returned by SetClipboardViewer; both clipboard
    ''' messages are forwarded to it, and WndProc replaces it when that window leaves the chain.
    ''' </summary>
    Private mNextClipBoardViewerHWnd As IntPtr


    Private prodName As String
    Private hasImage As Boolean
    ''' <summary>
    ''' Bounds of the primary screen, read once at load; displaySaveImage scales every stored
    ''' picture to fit inside it.
    ''' </summary>
    Private propXY As Rectangle
    ''' <summary>
    ''' File list from the latest clipboard change; countImages may append a folder's files to it,
    ''' and LoadDelay_Tick reads it later.
    ''' </summary>
    Private tempList As StringCollection
    ''' <summary>
    ''' Sorted file list last loaded, compared with each new one so a repeated copy is ignored;
    ''' cleared when an image loads so the same list counts as new again.
    ''' </summary>
    Private remFDL As StringCollection
    ''' <summary>
    ''' SHA-256 hex of the last copied image; emptied when a file list loads so copying that image
    ''' again shows it again.
    ''' </summary>
    Private remImg As String
    ''' <summary>
    ''' ImageList key (temp file path) of the picture on display; the slideshow and the highlight
    ''' find their position from it.
    ''' </summary>
    Private curThumb As String
    Private thumbSize As Size
    ''' <summary>
    ''' True when Key.CheckKey() succeeds or daysRemain is above zero; the save prompt and the save
    ''' menu items depend on it.
    ''' </summary>
    Friend fullFunction As Boolean
    Friend daysRemain As Integer
    Friend saveDialogFileNum As String
    ''' <summary>
    ''' +20 or -20 pixels per scrollT tick; scrollPos is the Left value the next tick applies.
    ''' </summary>
    Private scrollDir As Integer
    Private scrollPos As Integer
    ''' <summary>
    ''' True between MouseDown and MouseUp on vertAdj, so only a drag resizes the thumbnail row.
    ''' </summary>
    Private vertDown As Boolean


    Declare Auto Function SetClipboardViewer Lib "user32" (ByVal HWnd As IntPtr) As IntPtr
    Declare Auto Function ChangeClipboardChain Lib "user32" (ByVal HWnd As IntPtr, ByVal HWndNext As IntPtr) As Boolean
    Declare Auto Function SendMessage Lib "user32" _
       (ByVal HWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Long
    Declare Auto Function SetWindowPos Lib "user32" (ByVal HWnd As IntPtr, ByVal HWndInsertAfter As IntPtr, _
       ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal Flags As Integer) As Boolean

    ''' <summary>
    ''' Lowers the window below all others where it stands (HWND_BOTTOM with SWP_NOSIZE, SWP_NOMOVE
    ''' and SWP_NOACTIVATE), as Windows' SendToBack does; Mono's leaves a top-level window in front.
    ''' </summary>
    Private Shadows Sub SendToBack()
        SetWindowPos(Me.Handle, New IntPtr(1), 0, 0, 0, 0, &H13)
    End Sub

    ''' <summary>
    ''' Thumbnails are 160x120 (4:3). Registering with SetClipboardViewer makes WndProc receive
    ''' WM_DRAWCLIPBOARD from here on, and the handle it returns is needed for forwarding and for
    ''' leaving the chain on close.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prodName = Me.Text
        remFDL = New StringCollection
        propXY = Screen.PrimaryScreen.Bounds
        thumbSize = New Size(160, 120)
        ImageList1.ImageSize = thumbSize
        Key.setDate()
        daysRemain = Key.getDate()
        fullFunction = Key.CheckKey() Or daysRemain > 0
        mNextClipBoardViewerHWnd = SetClipboardViewer(Me.Handle)
        setBorderStyle()
        ' Row 2 of TableLayoutPanel1 holds the thumbnail strip; its height is restored from the
        ' last vertAdj drag.
        Me.TableLayoutPanel1.RowStyles(2).Height = My.Settings.thumbRowHeight
        RemindWait.Start()
        If My.Settings.ShowSplash Or Not My.Settings.EULAokay Then Help.Visible = True
    End Sub
    Friend Sub setBorderStyle()
        If My.Settings.showBorder Then
            'normal window
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Else
            'no border
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
    ''' <summary>
    ''' One-shot: stops itself, sends the window behind others and empties PictureBox1, setting Zoom
    ''' so later pictures scale to fit the box.
    ''' </summary>
    Private Sub RemindWait_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemindWait.Tick
        RemindWait.Stop()
        Me.SendToBack()
        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub
    Friend Sub closeAll()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both clipboard messages are forwarded with SendMessage so viewers later in the chain still
    ''' hear of changes; MyBase.WndProc then runs for every message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim temp As String

        Select Case m.Msg
            Case WM_DRAWCLIPBOARD
                Try
                    If Clipboard.ContainsImage Then
                        'See if image new or dupe
                        temp = createHash(Clipboard.GetImage)
                        ' createHash returns "-1" only when the image cannot be encoded as JPEG.
                        If temp = "-1" Then
                            'an error occurred
                            MsgBox("The copied image is not recognised or is too large to display." + vbCrLf + "Please find an alternative image.", MsgBoxStyle.Information, "The Big Picture")
                        ElseIf Not remImg = temp Then
                            ' A new picture stops any slideshow and clears remFDL, so copying the
                            ' previous file list again loads it.
                            slideShowTime.Stop()
                            remImg = temp
                            remFDL.Clear()
                            ' display is True, so the strip is rebuilt and this picture shown at
                            ' once.
                            displaySaveImage(Clipboard.GetImage, True)
                        End If
                    ElseIf Clipboard.ContainsFileDropList Then
                        tempList = Clipboard.GetFileDropList
                        'ensure list is in alphabetical order
                        ArrayList.Adapter(tempList).Sort()
                        ' VB's And evaluates both sides, so countImages runs even when the list
                        ' matches remFDL, and for a lone folder it appends that folder's files to
                        ' tempList. Example: copying the same two paths twice makes compare return
                        ' True, and nothing loads.
                        If Not compare(tempList, remFDL) And countImages(tempList) > 0 Then
                            slideShowTime.Stop()
                            remImg = ""
                            ' remFDL is read fresh from the clipboard, so it holds the entries as
                            ' copied, without the folder files countImages appended to tempList.
                            remFDL = Clipboard.GetFileDropList
                            ArrayList.Adapter(remFDL).Sort()
                            If My.Settings.fullScreen Then Me.WindowState = FormWindowState.Maximized
                            Me.BringToFront()
                            ' Setting TopMost and then clearing it raises the form above other
                            ' windows without leaving it always on top.
                            Me.TopMost = True
                            Me.TopMost = False
                            progress.Visible = True
                            progress.ProgressBar1.Value = 0
                            ' Loading runs later in LoadDelay_Tick, so WndProc returns and
                            ' forwards the message before any file is read.
                            LoadDelay.Start()
                        End If
                    End If
                Catch ex As Exception
                    ' Any error hides the progress form so it is not left showing.
                    If progress.Visible Then
                        progress.Visible = False
                    End If
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, prodName)
                End Try
                ' pass the window message to next in chain.
                SendMessage(mNextClipBoardViewerHWnd, m.Msg, m.WParam, m.LParam)

            Case WM_CHANGECBCHAIN
                ' When the next viewer is the one leaving, lParam names the window after it, which
                ' becomes the forwarding target; otherwise the message goes on down the chain.
                If m.WParam = mNextClipBoardViewerHWnd Then
                    ' clipboard viewer chain changed, need to fix it.
                    mNextClipBoardViewerHWnd = m.LParam
                Else
                    ' pass the window message to next in chain.
                    SendMessage(mNextClipBoardViewerHWnd, m.Msg, m.WParam, m.LParam)
                End If

        End Select
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Encodes the image as JPEG into memory and returns the SHA-256 of that buffer as 64 lowercase
    ''' hex characters, two per byte. Returns "-1" when the encoding throws, which WndProc reports
    ''' to the user.
    ''' </summary>
    Private Function createHash(ByVal imageH As Image) As String
        Dim memstream As New System.IO.MemoryStream()
        Try
            imageH.Save(memstream, System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
            Return "-1"
        End Try

        Dim buffer As Byte() = memstream.GetBuffer
        Dim hashManaged As New SHA256Managed()
        Dim hash() As Byte = hashManaged.ComputeHash(buffer)

        Dim hashStr As String = ""
        For Each b As Byte In hash
            hashStr += b.ToString("x2")
        Next
        memstream.Dispose()
        Return hashStr
    End Function
    ''' <summary>
    ''' Counts entries whose lowercased extension contains jpg, gif, tif, png or bmp. A single
    ''' folder is expanded first, and its files are appended to the caller's list, so the list
    ''' grows. Example: ".JPG" becomes ".jpg" and counts; ".tiff" counts because the pattern is an
    ''' unanchored substring match; ".jpeg" does not count.
    ''' </summary>
    Friend Function countImages(ByVal dropList As StringCollection)
        'determines the number of images in the clipboard
        Dim imageCount As Integer = 0
        If Directory.Exists(dropList.Item(0)) And dropList.Count = 1 Then
            Dim di As New IO.DirectoryInfo(dropList.Item(0))
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                dropList.Add(fi.FullName)
            Next
        End If
        Dim ext As New Regex("jpg|gif|tif|png|bmp")
        For imageDetail = 0 To dropList.Count - 1
            If ext.IsMatch(Path.GetExtension(dropList.Item(imageDetail)).ToLower) Then
                imageCount += 1
            End If
        Next
        Return imageCount
    End Function

    ''' <summary>
    ''' True only when both lists have the same length and equal strings at each position, so
    ''' callers sort both first; a difference in order alone makes them differ.
    ''' </summary>
    Private Function compare(ByRef list1 As StringCollection, ByRef list2 As StringCollection)
        If list1.Count = list2.Count Then
            For listPos = 0 To list1.Count - 1
                If Not list1(listPos) = list2(listPos) Then
                    Return False
                End If
            Next
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' One-shot: stops first so the load runs once per clipboard change, using tempList as WndProc
    ''' and countImages left it.
    ''' </summary>
    Private Sub LoadDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadDelay.Tick
        LoadDelay.Stop()
        getImages(tempList)
    End Sub
    ''' <summary>
    ''' Loads each image file in the list through displaySaveImage. ProgressBar1 moves one step per
    ''' entry, image or not, then the progress form is hidden and the strip rebuilt. Example: three
    ''' entries including one text file give Maximum 2 and values 0, 1, 2.
    ''' </summary>
    Private Sub getImages(ByVal dropList As System.Collections.Specialized.StringCollection)
        ' A lone folder is expanded into its files, appended after the folder entry. When
        ' countImages has already done this to the same list, Count is above one and nothing is
        ' added again.
        If Directory.Exists(dropList.Item(0)) And dropList.Count = 1 Then
            Dim di As New IO.DirectoryInfo(dropList.Item(0))
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                dropList.Add(fi.FullName)
            Next
        End If
        Dim ext As New Regex("jpg|gif|tif|png|bmp")
        progress.ProgressBar1.Maximum = dropList.Count - 1
        Dim pValue As Integer = 0
        For imageDetail = 0 To dropList.Count - 1
            If ext.IsMatch(Path.GetExtension(dropList.Item(imageDetail)).ToLower) Then
                ' Only the last picture in the list passes True, so the strip is rebuilt and a
                ' picture shown once rather than once per file. A file that cannot be read gives a
                ' message, and the files after it still load.
                Try
                    If Not dropList.Cast(Of String).Skip(imageDetail + 1).Any(Function(f) ext.IsMatch(Path.GetExtension(f).ToLower)) Then
                        displaySaveImage(Image.FromFile(dropList.Item(imageDetail)), True)
                    Else
                        displaySaveImage(Image.FromFile(dropList.Item(imageDetail)), False)
                    End If
                Catch ex As Exception
                    MsgBox(dropList.Item(imageDetail) + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, prodName)
                End Try
            End If
            progress.ProgressBar1.Value = pValue
            pValue += 1
        Next
        progress.Visible = False
        createThumbs()
    End Sub
    ''' <summary>
    ''' Scales the picture to fit propXY, keeping its aspect ratio and going up or down in size,
    ''' saves it as a JPEG temp file, and adds a 160x120 thumbnail keyed by the file path. Example:
    ''' a 1920x1080 screen and an 800x600 image give ratios 2.4 and 1.8, so the copy is 1440x1080.
    ''' </summary>
    Private Sub displaySaveImage(ByVal img As Image, ByVal display As Boolean)
        Try
            Dim ratioIW As Decimal = propXY.Width / img.Width
            Dim ratioIH As Decimal = propXY.Height / img.Height
            Dim newRatio As Decimal = Math.Min(ratioIW, ratioIH)
            Dim bmp As Image = New Bitmap(img, CInt(img.Width * newRatio), CInt(img.Height * newRatio))
            ' The copied picture is released once scaled, so a copied file is not kept open.
            img.Dispose()
            ' GetTempFileName reserves the name with an empty .tmp file, which is deleted with the
            ' stored .Jpeg copy.
            Dim targetPath As String = Path.GetTempFileName
            ' Cleanup finds the .tmp file again by changing this path's extension back, both in
            ' FormClosing and in the delete menu item.
            targetPath = Path.ChangeExtension(targetPath, ".Jpeg")
            bmp.Save(targetPath, Imaging.ImageFormat.Jpeg)

            Dim imgThumb As Image = New Bitmap(thumbSize.Width, thumbSize.Height)
            Dim g As Graphics = Graphics.FromImage(imgThumb)
            ' The black fill shows as bars wherever the picture's shape differs from 4:3.
            g.FillRectangle(Brushes.Black, 0, 0, thumbSize.Width, thumbSize.Height)

            'first, resize the image so that it is not larger than the thumb size
            ratioIW = thumbSize.Width / bmp.Width
            ratioIH = thumbSize.Height / bmp.Height
            newRatio = Math.Min(ratioIW, ratioIH)
            'then, centre the image in the available area
            Dim xPos As Integer = (thumbSize.Width - bmp.Width * newRatio) / 2
            Dim yPos As Integer = (thumbSize.Height - bmp.Height * newRatio) / 2
            g.DrawImage(bmp, xPos, yPos, bmp.Width * newRatio, bmp.Height * newRatio)

            ' The key is the temp file path: display, saving, deletion and cleanup all read it
            ' back from Images.Keys.
            ImageList1.Images.Add(targetPath, imgThumb)

            g.Dispose()
            ' Marks pictures as unsaved so closing asks to save them.
            hasImage = True
            If display Then
                createThumbs()
                ' The new entry is the last in the list, so its key is at Count - 1.
                positionWin(ImageList1.Images.Keys(ImageList1.Images.Count - 1))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "The Big Picture")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the picture stored at the given temp path and records it as curThumb for highlighting
    ''' and the slideshow. It also raises the form, maximised when fullScreen is set.
    ''' </summary>
    Friend Sub positionWin(ByVal img As String)
        ' Releases the picture shown before, which Image.FromFile keeps open.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Image.FromFile(img)
        curThumb = img
        highlightThumb()
        If My.Settings.fullScreen Then Me.WindowState = FormWindowState.Maximized
        Me.BringToFront()
        Me.TopMost = True
        Me.TopMost = False
    End Sub
    Private Sub _SaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _SaveAll.Click
        saveAll()
    End Sub
    ''' <summary>
    ''' Copies every stored JPEG into a chosen folder under three-digit names. If the folder already
    ''' holds image files, SaveOptions decides: Yes overwrites starting from 001.jpg, OK keeps
    ''' existing files and numbers past them, and Cancel stops; any other result saves as OK does.
    ''' </summary>
    Private Sub saveAll()
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not Directory.Exists(FolderBrowserDialog1.SelectedPath) Then
                MsgBox("The selected folder does not appear to exist. Please try saving again.", MsgBoxStyle.Information, "The Big Picture")
                Exit Sub
            End If
            Dim numFiles As Integer = 0
            Dim ext As New Regex("jpg|gif|tif|png|bmp")
            Dim di As New IO.DirectoryInfo(FolderBrowserDialog1.SelectedPath)
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                If ext.IsMatch(fi.Extension.ToLower) Then
                    numFiles += 1
                End If
            Next
            Dim overWrite As Boolean = False
            If numFiles > 0 Then
                ' Passes the count to SaveOptions through this String field, converting it on
                ' assignment.
                Me.saveDialogFileNum = numFiles
                Dim saveChoice As DialogResult = SaveOptions.ShowDialog
                If saveChoice = Windows.Forms.DialogResult.Yes Then
                    'overwrite files requested
                    overWrite = True
                ElseIf saveChoice = Windows.Forms.DialogResult.OK Then
                    'save with new name
                ElseIf saveChoice = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            Dim fileNum As Integer = 1
            progress.ProgressBar1.Maximum = Me.ImageList1.Images.Count - 1
            Dim pValue As Integer = 0
            progress.Visible = True

            For imageNum = 0 To Me.ImageList1.Images.Count - 1

                ' Without overwrite, numbering skips names already in use. Example: with 001.jpg
                ' and 002.jpg present, the pictures become 003.jpg and 004.jpg. The "000" format
                ' still works past 999, giving 1000.jpg.
                While Not overWrite And File.Exists(My.Computer.FileSystem.CombinePath(FolderBrowserDialog1.SelectedPath, fileNum.ToString("000") & ".jpg"))
                    fileNum += 1
                End While
                My.Computer.FileSystem.CopyFile(ImageList1.Images.Keys.Item(imageNum), My.Computer.FileSystem.CombinePath(FolderBrowserDialog1.SelectedPath, fileNum.ToString("000") & ".jpg"), overWrite)
                fileNum += 1
                progress.ProgressBar1.Value = pValue
                pValue += 1

            Next
            ' Clears the unsaved flag so closing no longer asks.
            Me.hasImage = False
            progress.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Offers to save when pictures are unsaved and fullFunction is set, then deletes every temp
    ''' file and leaves the clipboard viewer chain.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'do shutdown tests
        If hasImage And fullFunction Then
            Dim response As MsgBoxResult
            response = MsgBox("Do you want to save your images?", MsgBoxStyle.YesNoCancel)
            ' Cancel keeps the form open; No goes straight to cleanup.
            If response = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf response = MsgBoxResult.Yes Then
                saveAll()
            End If
        End If
        ' The picture on display is released first, so its temp file can be deleted. A temp file
        ' that cannot be deleted is skipped so the rest are still removed.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        For imgNum = 0 To ImageList1.Images.Count - 1
            Try
                File.Delete(ImageList1.Images.Keys(imgNum))
                File.Delete(Path.ChangeExtension(ImageList1.Images.Keys(imgNum), ".tmp"))
            Catch

            End Try
        Next
        ' Takes the form out of the viewer chain, linking it past to mNextClipBoardViewerHWnd; a
        ' cancelled close returns above and stays in the chain.
        ChangeClipboardChain(Me.Handle, mNextClipBoardViewerHWnd)
    End Sub


    ''' <summary>
    ''' A double-click restores a maximised window and lowers it behind others.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.SendToBack()
    End Sub


    Private Sub _Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Close.Click
        Me.Close()
    End Sub

    Private Sub _Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Help.Click
        Help.Visible = True
    End Sub

    Private Sub _movetoback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _movetoback.Click
        Me.WindowState = FormWindowState.Normal
        Me.SendToBack()
    End Sub

    Private Sub _slideshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _slideshow.Click
        ' Uses the index of the picture on display; IndexOf gives -1 when curThumb is not a key.
        slideshow(ImageList1.Images.Keys.IndexOf(curThumb))
    End Sub
    ''' <summary>
    ''' Rebuilds the strip from ImageList1. Each entry gets a black border panel named bord plus its
    ''' index, holding a thumbnail panel named pan plus its index, 2 pixels smaller so a 1-pixel
    ''' border shows. Example: a 100-pixel row gives trHeight 94 and trWidth 125 (94 x 160/120),
    ''' inside a 127x96 border.
    ''' </summary>
    Private Sub createThumbs()
        ' The old panels are disposed, which frees their window handles; Clear only removes them.
        For Each old As Control In Me.FlowLayoutPanel1.Controls.Cast(Of Control).ToArray
            old.Dispose()
        Next
        Me.FlowLayoutPanel1.Controls.Clear()
        Dim trHeight As Integer = CInt(Me.TableLayoutPanel1.RowStyles(2).Height - 6)
        Dim trWidth As Integer
        Dim ratioIWH As Decimal = thumbSize.Width / thumbSize.Height
        trWidth = CInt(trHeight * ratioIWH)
        For Counter = 0 To ImageList1.Images.Count - 1
            Dim b As New System.Windows.Forms.Panel
            b.Width = trWidth + 2
            b.Height = trHeight + 2
            b.BackColor = Color.Black
            b.Name = "bord" & Counter
            Dim t As New System.Windows.Forms.Panel
            t.Width = trWidth
            t.Height = trHeight
            t.BackgroundImage = ImageList1.Images.Item(Counter)
            t.BackgroundImageLayout = ImageLayout.Zoom
            t.Name = "pan" & Counter
            t.ContextMenuStrip = Me.ContextMenuStrip2
            ' Clicks and the context menu read the index back from the panel name through
            ' parseInt.
            AddHandler t.Click, AddressOf thumbClick
            b.Controls.Add(t)
            b.Controls(0).Left = 1
            b.Controls(0).Top = 1
            Me.FlowLayoutPanel1.Controls.Add(b)
        Next
    End Sub
    ''' <summary>
    ''' sender is a thumbnail panel named pan plus its index.
    ''' </summary>
    Private Sub thumbClick(ByVal sender As Object, ByVal e As System.EventArgs)
        positionWin(ImageList1.Images.Keys(parseInt(sender.name)))
    End Sub
    ''' <summary>
    ''' Resets every border to black, then whitens the one at curThumb's index; FlowLayoutPanel1
    ''' holds the border panels in ImageList1 order, so the indexes match.
    ''' </summary>
    Private Sub highlightThumb()
        For Counter = 0 To FlowLayoutPanel1.Controls.Count - 1
            FlowLayoutPanel1.Controls(Counter).BackColor = Color.Black
        Next
        Dim figPos As Integer = ImageList1.Images.Keys.IndexOf(curThumb)
        If figPos > -1 Then
            FlowLayoutPanel1.Controls(figPos).BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Builds a number from the decimal digits in str, reading right to left and skipping other
    ''' characters. Example: "pan12" gives 2, then 1 x 10, so 12; a name with no digits returns 0.
    ''' </summary>
    Private Function parseInt(ByVal str As String) As Integer
        Dim val As Integer
        Dim multiplier As Integer = 1
        For Counter = str.Length - 1 To 0 Step -1
            val = Asc(str.Substring(Counter, 1)) - 48
            If val >= 0 And val < 10 Then
                parseInt += val * multiplier
                multiplier = multiplier * 10
            End If
        Next
    End Function

    ''' <summary>
    ''' Slideshow and Save All are enabled only when there is at least one picture, and Save All
    ''' also needs fullFunction.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim isEnabled As Boolean = False
        If ImageList1.Images.Count > 0 Then
            isEnabled = True
        End If
        ContextMenuStrip1.Items.Item("_slideshow").Enabled = isEnabled
        ContextMenuStrip1.Items.Item("_SaveAll").Enabled = isEnabled
        If Not fullFunction Then
            ContextMenuStrip1.Items.Item("_SaveAll").Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' SourceControl is the thumbnail panel that was right-clicked; moves past either end of the
    ''' list are disabled.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        Dim figPos As Integer = parseInt(sender.SourceControl.name)
        If figPos = 0 Then
            ContextMenuStrip2.Items.Item("move_left").Enabled = False
        Else
            ContextMenuStrip2.Items.Item("move_left").Enabled = True
        End If
        If figPos = Me.ImageList1.Images.Count - 1 Then
            ContextMenuStrip2.Items.Item("move_right").Enabled = False
        Else
            ContextMenuStrip2.Items.Item("move_right").Enabled = True
        End If
        ContextMenuStrip2.Items.Item("_save_all").Enabled = fullFunction


    End Sub
    ''' <summary>
    ''' Acts on the thumbnail the menu was opened on. Moves swap the entry's image and key with its
    ''' neighbour's and rebuild the strip; delete removes both temp files and the entry; the other
    ''' items go to positionWin, saveAll or slideshow.
    ''' </summary>
    Private Sub ContextMenuStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip2.ItemClicked
        Dim figPos As Integer
        Dim itemClicked As String = e.ClickedItem.Name
        figPos = parseInt(sender.SourceControl.name)
        ' Closes the menu before acting; figPos was already read from SourceControl.
        sender.close()
        With Me.ImageList1.Images
            Dim temp As String
            Dim swapImage As Image
            If itemClicked = "move_left" And figPos > 0 Then
                ' The neighbour's image and key are held, the neighbour's slot takes the clicked
                ' entry's image and key, and then the clicked slot takes the held pair.
                swapImage = .Item(figPos - 1)
                temp = .Keys.Item(figPos - 1)
                .SetKeyName(figPos - 1, "fill")
                .Item(figPos - 1) = .Item(figPos)
                .SetKeyName(figPos - 1, .Keys.Item(figPos))
                .Item(figPos) = swapImage
                .SetKeyName(figPos, temp)
                swapImage.Dispose()
                createThumbs()

            ElseIf itemClicked = "move_right" And figPos < (.Count - 1) Then
                swapImage = .Item(figPos + 1)
                temp = .Keys.Item(figPos + 1)
                .SetKeyName(figPos + 1, "fill")
                .Item(figPos + 1) = .Item(figPos)
                .SetKeyName(figPos + 1, .Keys.Item(figPos))
                .Item(figPos) = swapImage
                .SetKeyName(figPos, temp)
                swapImage.Dispose()
                createThumbs()

            ElseIf itemClicked = "_delete" And .Count > 0 Then
                ' The picture on display is released first so its file can be deleted, and delete
                ' errors are ignored so the entry is still removed. The display is emptied
                ' whichever thumbnail was deleted.
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                Try
                    My.Computer.FileSystem.DeleteFile(.Keys.Item(figPos))
                    File.Delete(Path.ChangeExtension(.Keys.Item(figPos), ".tmp"))
                Catch
                End Try
                .RemoveAt(figPos)
                createThumbs()
                PictureBox1.Image = Nothing

            ElseIf itemClicked = "_display" Then
                positionWin(.Keys.Item(figPos))

            ElseIf itemClicked = "_save_all" Then
                saveAll()

            ElseIf itemClicked = "_slide_show" Then
                positionWin(.Keys.Item(figPos))
                slideshow(figPos)

            End If
        End With
        ' curThumb's index may have moved or gone, so the highlight is redone against the current
        ' list.
        highlightThumb()
    End Sub

    ''' <summary>
    ''' Hovering the left arrow moves the strip right, +20 per tick, starting from its current Left.
    ''' </summary>
    Private Sub ScrollLeft_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollLeft.MouseEnter
        scrollDir = 20
        scrollPos = FlowLayoutPanel1.Left
        scrollT.Start()
    End Sub

    Private Sub scrollRight_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrollRight.MouseEnter
        scrollDir = -20
        scrollPos = FlowLayoutPanel1.Left
        scrollT.Start()
    End Sub
    ''' <summary>
    ''' Applies scrollPos, then steps it, while the value about to be applied is in range. Example:
    ''' with Panel1 600 wide and the strip 1000 wide, scrolling left sets Left 0, -20 and on to
    ''' -420, where 1000 - 420 = 580 still meets 600 - 20; the check at -440 then fails. Scrolling
    ''' right stops at Left 0.
    ''' </summary>
    Private Sub scrollT_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrollT.Tick
        If scrollDir < 0 And (FlowLayoutPanel1.Width + scrollPos) >= Panel1.Width - Math.Abs(scrollDir) Then
            FlowLayoutPanel1.Left = scrollPos
            scrollPos += scrollDir
        ElseIf scrollDir > 0 And scrollPos <= 0 Then
            FlowLayoutPanel1.Left = scrollPos
            scrollPos += scrollDir
        End If

    End Sub

    Private Sub ScrollLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollLeft.Click
        scrollT.Stop()
        FlowLayoutPanel1.Left = 0
    End Sub

    Private Sub scrollRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrollRight.Click
        scrollT.Stop()
        If FlowLayoutPanel1.Width + scrollPos >= Panel1.Width - Math.Abs(scrollDir) Then
            ' Jumps to the far end with the right edges aligned: -400 in the example above.
            FlowLayoutPanel1.Left = Panel1.Width - FlowLayoutPanel1.Width
        End If
    End Sub

    Private Sub Scroll_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollLeft.MouseLeave, scrollRight.MouseLeave
        scrollT.Stop()
    End Sub
    ''' <summary>
    ''' Shows SlideshowPref and, on OK, runs slideShowTime, which advances from curThumb. Unless
    ''' ssThumbnails is set, the thumbnail row shows while the dialog is open and is hidden (height
    ''' 0) while the show runs; Escape or the arrow keys restore it.
    ''' </summary>
    Private Sub slideshow(ByVal startpos As Integer)
        Me.slideShowTime.Stop()
        If Not My.Settings.ssThumbnails Then
            Me.TableLayoutPanel1.RowStyles(2).Height = My.Settings.thumbRowHeight
        End If
        If Not (SlideshowPref.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Exit Sub
        End If
        ' Takes the keyboard back from the closed dialog, which Mono does not do by itself, so the
        ' arrow keys and Esc reach Form1_KeyUp.
        Me.Focus()
        If Not My.Settings.ssThumbnails Then
            Me.TableLayoutPanel1.RowStyles(2).Height = 0
        End If
        ' ssTime is in seconds and Interval in milliseconds, so 5 gives 5000.
        slideShowTime.Interval = My.Settings.ssTime * 1000
        slideShowTime.Start()
    End Sub
    Private Sub slideShowTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles slideShowTime.Tick
        changeSlide(True)
    End Sub
    ''' <summary>
    ''' True steps forward and False steps back. Going back always wraps from the first picture to
    ''' the last; going forward wraps to the first only with ssRepeat, and otherwise stops the timer
    ''' at the end. When curThumb is not found, IndexOf gives -1, so forward shows the first picture
    ''' and back shows the last.
    ''' </summary>
    Private Sub changeSlide(ByVal direction As Boolean)
        Dim currentThumb As Integer = Me.ImageList1.Images.Keys.IndexOf(Me.curThumb)
        If Not direction Then
            'backwards
            If currentThumb > 0 Then
                positionWin(Me.ImageList1.Images.Keys(currentThumb - 1))
            Else
                positionWin(Me.ImageList1.Images.Keys(Me.ImageList1.Images.Count - 1))
            End If
        Else
            'forwards
            If currentThumb < Me.ImageList1.Images.Count - 1 Then
                positionWin(Me.ImageList1.Images.Keys(currentThumb + 1))
            ElseIf My.Settings.ssRepeat Then
                'repeat required
                positionWin(Me.ImageList1.Images.Keys(0))
            Else
                Me.slideShowTime.Stop()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape ends the slideshow and restores the thumbnail row. With ssArrow, an arrow stops the
    ''' timer for good, steps by hand and restores the row; without it, the timer restarts after the
    ''' step, so the next slide comes a full interval after the key press.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyData
            Case Keys.Escape
                slideShowTime.Stop()
                If Not My.Settings.ssThumbnails Then
                    Me.TableLayoutPanel1.RowStyles(2).Height = My.Settings.thumbRowHeight
                End If
            Case Keys.Right
                slideShowTime.Stop()
                If My.Settings.ssArrow And Not My.Settings.ssThumbnails Then
                    Me.TableLayoutPanel1.RowStyles(2).Height = My.Settings.thumbRowHeight
                End If
                changeSlide(True)
                If Not My.Settings.ssArrow Then slideShowTime.Start()

            Case Keys.Left
                slideShowTime.Stop()
                If My.Settings.ssArrow And Not My.Settings.ssThumbnails Then
                    Me.TableLayoutPanel1.RowStyles(2).Height = My.Settings.thumbRowHeight
                End If
                changeSlide(False)
                If Not My.Settings.ssArrow Then slideShowTime.Start()
        End Select
    End Sub

    Private Sub _options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _options.Click
        Options.ShowDialog()
    End Sub

    Private Sub vertAdj_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vertAdj.MouseDown
        vertDown = True
    End Sub

    ''' <summary>
    ''' e.Y is relative to vertAdj, so dragging above it (negative Y) grows the row. Example: a
    ''' height of 100 and e.Y of -10 give 110; the result is kept between 0 and 150.
    ''' </summary>
    Private Sub vertAdj_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vertAdj.MouseMove
        If vertDown Then
            Dim temp As Integer = Me.TableLayoutPanel1.RowStyles(2).Height
            Me.TableLayoutPanel1.RowStyles(2).Height = Math.Min(Math.Max(0, temp - e.Y), 150)

        End If
    End Sub

    ''' <summary>
    ''' Stores the final height for the next run and rebuilds the thumbnails at the new size.
    ''' </summary>
    Private Sub vertAdj_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vertAdj.MouseUp
        vertDown = False
        My.Settings.thumbRowHeight = Me.TableLayoutPanel1.RowStyles(2).Height
        createThumbs()
    End Sub
End Class
