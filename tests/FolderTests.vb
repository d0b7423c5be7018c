''' <summary>
''' Presets each folder dialog's SelectedPath and accepts it through the timer, then checks that the
''' source and target boxes take those paths. Unchecking DoSave must disable both the target box and
''' its button, and checking it again must enable both.
''' </summary>
Public Class FolderTests
    <Fact>
    Sub FolderButtonsFillTheBoxesAndSavingSwitchesTheTarget()
        Dim tSource As String = MakeTree()
        Dim tTarget As String = MakeTree()
        Dim tForm As BulkFileEditing = OpenForm()
        tForm.FolderBrowserDialog.SelectedPath = tSource
        AcceptNextDialog()
        tForm.btn_SourceDirectory.PerformClick()
        Assert.Equal(tSource, tForm.txt_SourceDirectory.Text)
        tForm.FolderBrowserDialog.SelectedPath = tTarget
        AcceptNextDialog()
        tForm.btn_TargetDirectory.PerformClick()
        Assert.Equal(tTarget, tForm.txt_TargetDirectory.Text)
        tForm.DoSave.Checked = False
        Assert.False(tForm.txt_TargetDirectory.Enabled OrElse tForm.btn_TargetDirectory.Enabled)
        tForm.DoSave.Checked = True
        Assert.True(tForm.txt_TargetDirectory.Enabled AndAlso tForm.btn_TargetDirectory.Enabled)
        tForm.Close()
    End Sub
End Class
