''' <summary>
''' Loads and saves command scripts through their file dialogs, each answered by a timer armed
''' beforehand, and checks the box text and the files written.
''' </summary>
Public Class ScriptTests
    <Fact>
    Sub LoadingFillsAnEmptyBoxAndAppendsToText()
        Dim tScript As String = IO.Path.Combine(MakeTree("zoom.dra", "_ZOOM;E;"), "zoom.dra")
        Dim tForm As BulkFileEditing = OpenForm()
        tForm.txt_ChosenCommands.Text = ""
        tForm.LoadScriptDialog.FileName = tScript
        AcceptNextDialog()
        tForm.btn_LoadScript.PerformClick()
        Assert.Equal("_ZOOM;E;", tForm.txt_ChosenCommands.Text)
        AcceptNextDialog()
        ' The box already holds text, so the second load adds the script on a new line instead of
        ' replacing it.
        tForm.btn_LoadScript.PerformClick()
        Assert.Equal({"_ZOOM;E;", "_ZOOM;E;"}, tForm.txt_ChosenCommands.Lines)
        tForm.Close()
    End Sub

    <Fact>
    Sub FirstSaveAsksLaterSavesOverwriteAndSaveAsAsks()
        Dim tFolder As String = MakeTree()
        Dim tFirst As String = IO.Path.Combine(tFolder, "first.dra")
        Dim tSecond As String = IO.Path.Combine(tFolder, "second.dra")
        Dim tForm As BulkFileEditing = OpenForm()
        tForm.txt_ChosenCommands.Text = "_ZOOM;E;"
        ' The name is typed into the dialog's editable file-name box.
        AcceptNextDialog(tFirst)
        tForm.btn_SaveScript.PerformClick()
        Assert.Equal("_ZOOM;E;", IO.File.ReadAllText(tFirst))
        ' Answers a dialog only if one opens: the next save must not ask, "save as" must.
        AcceptNextDialog(tSecond)
        tForm.txt_ChosenCommands.Text = "_PURGE"
        ' Once saved, the script's path is kept, so this overwrites first.dra; the timer still
        ' waiting is then used by the save as.
        tForm.btn_SaveScript.PerformClick()
        Assert.Equal("_PURGE", IO.File.ReadAllText(tFirst))
        Assert.False(IO.File.Exists(tSecond))
        tForm.txt_ChosenCommands.Text = "_QSAVE"
        tForm.SaveAsBtn.PerformClick()
        Assert.Equal("_QSAVE", IO.File.ReadAllText(tSecond))
        Assert.Equal("_PURGE", IO.File.ReadAllText(tFirst))
        tForm.Close()
    End Sub
End Class
