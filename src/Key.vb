''' <summary>
''' Runs a trial period and a key check for the program. setDate writes a marker file once, under
''' the user's application data folder, with the first-run time hidden among random characters.
''' getDate reads that time back at fixed offsets and turns it into days left of the licDur-day
''' trial, so setDate must have run first or getDate reports -2. CheckKey derives a 20-character key
''' from the stored organisation name and compares it with the stored key number.
''' </summary>
Module Key
    ''' <summary>
    ''' Trial length in days; getDate counts down from it.
    ''' </summary>
    Friend licDur As Integer = 30
    Friend Sub setDate()
        Dim licPath As String = _
        Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" & _
        "6tfgssj78-s423331hg-lm392rstr" & ".ini"
        Try
            ' The file is written only when absent, so the first recorded time survives later
            ' runs.
            If Not IO.File.Exists(licPath) Then
                Dim tmpStr As String = ""
                Dim rnum As New Random
                ' Random characters (codes 32 to 254) fill every pass except five, which append
                ' date parts; the year lands at index 400, and the month at 603 because the
                ' 4-digit year and 199 more random characters come before it.
                For i As Integer = 0 To 1000
                    If i = 400 Then
                        tmpStr = tmpStr & Now.ToString("yyyy")
                    ElseIf i = 600 Then
                        tmpStr = tmpStr & Now.ToString("MM")
                    ElseIf i = 800 Then
                        tmpStr = tmpStr & Now.ToString("dd")
                    ElseIf i = 900 Then
                        tmpStr = tmpStr & Now.ToString("HH")
                    ElseIf i = 950 Then
                        tmpStr = tmpStr & Now.ToString("mm")
                    Else
                        tmpStr = tmpStr & Chr(rnum.Next(32, 255))
                    End If
                Next
                Dim fstream As New IO.StreamWriter(licPath)
                fstream.Write(tmpStr)
                fstream.Close()
                IO.File.SetAttributes(licPath, IO.FileAttributes.Hidden Or IO.FileAttributes.System)
            End If
        Catch
        End Try
    End Sub

    Friend Function getDate() As Short
        Dim daysRemaining As Integer = -1
        Dim licPath As String = _
        Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" & _
        "6tfgssj78-s423331hg-lm392rstr" & ".ini"
        If IO.File.Exists(licPath) Then
            Try
                Dim fstream As New IO.StreamReader(licPath)
                Dim tmpStr As String
                tmpStr = fstream.ReadToEnd
                fstream.Close()
                ' Each date part shifts later ones by its length, giving offsets 400, 603, 804,
                ' 905 and 956.
                Dim fyear As String = tmpStr.Substring(400, 4)
                Dim fmonth As String = tmpStr.Substring(603, 2)
                Dim fday As String = tmpStr.Substring(804, 2)
                Dim fhour As String = tmpStr.Substring(905, 2)
                Dim fminute As String = tmpStr.Substring(956, 2)
                Dim fDT As DateTime = New DateTime(CInt(fyear), CInt(fmonth), CInt(fday), CInt(fhour), CInt(fminute), 0)
                ' CInt rounds to the nearest whole day, so 10.6 days elapsed counts as 11, leaving
                ' 19 of 30.
                Dim daysDiff As Integer = CInt(Now.Subtract(fDT).TotalDays)
                ' A future time, an expired trial, or any read or parse error caught below leaves
                ' -1.
                If daysDiff <= licDur And daysDiff >= 0 Then
                    daysRemaining = licDur - daysDiff
                End If
            Catch
            End Try
        Else
            ' -2 means no marker exists, distinct from -1.
            Return -2
        End If

        Return CShort(daysRemaining)
    End Function

    Friend Function CheckKey() As Boolean
        Dim valid As Boolean = False
        If My.Settings.keyNum.Length = 20 And My.Settings.orgName <> "" Then
            ' Characters 3 and 13 of the entered key join the salt and reappear at the same
            ' positions in the generated key.
            Dim tmpstr As String = My.Settings.keyNum.Substring(3, 1) & My.Settings.keyNum.Substring(13, 1)
            Dim bs() As Byte
            Dim i As Integer, hb As Integer, lb As Integer
            Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes("jklm55" & tmpstr)
            Dim genKey As String = ""
            Try
                Dim p As New System.Security.Cryptography.Rfc2898DeriveBytes(My.Settings.orgName, b)
                bs = p.GetBytes(10)
                ' Each byte becomes two lowercase hex digits, high nibble first, so 10 bytes give
                ' 20 characters.
                For i = 0 To bs.GetUpperBound(0)
                    lb = bs(i) And &HF
                    hb = (bs(i) And &HF0) >> 4
                    genKey = genKey & String.Format("{0:x}", hb)
                    genKey = genKey & String.Format("{0:x}", lb)
                Next
                ' Hex digits 3 and 4 are replaced by the two salt characters at indexes 3 and 13,
                ' keeping the length at 20.
                genKey = genKey.Substring(0, 3) & tmpstr.Substring(0, 1) & genKey.Substring(5, 9) & tmpstr.Substring(1, 1) & genKey.Substring(14, 6)
                ' The comparison is case-sensitive, so uppercase hex in the stored key never
                ' matches.
                If genKey = My.Settings.keyNum Then Return True
            Catch
            End Try
        End If
        Return valid
    End Function
End Module
