Imports System.Reflection

''' <summary>
''' Covers both ways of filling the executable box: the browse button and a drop, whose private
''' handlers are called by reflection.
''' </summary>
Public Class AcadLocationTests
    <Fact>
    Sub BrowseButtonFillsTheExecutable()
        Dim tForm As BulkFileEditing = OpenForm()
        tForm.TabControl.SelectedTab = tForm.TabPageSettings
        tForm.AutodeskLocator.FileName = AcadStandIn
        ' ShowDialog blocks, so the timer armed here presses the dialog's accept button, and the
        ' FileName preset above is kept.
        AcceptNextDialog()
        tForm.btn_AutodeskLocation.PerformClick()
        Assert.Equal(AcadStandIn, tForm.txt_AcadLocation.Text)
        tForm.Close()
    End Sub

    <Fact>
    Sub DroppedShortcutFillsPathAndArguments()
        Dim tForm As BulkFileEditing = OpenForm()
        ' The handler must join the link's local base path and common path suffix into one path,
        ' and the quoted language in the arguments must come through unchanged.
        Dim tDrop As DragEventArgs = Drop(MakeShortcut("C:\Program Files\Autodesk\", "AutoCAD 2020\acad.exe", "/product ACAD /language ""de-DE"""))
        Handler("AutodeskLocationTB_DragEnter").Invoke(tForm, {tForm.txt_AcadLocation, tDrop})
        Assert.Equal(DragDropEffects.Copy, tDrop.Effect)
        Handler("AutodeskLocationTB_DragDrop").Invoke(tForm, {tForm.txt_AcadLocation, tDrop})
        Assert.Equal("C:\Program Files\Autodesk\AutoCAD 2020\acad.exe", tForm.txt_AcadLocation.Text)
        Assert.Equal("/product ACAD /language ""de-DE""", tForm.txt_AcadParameters.Text)
        tForm.Close()
    End Sub

    <Fact>
    Sub DroppedExeFillsOnlyThePathAndOtherTypesAreRefused()
        Dim tForm As BulkFileEditing = OpenForm()
        ' A previous value, which dropping a plain executable must clear.
        tForm.txt_AcadParameters.Text = "/old"
        Dim tExe As String = IO.Path.Combine(MakeTree("acad.exe", ""), "acad.exe")
        Handler("AutodeskLocationTB_DragDrop").Invoke(tForm, {tForm.txt_AcadLocation, Drop(tExe)})
        Assert.Equal(tExe, tForm.txt_AcadLocation.Text)
        Assert.Equal("", tForm.txt_AcadParameters.Text)
        Dim tText As DragEventArgs = Drop(IO.Path.Combine(MakeTree("notes.txt", ""), "notes.txt"))
        Handler("AutodeskLocationTB_DragEnter").Invoke(tForm, {tForm.txt_AcadLocation, tText})
        ' Drop starts every drag at Copy, so only this refusal shows DragEnter changing the
        ' effect.
        Assert.Equal(DragDropEffects.None, tText.Effect)
        tForm.Close()
    End Sub

    Private Function Handler(tName As String) As MethodInfo
        Return GetType(BulkFileEditing).GetMethod(tName, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' What Windows Explorer hands over when a file is dragged onto the box.
    ''' </summary>
    Private Function Drop(tPath As String) As DragEventArgs
        Dim tData As New DataObject
        ' The path goes into both the FileDrop and the FileName format, so the handler can read
        ' either.
        tData.SetData(DataFormats.FileDrop, New String() {tPath})
        tData.SetData("FileName", New String() {tPath})
        Return New DragEventArgs(tData, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    End Function

    ''' <summary>
    ''' A shortcut in the Shell Link binary format, with an ID list, link info, a working folder and
    ''' arguments.
    ''' </summary>
    Private Function MakeShortcut(tBasePath As String, tPathSuffix As String, tArguments As String) As String
        Dim tStream As New IO.MemoryStream
        Dim tWriter As New IO.BinaryWriter(tStream)
        Dim tBase As Byte() = Text.Encoding.Default.GetBytes(tBasePath & vbNullChar)
        Dim tSuffix As Byte() = Text.Encoding.Default.GetBytes(tPathSuffix & vbNullChar)
        ' A header of 76 (&H4C) bytes: a zero class ID, then flags at offset 20 for ID list, link
        ' info, working folder, arguments and Unicode.
        tWriter.Write(&H4C) : tWriter.Write(New Byte(15) {}) : tWriter.Write(&H1 Or &H2 Or &H10 Or &H20 Or &H80) : tWriter.Write(New Byte(51) {})
        ' A three-byte ID list, which the reader skips by its length prefix.
        tWriter.Write(CUShort(3)) : tWriter.Write(New Byte(2) {})
        tWriter.Write(&H1C + tBase.Length + tSuffix.Length) : tWriter.Write(&H1C) : tWriter.Write(1) : tWriter.Write(0)
        ' Link info offsets: the base path at 28 and the suffix right after it; the test's 27-byte
        ' base puts the suffix at 55 and makes the block 77 bytes.
        tWriter.Write(&H1C) : tWriter.Write(0) : tWriter.Write(&H1C + tBase.Length) : tWriter.Write(tBase) : tWriter.Write(tSuffix)
        ' Lengths count characters, as the Unicode flag requires; the reader skips the working
        ' folder.
        For Each tString In {"C:\Temp", tArguments}
            tWriter.Write(CUShort(tString.Length)) : tWriter.Write(Text.Encoding.Unicode.GetBytes(tString))
        Next
        Dim tPath As String = IO.Path.Combine(MakeTree(), "acad.lnk")
        IO.File.WriteAllBytes(tPath, tStream.ToArray)
        Return tPath
    End Function
End Class
