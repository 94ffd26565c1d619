' Reads fixed-size byte blocks at fixed offsets from a binary file and renders them as hex text
' with BitConverter.ToString. The hex text is then reshaped into braced GUID strings, lists of hex
' entries, or a decoded name. GetReqGUIDs cuts its block into 16-byte groups and hands each to
' FormatGUID, and GetCourseName hands its hex pairs to hex2ascii. All members are shared and keep
' no state between calls, and the four file readers each open their own read-only FileStream.
Imports System.IO

Public Class ReadFiles

    ''' <summary>
    ''' Takes the text two characters at a time, parses each pair as hex and appends the character
    ''' with that code, so "4142" gives "AB"; empty input returns Nothing.
    ''' </summary>
    Public Shared Function hex2ascii(ByVal hextext As String) As String
        Dim i As Integer
        Dim Temp As Object
        Dim SplitText As Object
        Temp = Nothing
        SplitText = Nothing
        For i = 1 To Len(hextext) Step 2
            SplitText = Mid(hextext, i, 2)
            Temp = Temp & Chr(CInt(Val("&h" & SplitText)))
        Next
        hex2ascii = Temp
        i = 0
        SplitText = Nothing
        Temp = Nothing
    End Function

    ''' <summary>
    ''' Expects space-separated hex pairs and returns Nothing unless the split gives at least 17
    ''' elements; input from GetReqGUIDs has 16 pairs plus a trailing space, so it has exactly 17.
    ''' </summary>
    Public Shared Function FormatGUID(GUID As String) As Object
        Dim i As Integer
        Dim arrSplit As Array
        Dim TempGUID As String = Nothing
        FormatGUID = Nothing
        arrSplit = Split(GUID)
        If Not IsArray(arrSplit) Then Exit Function
        i = UBound(arrSplit)
        If i < 16 Then Exit Function
        TempGUID = "{"
        ' Bytes 0-3 are reversed and 4-5 and 6-7 are swapped, while 8-15 keep their order,
        ' matching System.Guid's byte layout; bytes 01 02 03 04 05 06 07 08 begin
        ' "{04030201-0605-0807".
        TempGUID = TempGUID & arrSplit(3) & arrSplit(2) & arrSplit(1) & arrSplit(0)
        TempGUID = TempGUID & "-" & arrSplit(5) & arrSplit(4)
        TempGUID = TempGUID & "-" & arrSplit(7) & arrSplit(6)
        TempGUID = TempGUID & "-" & arrSplit(8) & arrSplit(9)
        TempGUID = TempGUID & "-"
        For i = 10 To 15
            TempGUID = TempGUID & arrSplit(i)
        Next
        TempGUID = TempGUID & "}"
        FormatGUID = TempGUID
        Array.Clear(arrSplit, 0, 0)
        arrSplit = Nothing
        i = 0
        TempGUID = Nothing
    End Function

    Public Shared Function GetReqGUIDs(ByVal FILE_NAME) As Array
        Dim i As Integer
        Dim S As Array = Nothing
        ' 528 bytes make 33 groups of 16; if the file is short, the unread bytes stay zero.
        Dim B(527) As Byte
        Dim UB As Integer
        Dim TEMP As String
        Dim ARR As Array
        Dim MyGUID As String = Nothing
        TEMP = Nothing
        Dim fs As New System.IO.FileStream(FILE_NAME, FileMode.Open, FileAccess.Read)
        fs.Seek(268, SeekOrigin.Begin)
        fs.Read(B, 0, B.Length)
        MyGUID = BitConverter.ToString(B)
        MyGUID = Replace(MyGUID, "-", " ")
        ARR = Split(MyGUID)
        UB = UBound(ARR)
        Dim l As Integer = 1
        ' Appends a tab after every 16th pair, so each tab-separated chunk holds one 16-byte
        ' group.
        For i = 0 To UB
            TEMP = TEMP & ARR(i) & " "
            If l = 16 Then
                TEMP = TEMP & vbTab
                l = 0
            End If
            l = l + 1
        Next
        Dim ARR2 As Array = Split(TEMP, vbTab)
        TEMP = Nothing
        UB = UBound(ARR2)
        Dim chkGUID As String
        For i = 0 To UB
            chkGUID = Replace(ARR2(i), " ", "")
            ' An all-zero group ends the list, so only the groups before it become GUIDs.
            If chkGUID = "00000000000000000000000000000000" Then
                Exit For
            End If
            TEMP = TEMP & FormatGUID(ARR2(i))
            If i < UB Then
                TEMP = TEMP & vbTab
            End If
        Next
        S = Split(TEMP, vbTab)
        Array.Clear(ARR2, 0, 0)
        ARR2 = Nothing
        Array.Clear(B, 0, 0)
        B = Nothing
        MyGUID = Nothing
        Array.Clear(ARR, 0, 0)
        ARR = Nothing
        i = 0
        UB = 0
        l = 0
        TEMP = Nothing
        chkGUID = Nothing
        fs.Close()
        fs.Dispose()
        fs = Nothing
        Return S
    End Function

    Public Shared Function GetReqCourses(ByVal FILE_NAME) As Array
        Dim i As Integer
        Dim S As Array = Nothing
        Dim B(527) As Byte
        Dim UB As Integer
        Dim FIRST As String
        Dim ARR As Array
        Dim TEMP As String = Nothing
        Dim MyCrs As String = Nothing
        FIRST = Nothing
        MyCrs = Nothing
        TEMP = Nothing
        Dim fs As New System.IO.FileStream(FILE_NAME, FileMode.Open, FileAccess.Read)
        fs.Seek(804, SeekOrigin.Begin)
        fs.Read(B, 0, B.Length)
        FIRST = BitConverter.ToString(B)
        ' In the dashed hex text, "00" can only match a whole zero byte, so single zero bytes
        ' separate the entries. Two zero bytes in a row leave a piece that is just "-", which ends
        ' the list. For example, 41 42 00 43 00 00 yields "4142" and "43", still as hex.
        ARR = Split(FIRST, "00")
        UB = UBound(ARR)
        For i = 0 To UB
            If ARR(i) = "-" Then Exit For
            MyCrs = MyCrs & ARR(i) & vbTab
        Next
        ' Dashes are removed only after splitting, so each entry becomes continuous hex text; the
        ' trailing tab leaves a final empty element.
        MyCrs = Replace(MyCrs, "-", "")
        S = Split(MyCrs, vbTab)
        Array.Clear(B, 0, 0)
        B = Nothing
        FIRST = Nothing
        Array.Clear(ARR, 0, 0)
        ARR = Nothing
        i = 0
        UB = 0
        fs.Close()
        fs.Dispose()
        fs = Nothing
        Return S
    End Function

    Public Shared Function GetCourseGUID(ByVal FilePath) As String
        ' Only Masterfile From Same Folder
        Dim ARR2 As Array
        Dim B(17) As Byte
        Dim i As Integer
        Dim fs As New System.IO.FileStream(FilePath, FileMode.Open, FileAccess.Read)
        fs.Read(B, 0, B.Length)
        Dim TEMP As String = BitConverter.ToString(B)
        TEMP = Replace(TEMP, "-", " ")
        ARR2 = Split(TEMP)
        TEMP = Nothing
        ' Bytes 0 and 1 are skipped; bytes 2-17 are reordered the same way as in FormatGUID.
        TEMP = "{" & ARR2(5) & ARR2(4) & ARR2(3) & ARR2(2)
        TEMP = TEMP & "-" & ARR2(7) & ARR2(6)
        TEMP = TEMP & "-" & ARR2(9) & ARR2(8)
        TEMP = TEMP & "-" & ARR2(10) & ARR2(11)
        TEMP = TEMP & "-"
        For i = 12 To 17
            TEMP = TEMP & ARR2(i)
        Next
        TEMP = TEMP & "}"
        GetCourseGUID = TEMP
        fs.Close()
        fs.Dispose()
        fs = Nothing
        Array.Clear(B, 0, 0)
        B = Nothing
        Array.Clear(ARR2, 0, 0)
        TEMP = Nothing
    End Function

    Public Shared Function GetCourseName(ByVal FilePath) As String
        ' Only Masterfile From Same Folder
        Dim i As Integer
        Dim UB As Integer
        Dim ARR As Array
        Dim B(255) As Byte
        Dim fs As New System.IO.FileStream(FilePath, FileMode.Open, FileAccess.Read)
        Dim TheCourse As String = Nothing
        fs.Seek(22, SeekOrigin.Begin)
        fs.Read(B, 0, B.Length)
        TheCourse = BitConverter.ToString(B)
        TheCourse = Replace(TheCourse, "-", " ")
        ARR = Split(TheCourse)
        Dim FirstPart As String = Nothing
        UB = UBound(ARR)
        ' Collects hex pairs up to the first zero byte, or all 256 if none is found, and hex2ascii
        ' then decodes them one byte per character.
        For i = 0 To UB
            If ARR(i) = "00" Then Exit For
            FirstPart = FirstPart & ARR(i)
        Next
        GetCourseName = hex2ascii(FirstPart)
        UB = 0
        i = 0
        FirstPart = Nothing
        fs.Close()
        fs.Dispose()
        fs = Nothing
        Array.Clear(B, 0, 0)
        B = Nothing
        Array.Clear(ARR, 0, 0)
        TheCourse = Nothing
    End Function

End Class
