''' <summary>
''' Checks the window's title and tabs, that Start is enabled only while the source folder exists,
''' and that Start collects and filters files but stops at the licence check.
''' </summary>
Public Class StartTests
    <Fact>
    Sub WindowOpensAndStartFollowsTheSourceFolder()
        Dim tForm As BulkFileEditing = OpenForm()
        Assert.Equal("CBox_AutoRun", tForm.Text)
        Assert.Equal({"Haupt", "Einstellungen"}, tForm.TabControl.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        tForm.txt_SourceDirectory.Text = MakeTree()
        Assert.True(tForm.btn_Start.Enabled)
        ' Appending to the name gives a folder that doesn't exist.
        tForm.txt_SourceDirectory.Text &= "missing"
        Assert.False(tForm.btn_Start.Enabled)
        tForm.Close()
    End Sub

    <Fact>
    Sub StartCollectsAndFiltersTheFilesButTheLicenceCheckStopsTheRun()
        Dim tSource As String = MakeTree("Berger_Mustermann.dwg", "AC1032", "sub/Mustermann_Berger.dxf", "SECTION",
                                         "sub/Berger.dwg", "AC1032", "sub/Berger_Mustermann.txt", "")
        Dim tForm As BulkFileEditing = OpenForm()
        tForm.txt_SourceDirectory.Text = tSource
        tForm.txt_FileNameFilter.Text = "*.dwg|*.dxf"
        ' Every name pattern must match, so the file in sub that matches only the first is left
        ' out; the .txt file fails the extension filter.
        tForm.txt_FilterBox.Text = "*Berger*|*Mustermann*"
        ' Index 1 reaches into sub, where one of the two expected files lies.
        tForm.drp_FileDeepnessSelector.SelectedIndex = 1
        tForm.btn_Start.PerformClick()
        Dim tFiles = CType(Field("tFiles").GetValue(tForm), List(Of IO.FileInfo))
        Assert.Equal({"Berger_Mustermann.dwg", "Mustermann_Berger.dxf"}, tFiles.Select(Function(f) f.Name).OrderBy(Function(n) n))
        Assert.False(tForm.AcadWorker.IsBusy)
        Assert.False(tForm.ProgressBar.Visible)
        tForm.Close()
    End Sub
End Class
