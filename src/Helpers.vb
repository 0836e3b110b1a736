Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Form2's helpers for reading the disc image, making IDs, converting pictures and opening links.
''' </summary>
Module Helpers
    ReadOnly random As New Random()

    ''' <summary>
    ''' The text between the first <paramref name="first"/> and the next <paramref name="last"/>
    ''' after it, or "" when either is missing.
    ''' </summary>
    Function FindStringBetweenTwoStrings(text As String, first As String, last As String) As String
        Dim start As Integer = text.IndexOf(first)
        If start < 0 Then Return ""
        start += first.Length
        Dim finish As Integer = text.IndexOf(last, start)
        If finish < 0 Then Return ""
        Return text.Substring(start, finish - start)
    End Function

    Function ReadRomData(path As String, offset As Long, length As Integer) As Byte()
        Using reader As New BinaryReader(File.OpenRead(path))
            reader.BaseStream.Position = offset
            Return reader.ReadBytes(length)
        End Using
    End Function

    Function BytesToHexString(bytes As Byte()) As String
        Return BitConverter.ToString(bytes).Replace("-", "")
    End Function

    Function ASCIIBytesToString(bytes As Byte()) As String
        Return System.Text.Encoding.ASCII.GetString(bytes)
    End Function

    ''' <summary>
    ''' Two random capital letters.
    ''' </summary>
    Function RandomLetters() As String
        Return ChrW(AscW("A"c) + random.Next(26)) & ChrW(AscW("A"c) + random.Next(26))
    End Function

    ''' <summary>
    ''' Five random digits.
    ''' </summary>
    Function RandomDigits() As String
        Return random.Next(100000).ToString("D5")
    End Function

    ''' <summary>
    ''' True where the path is the root of a drive ("C:\" on Windows, "/" here).
    ''' </summary>
    Function IsLogicalDrive(path As String) As Boolean
        Dim fullPath As String = IO.Path.GetFullPath(path)
        Return fullPath = IO.Path.GetPathRoot(fullPath)
    End Function

    Function ResizeImage(image As Image, width As Integer, height As Integer) As Image
        Dim resized As New Bitmap(width, height)
        Using graphics As Graphics = Graphics.FromImage(resized)
            graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
            graphics.DrawImage(image, 0, 0, width, height)
        End Using
        Return resized
    End Function

    Function ConvertTo24bpp(image As Image) As Image
        Dim converted As New Bitmap(image.Width, image.Height, PixelFormat.Format24bppRgb)
        Using graphics As Graphics = Graphics.FromImage(converted)
            graphics.DrawImage(image, 0, 0, image.Width, image.Height)
        End Using
        Return converted
    End Function

    ''' <summary>
    ''' The emulator's texture header is not known here, so the .tex holds the picture's PNG data
    ''' as it is, written first to <paramref name="tempPng"/>.
    ''' </summary>
    Sub SaveToTex(source As String, texPath As String, tempPng As String)
        Using stream As New FileStream(source, FileMode.Open, FileAccess.Read), picture As Image = Image.FromStream(stream)
            SavePng(picture, tempPng)
        End Using
        File.Copy(tempPng, texPath, True)
    End Sub

    ''' <summary>
    ''' Image.Save with a path hands the path to the native library under Mono, which does not map
    ''' the program's "\"; a stream does.
    ''' </summary>
    Sub SavePng(image As Image, path As String)
        Using stream As New FileStream(path, FileMode.Create)
            image.Save(stream, ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Opens a page or a folder as the desktop does. Mono's Process.Start does not hand them to the
    ''' desktop, so on Linux xdg-open is asked.
    ''' </summary>
    Sub OpenWithShell(target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub
End Module
