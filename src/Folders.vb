' Holds two helper classes. Folders has shared methods that query, measure, format, move and
' delete files and folders, and most of them return Nothing, 0 or "n/a" instead of throwing when
' the path is missing. freeImage wraps a native FreeImage bitmap handle loaded either from a file
' or from an encoded Bitmap copied into unmanaged memory. toBitmap turns that handle into a GDI+
' Bitmap by drawing its DIB bits onto the Bitmap's device context. Dispose must be called to
' unload the handle and free any memory stream that fromBitmap created.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.ComponentModel


Public Class Folders


    ''' <summary>
    ''' Nothing or DBNull gives replacestr, numeric values convert to Boolean (for example "0" gives
    ''' False and "5" gives True), and the literal strings "True" or "False" convert directly. Any
    ''' other value also falls back to replacestr.
    ''' </summary>
    Public Shared Function isNULLBoolean(ByVal str As Object, ByVal replacestr As Object) As Boolean
        If str Is Nothing Or IsDBNull(str) = True Then
            Return replacestr
        ElseIf IsNumeric(str) = True Then
            Return str
        ElseIf str = "True" Or str = "False" Then
            Return str
        Else
            Return replacestr
        End If
    End Function
    Public Shared Function Exists(ByVal path As String) As Boolean

        Return My.Computer.FileSystem.DirectoryExists(path)
    End Function
    Public Shared Function FileExists(ByVal path As String) As Boolean

        Return File.Exists(path)

    End Function
    ''' <summary>
    ''' Returns 0 for a missing file, so callers cannot tell an absent file from an empty one.
    ''' </summary>
    Public Shared Function FileSize(ByVal path As String) As Long
        Dim fileSizeRet As Long = 0

        If File.Exists(path) = True Then
            fileSizeRet = FileLen(path)

        End If

        Return fileSizeRet
    End Function
    ''' <summary>
    ''' Adds the lengths of the direct files, then recurses into each subdirectory, so the result
    ''' covers the whole tree. A missing folder yields 0.
    ''' </summary>
    Public Shared Function FolderSize(ByVal path As String) As Long
        Dim dirsize As Long = 0

        If Exists(path) Then

            Dim foldertemp As Long = 0


            Dim fi As FileInfo
            Dim subdi As DirectoryInfo
            Dim d As New DirectoryInfo(path)

            For Each fi In d.GetFiles()
                foldertemp = foldertemp + fi.Length

            Next
            For Each subdi In d.GetDirectories
                foldertemp = foldertemp + FolderSize(subdi.FullName)
            Next
            dirsize = foldertemp
            foldertemp = Nothing
            fi = Nothing
            d = Nothing
            subdi = Nothing
        End If

        Return dirsize

    End Function
    ''' <summary>
    ''' ReturnFiles searches all subdirectories and returns Nothing for a missing folder. An
    ''' existing folder with no matches gives an empty array whose UBound is -1.
    ''' </summary>
    Public Shared Function ContainsCourseFile(ByVal path As String) As Boolean
        Dim filelist As System.Array = ReturnFiles(path, "*.tcr")
        If filelist Is Nothing Then
            Return False
        ElseIf UBound(filelist, 1) < 0 Then
            Return False
        Else

            Return True
        End If

    End Function
    ''' <summary>
    ''' Only existing directories get a parent. A file path or a missing path returns Nothing.
    ''' </summary>
    Public Shared Function GetParentPath(ByVal path As String) As String
        Dim dirret As String = Nothing
        If Exists(path) = True Then
            dirret = My.Computer.FileSystem.GetParentPath(path)
        End If

        Return dirret
    End Function
    ''' <summary>
    ''' The extension includes its leading dot, as in ".tcr". Nothing means the file does not exist.
    ''' </summary>
    Public Shared Function GetFileExtension(ByVal path As String) As String
        Dim extret As String = Nothing
        Dim fi As FileInfo

        If File.Exists(path) = True Then
            fi = New FileInfo(path)
            extret = fi.Extension

            fi = Nothing
        End If

        Return extret
    End Function
    Public Shared Function GetFileName(ByVal path As String) As String
        Dim fileret As String = Nothing
        Dim fi As FileInfo

        If File.Exists(path) = True Then
            fi = New FileInfo(path)
            fileret = fi.Name

            fi = Nothing
        End If

        Return fileret
    End Function
    ''' <summary>
    ''' Bytes is untyped and compared late-bound, and any conversion failure ends in the Catch as
    ''' "n/a". Thresholds are inclusive, so 1536 gives "1.50 KB" while 1023.7 is truncated by Fix to
    ''' "1023 Bytes".
    ''' </summary>
    Public Shared Function SetBytes(ByVal Bytes) As String 'needs very big and very small numbers
        Dim bsest As String = "n/a"
        Try

            If Bytes >= 1073741824 Then 'Divide bytes by 1073741824 to convert to GB
                bsest = Format((((Bytes / 1024) / 1024) / 1024), "#0.00") & " GB"

            ElseIf Bytes >= 1048576 Then 'Divide bytes by 1048576 to convert to MB
                bsest = Format(((Bytes / 1024) / 1024), "#0.00") & " MB"

            ElseIf Bytes >= 1024 Then ' Divide bytes by 1024 to convert to KBs
                bsest = Format((Bytes / 1024), "#0.00") & " KB"

            ElseIf Bytes < 1024 Then
                bsest = Fix(Bytes) & " Bytes"

            End If
        Catch ex As Exception
            bsest = "n/a"
        End Try
        Return bsest
    End Function
    ''' <summary>
    ''' SizeFormat 0 picks the unit automatically, and 1 to 5 force bytes, KB, MB, GB or TB. A
    ''' SizeFormat outside 0 to 5 leaves the initial "0".
    ''' </summary>
    Public Shared Function FormatFileSize(ByVal FileSize As Long, ByVal SizeFormat As Integer) As String
        Dim bsest As String = "0"

        ' A zero size is shown as "n/a" rather than "0 bytes" in every format.
        If FileSize = 0 Then
            bsest = "n/a"
        Else

            Select Case SizeFormat
                Case 0 'auto
                    ' Comparisons are strict, so exactly 1024 stays "1024 bytes" and exactly
                    ' 1048576 shows as 1024.0 KB. For example, 1536 gives "1.5 KB".
                    If FileSize > 1099511627776 Then
                        bsest = FormatNumber(FileSize / 1099511627776, 2) & " TB"
                    ElseIf FileSize > 1073741824 Then
                        bsest = FormatNumber(FileSize / 1073741824, 2) & " GB"
                    ElseIf FileSize > 1048576 Then
                        bsest = FormatNumber(FileSize / 1048576, 2) & " MB"
                    ElseIf FileSize > 1024 Then
                        bsest = FormatNumber(FileSize / 1024, 1) & " KB"
                    Else
                        bsest = FileSize & " bytes"
                    End If
                Case 1 'bytes
                    bsest = FileSize & " bytes"
                Case 2 'kb
                    bsest = FormatNumber(FileSize / 1024, 1) & " KB"
                Case 3 'mb
                    bsest = FormatNumber(FileSize / 1048576, 2) & " MB"
                Case 4 'GB
                    bsest = FormatNumber(FileSize / 1073741824, 2) & " GB"
                Case 5 'TB
                    bsest = FormatNumber(FileSize / 1099511627776, 2) & " TB"
            End Select
        End If
        Return bsest
    End Function
    ''' <summary>
    ''' Searches the whole tree below path and returns full file paths. Nothing means the folder
    ''' does not exist.
    ''' </summary>
    Public Shared Function ReturnFiles(ByVal path As String, ByVal Wildcard As String) As System.Array
        Dim FileList As System.Array = Nothing

        If Exists(path) Then
            FileList = Directory.GetFiles(path, Wildcard, System.IO.SearchOption.AllDirectories)

        End If

        Return FileList
    End Function
    ''' <summary>
    ''' Lists only the immediate subdirectories, as full paths, or Nothing when the folder is
    ''' missing.
    ''' </summary>
    Public Shared Function GetFolders(ByVal path As String) As System.Array
        Dim FolderList As System.Array = Nothing

        If Exists(path) Then
            FolderList = Directory.GetDirectories(path)

        End If

        Return FolderList
    End Function
    ''' <summary>
    ''' Creates any missing parent folders as well. An existing folder or any error is silently
    ''' ignored.
    ''' </summary>
    Public Shared Sub CreateFolder(ByVal path)
        Try

            My.Computer.FileSystem.CreateDirectory(path)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves every file in the tree into NewPath itself, keeping only the file name, so the folder
    ''' structure is flattened.
    ''' </summary>
    Public Shared Sub MoveFiles(ByVal path As String, ByVal NewPath As String)
        Dim fi As FileInfo

        If Exists(path) Then


            For Each f In My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchAllSubDirectories)

                fi = New FileInfo(f)

                ' A file whose name already exists in NewPath is left where it is. When two source
                ' files share a name, the first one moved wins.
                If FileExists(NewPath & "\" & fi.Name) = False Then

                    My.Computer.FileSystem.MoveFile(f, NewPath & "\" & fi.Name, True)

                End If

            Next

        End If


    End Sub
    ''' <summary>
    ''' Copies rather than moves, overwriting NewPath, so the source file stays in place. A missing
    ''' source does nothing.
    ''' </summary>
    Public Shared Sub MoveFile(ByVal path As String, ByVal NewPath As String)

        If FileExists(path) = True Then

            My.Computer.FileSystem.CopyFile(path, NewPath, True)

        End If


    End Sub
    ''' <summary>
    ''' Walks each immediate subfolder, pulls its files into NewPath, and then repeats for that
    ''' subfolder's own children. Files directly in Path are not moved and no folders are removed.
    ''' </summary>
    Public Shared Sub RemoveSubDir(ByVal Path As String, ByVal NewPath As String)
        Dim i As Integer
        Dim foldlist As System.Array = Nothing
        Dim upbound As Integer
        If Exists(Path) Then
            foldlist = GetFolders(Path)
            If foldlist IsNot Nothing Then
                upbound = UBound(foldlist, 1)
                For i = 0 To upbound
                    MsgBox(foldlist(i))
                    MoveFiles(foldlist(i), NewPath)

                    RemoveSubDir(foldlist(i), NewPath)

                Next
                upbound = Nothing
                i = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the folder with all its contents. Failures such as locked files are swallowed, so
    ''' part of the tree may remain.
    ''' </summary>
    Public Shared Sub DeleteFolder(ByVal path As String)
        If Exists(path) Then
            Try
                My.Computer.FileSystem.DeleteDirectory(path, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch ex As Exception
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Any failure while deleting is swallowed, so callers must check FileExists afterwards if they
    ''' need certainty.
    ''' </summary>
    Public Shared Sub DeleteFile(ByVal path As String)
        If FileExists(path) Then
            Try
                My.Computer.FileSystem.DeleteFile(path)
            Catch ex As Exception

            End Try

        End If

    End Sub
End Class
''' <summary>
''' Class to handle images with FreeImage.
''' </summary>
Public Class freeImage
    Implements IDisposable

#Region "DLL Imports"

    Private Declare Function FreeImage_Load Lib "FreeImage.dll" (ByVal format As FIF, _
                ByVal filename As String, ByVal flags As Integer) As Integer

    Public Declare Sub FreeImage_Unload Lib "FreeImage.dll" (ByVal dib As Integer)

    Private Declare Function FreeImage_LoadFromMemory Lib "FreeImage.dll" (ByVal format As FIF, _
                ByVal stream As IntPtr, ByVal flags As Integer) As Integer

    Private Declare Function FreeImage_OpenMemory Lib "FreeImage.dll" (ByVal data As IntPtr, ByVal size As Integer) As IntPtr

    Private Declare Sub FreeImage_CloseMemory Lib "FreeImage.dll" (ByVal stream As IntPtr)

#End Region


    ''' <summary>
    ''' Native FreeImage bitmap handle used by every method. It is released in Dispose.
    ''' </summary>
    Private cFIBImage As Integer
    ''' <summary>
    ''' Native FreeImage memory stream opened by fromBitmap. It stays IntPtr.Zero for images loaded
    ''' from a file, which tells Dispose there is nothing to close or free.
    ''' </summary>
    Private cIPrStream As IntPtr
    ''' <summary>
    ''' The unmanaged copy of the encoded image that cIPrStream reads; freed in Dispose.
    ''' </summary>
    Private cIPrData As IntPtr
    ''' <summary>
    ''' Passed to SetDIBitsToDevice so the DIB's color table is read as RGB values.
    ''' </summary>
    Private Const DIB_RGB_COLORS As Integer = 0


    ''' <summary>
    ''' The width of the image.
    ''' </summary>
    Public ReadOnly Property width() As UInteger
        Get
            Return FreeImage_GetWidth(cFIBImage)
        End Get
    End Property

    ''' <summary>
    ''' The height of the image.
    ''' </summary>
    Public ReadOnly Property height() As UInteger
        Get
            Return FreeImage_GetHeight(cFIBImage)
        End Get
    End Property

    ''' <summary>
    ''' Disposes this object and usually its resources.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        ' The bitmap is unloaded before its memory stream is closed and the backing buffer freed.
        FreeImage_Unload(cFIBImage)
        If cIPrStream.Equals(IntPtr.Zero) = False Then
            FreeImage_CloseMemory(cIPrStream)
            Marshal.FreeHGlobal(cIPrData)
        End If

    End Sub


    ''' <summary>
    ''' Gets the Bitmap from this Object.
    ''' </summary>
    Public Function toBitmap() As Bitmap
        ' Builds a Bitmap of the same size and copies every scan line, from 0 to Height, onto it
        ' through a GDI device context. The caller owns the returned Bitmap.
        Try

            Dim cImage As New Bitmap(Convert.ToInt32(FreeImage_GetWidth(cFIBImage)), _
                                                       Convert.ToInt32(FreeImage_GetHeight(cFIBImage)))

            Dim cIGraphics As Graphics = Graphics.FromImage(cImage)

            Dim iIntPtr As IntPtr = cIGraphics.GetHdc()
            ' The bits and the info header both point into the native image, so cFIBImage must
            ' still be loaded at this point.
            Dim cIPrBuffer As IntPtr = FreeImage_GetBits(cFIBImage)
            Dim cIPrInfo As IntPtr = FreeImage_GetInfo(cFIBImage)

            SetDIBitsToDevice(iIntPtr.ToInt32, 0, 0, cImage.Width, cImage.Height, 0, 0, 0, cImage.Height, cIPrBuffer, cIPrInfo, DIB_RGB_COLORS)

            ' The device context must be released before the Graphics is disposed and before the
            ' Bitmap is used by GDI+ again.
            cIGraphics.ReleaseHdc(iIntPtr)
            cIGraphics.Dispose()

            Return cImage
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Converts the imaging format to a format for free image.
    ''' </summary>
    ''' <param name="iFormat">Imaging format.</param>
    Public Shared Function imagingFormatToFIF(ByVal iFormat As System.Drawing.Imaging.ImageFormat) As FIF
        ' Built-in ImageFormat values print as names such as "Bmp" or "Jpeg". Every other format,
        ' including PNG, maps to FIF_UNKNOWN.
        Select Case iFormat.ToString().ToLower()
            Case "bmp"
                Return FIF.FIF_BMP
            Case "jpg", "jpeg"
                Return FIF.FIF_JPEG
            Case Else
                Return FIF.FIF_UNKNOWN
        End Select
    End Function

    ''' <summary>
    ''' Creates a Object from a File.
    ''' </summary>
    Public Shared Function fromFile(ByVal iFileName As String) As freeImage
        Dim cFreeImage As freeImage
        ' The format is chosen from the file name's extension. A name FreeImage does not recognize
        ' returns Nothing without touching the file.
        Dim iFIF As FIF = FreeImage_GetFIFFromFilename(iFileName)

        If iFIF = FIF.FIF_UNKNOWN Then
            Return Nothing
        End If

        Dim iFIB As Integer = FreeImage_Load(iFIF, iFileName, 0)
        ' FreeImage_Load returns 0 when the file could not be loaded.
        If iFIB = 0 Then Return Nothing
        cFreeImage = New freeImage
        cFreeImage.cIPrStream = IntPtr.Zero
        cFreeImage.cFIBImage = iFIB
        Return cFreeImage
    End Function

    ''' <summary>
    ''' Creates a Object from a Bitmap.
    ''' </summary>
    Public Shared Function fromBitmap(ByVal iBitmap As Bitmap, ByVal iFormat As System.Drawing.Imaging.ImageFormat)
        ' Only BMP and JPEG are accepted. Other formats return Nothing before any encoding
        ' happens.
        Dim iFIF As FIF = imagingFormatToFIF(iFormat)
        If iFIF = FIF.FIF_UNKNOWN Then
            Return Nothing
        End If

        ' The Bitmap is encoded in iFormat and read back into a byte array whose upper bound is
        ' Length - 1, so it holds exactly Length bytes.
        Dim ms As New MemoryStream
        iBitmap.Save(ms, iFormat)
        ms.Flush()
        Dim bytes(ms.Length - 1) As Byte
        ms.Position = 0
        ms.Read(bytes, 0, ms.Length)
        ms.Close()
        ' The bytes are copied to unmanaged memory because FreeImage reads the stream through a
        ' raw pointer. That buffer has to outlive the stream, so it is freed only in Dispose.
        Dim iIPr As IntPtr = Marshal.AllocHGlobal(bytes.Length)
        Marshal.Copy(bytes, 0, iIPr, bytes.Length)
        Dim iIPrStream As IntPtr = FreeImage_OpenMemory(iIPr, bytes.Length)
        Dim iFIB As Integer = FreeImage_LoadFromMemory(iFIF, iIPrStream, 0)

        Dim cFI As New freeImage
        ' The memory stream handle and its data are kept so Dispose can close and free them.
        ' Images from fromFile keep IntPtr.Zero here.
        cFI.cIPrStream = iIPrStream
        cFI.cIPrData = iIPr
        cFI.cFIBImage = iFIB
        Return cFI
    End Function

    Private Declare Function FreeImage_GetWidth Lib "FreeImage.dll" (ByVal dib As Integer) As UInteger
    Private Declare Function FreeImage_GetHeight Lib "FreeImage.dll" (ByVal dib As Integer) As UInteger


    Private Declare Function FreeImage_GetBits Lib "FreeImage.dll" (ByVal dib As Integer) As IntPtr
    Private Declare Function FreeImage_GetInfo Lib "FreeImage.dll" (ByVal dib As Integer) As IntPtr

    Private Declare Function FreeImage_GetFIFFromFilename Lib "FreeImage.dll" (ByVal filename As String) As FIF

    ''' <summary>
    ''' GDI Declarations
    ''' </summary>
    Private Declare Function SetDIBitsToDevice Lib "gdi32.dll" (ByVal hdc As Integer, ByVal x As Integer, ByVal y As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal SrcX As Integer, ByVal SrcY As Integer, ByVal Scan As Integer, ByVal NumScans As Integer, ByVal Bits As IntPtr, ByVal BitsInfo As IntPtr, ByVal wUsage As Integer) As Integer


    ''' <summary>
    ''' The four-character code for a file format.
    ''' </summary>
    ''' <remarks>See "FreeImage for Developers" Page 6 for more information.</remarks>
    Enum FIF
        FIF_UNKNOWN = -1 ' Unknown format
        FIF_BMP = 0
        FIF_ICO = 1
        FIF_JPEG = 2
        FIF_JNG = 3
        FIF_KOALA = 4
        FIF_LBM = 5
        FIF_MNG = 6
        FIF_PBM = 7
        FIF_PBMRAW = 8
        FIF_PCD = 9
        FIF_PCX = 10
        FIF_PGM = 11
        FIF_PGMRAW = 12
        FIF_PNG = 13
        FIF_PPM = 14
        FIF_PPMRAW = 15
        FIF_RAS = 16
        FIF_TARGA = 17
        FIF_TIFF = 18
        FIF_WBMP = 19
        FIF_PSD = 20
        FIF_CUT = 21
        ''' <summary>
        ''' An alias that shares the value 5 with FIF_LBM.
        ''' </summary>
        FIF_IFF = FIF_LBM
        FIF_XBM = 22
        FIF_XPM = 23
    End Enum

End Class
