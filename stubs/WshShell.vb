Imports System.Runtime.InteropServices

' Stand-in for Windows Script Host's "WScript.Shell", which can't be had here. It holds only what
' the drop of a shortcut calls: CreateShortcut(path).TargetPath and .Arguments, read from the .lnk
' file itself (Shell Link binary format).
<ProgId("WScript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(tPath As String) As WshShortcut
        Return New WshShortcut(IO.File.ReadAllBytes(tPath))
    End Function
End Class

Public Class WshShortcut
    Const HASLINKTARGETIDLIST As Integer = &H1
    Const HASLINKINFO As Integer = &H2
    Const VOLUMEIDANDLOCALBASEPATH As Integer = &H1
    Const HASARGUMENTS As Integer = &H20
    Const ISUNICODE As Integer = &H80
    ''' <summary>
    ''' The string data before the arguments: name, relative path and working directory.
    ''' </summary>
    ReadOnly STRINGSBEFOREARGUMENTS As Integer() = {&H4, &H8, &H10}

    Public ReadOnly Property TargetPath As String = ""
    Public ReadOnly Property Arguments As String = ""

    Friend Sub New(tLink As Byte())
        Dim tFlags As Integer = BitConverter.ToInt32(tLink, 20)
        ' The header is followed by the ID list (skipped), the link info and the string data.
        Dim tPos As Integer = BitConverter.ToInt32(tLink, 0)
        If (tFlags And HASLINKTARGETIDLIST) <> 0 Then tPos += 2 + BitConverter.ToUInt16(tLink, tPos)
        If (tFlags And HASLINKINFO) <> 0 Then
            If (BitConverter.ToInt32(tLink, tPos + 8) And VOLUMEIDANDLOCALBASEPATH) <> 0 Then
                ' The target is the local base path followed by the common path suffix.
                TargetPath = AnsiString(tLink, tPos + BitConverter.ToInt32(tLink, tPos + 16)) &
                             AnsiString(tLink, tPos + BitConverter.ToInt32(tLink, tPos + 24))
            End If
            tPos += BitConverter.ToInt32(tLink, tPos)
        End If
        Dim tCharSize As Integer = If((tFlags And ISUNICODE) <> 0, 2, 1)
        For Each tFlag In STRINGSBEFOREARGUMENTS
            If (tFlags And tFlag) <> 0 Then tPos += 2 + tCharSize * BitConverter.ToUInt16(tLink, tPos)
        Next
        If (tFlags And HASARGUMENTS) <> 0 Then
            Dim tLength As Integer = tCharSize * BitConverter.ToUInt16(tLink, tPos)
            Dim tEncoding As Text.Encoding = If(tCharSize = 2, Text.Encoding.Unicode, Text.Encoding.Default)
            Arguments = tEncoding.GetString(tLink, tPos + 2, tLength)
        End If
    End Sub

    ''' <summary>
    ''' A NUL-terminated string in the system code page.
    ''' </summary>
    Private Shared Function AnsiString(tLink As Byte(), tStart As Integer) As String
        Return Text.Encoding.Default.GetString(tLink, tStart, Array.IndexOf(tLink, CByte(0), tStart) - tStart)
    End Function
End Class
