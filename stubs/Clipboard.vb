' Stand-in for the Windows clipboard's picture and file formats, which Mono's X11 clipboard does
' not carry between programs. The build compiles it only where it does not run on Windows, so
' that Form1's Clipboard calls come here. It reads the X CLIPBOARD selection through xclip.
Imports System.Collections.Specialized
Imports System.IO

Public Class Clipboard

    Private Shared Function read(ByVal target As String) As Byte()
        Dim start As New ProcessStartInfo("xclip", "-selection clipboard -o -t " & target)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        Using xclip As Process = Process.Start(start)
            Dim data As New MemoryStream
            xclip.StandardOutput.BaseStream.CopyTo(data)
            xclip.WaitForExit()
            Return data.ToArray
        End Using
    End Function

    Private Shared Function lines(ByVal target As String) As String()
        Return Text.Encoding.UTF8.GetString(read(target)).Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>image/png where it is offered, else the first other image/* target, else Nothing.</summary>
    Private Shared Function imageTarget() As String
        Dim targets As String() = lines("TARGETS")
        If Array.IndexOf(targets, "image/png") >= 0 Then Return "image/png"
        Return Array.Find(targets, Function(target) target.StartsWith("image/"))
    End Function

    Public Shared Function ContainsImage() As Boolean
        Return imageTarget() IsNot Nothing
    End Function

    ''' <summary>The picture on the clipboard, or Nothing where there is none that can be read.</summary>
    Public Shared Function GetImage() As Image
        Dim target As String = imageTarget()
        If target Is Nothing Then Return Nothing
        Try
            Return Image.FromStream(New MemoryStream(read(target)))
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function

    Public Shared Function ContainsFileDropList() As Boolean
        Return Array.IndexOf(lines("TARGETS"), "text/uri-list") >= 0
    End Function

    ''' <summary>The file:// addresses of text/uri-list as local paths.</summary>
    Public Shared Function GetFileDropList() As StringCollection
        Dim files As New StringCollection
        For Each address As String In lines("text/uri-list")
            If address.StartsWith("file://") Then files.Add(New Uri(address).LocalPath)
        Next
        Return files
    End Function
End Class
