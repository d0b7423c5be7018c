''' <summary>
''' Runs the worker directly behind the refused licence check and checks what a run leaves: the
''' target tree, the log, the progress labels and the commands. The commands are captured by
''' redirecting standard output, where SendCommand writes them. A second test pauses on the first
''' command through Stop and resumes with the same call, then counts the commands to show that none
''' is sent twice or skipped.
''' </summary>
Public Class RunTests
    <Fact>
    Sub RunBehindTheLicenceCheckWritesTheTargetTreeAndTheLog()
        ' Three files: two that open, and bad.dwg, which lacks the "AC10" mark, so it fails to
        ' open yet still counts in the progress.
        Dim tSource As String = MakeTree("A/one.dwg", "AC1032 one", "A/B/two.dxf", "0" & vbLf & "SECTION", "bad.dwg", "no drawing")
        Dim tTarget As String = IO.Path.Combine(MakeTree(), "out")
        Dim tOutput As New IO.StringWriter
        Dim tConsole As IO.TextWriter = Console.Out
        ' Semicolons become carriage returns, the blank line sends nothing and %FILENAME% becomes
        ' the source path, so two drawings give four commands.
        Dim tForm As BulkFileEditing = StartOn(tSource, tTarget, "_ZOOM;E;" & vbLf & "  " & vbLf & "_PURGE %FILENAME%")
        ' With three files and a restart every two, the log must hold one start and one restart.
        CBox_AutoRun.My.Settings.as_AmountOfFilesTillAcadRestart = 2
        Console.SetOut(tOutput)
        Try
            RunBehindLicenceCheck(tForm)
            PumpUntil(Function() tForm.ProgressName.Text = "Fertig!")
        Finally
            Console.SetOut(tConsole)
        End Try

        Assert.Equal("Fertig!", tForm.ProgressName.Text)
        Assert.Equal("3/3", tForm.ProgressCount.Text)
        Assert.Equal("AC1032 one", IO.File.ReadAllText(IO.Path.Combine(tTarget, "A/one.dwg")))
        Assert.Equal("0" & vbLf & "SECTION", IO.File.ReadAllText(IO.Path.Combine(tTarget, "A/B/two.dxf")))
        Assert.False(IO.File.Exists(IO.Path.Combine(tTarget, "bad.dwg")))
        Dim tLog As String = IO.File.ReadAllText(BulkFileEditing.tLogFullPath)
        Assert.Matches("Logs[\\/]BFE-log-\d{8}-\d{6}\.log$", BulkFileEditing.tLogFullPath)
        Assert.Single(Text.RegularExpressions.Regex.Matches(tLog, "Acad Starting"))
        Assert.Single(Text.RegularExpressions.Regex.Matches(tLog, "Acad Restarting"))
        Assert.Contains("file could not be opened - " & IO.Path.Combine(tSource, "bad.dwg"), tLog)
        Dim tCommands As String = tOutput.ToString
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(tCommands, "_ZOOM" & vbCr & "E" & vbCr).Count)
        Assert.Contains("_PURGE " & IO.Path.Combine(tSource, "A/one.dwg"), tCommands)
        Assert.Contains("_PURGE " & IO.Path.Combine(tSource, "A/B/two.dxf"), tCommands)
        Assert.Equal(4, tCommands.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).Length)

        ' After the run a new source and filter can be chosen, and a run over no files also ends.
        Assert.True(tForm.btn_SourceDirectory.Enabled AndAlso tForm.txt_FilterBox.Enabled AndAlso tForm.btn_TargetDirectory.Enabled)
        tForm.txt_FilterBox.Text = "*none*"
        tForm.btn_Start.PerformClick()
        RunBehindLicenceCheck(tForm)
        PumpUntil(Function() tForm.btn_Start.Enabled)
        Assert.True(tForm.btn_Start.Enabled)
        Assert.Equal("0/0", tForm.ProgressCount.Text)

        ' The run restarts the CAD program every N files, so N cannot go below one.
        tForm.nmbr_AcadLoops.Value = 1
        tForm.nmbr_AcadLoops.DownButton()
        Assert.Equal(1D, tForm.nmbr_AcadLoops.Value)
        tForm.Close()
    End Sub

    <Fact>
    Sub PauseWaitsAfterTheCurrentCommandAndResumeFinishesTheSameFiles()
        Dim tSource As String = MakeTree("one.dwg", "AC1032", "two.dxf", "SECTION")
        Dim tForm As BulkFileEditing = StartOn(tSource, Nothing, "_ZOOM;E;" & vbLf & "_PURGE")
        ' WriteLine runs on the worker thread, so Stop is clicked through Invoke, which waits
        ' until the pump in PumpUntil handles it.
        Dim tOutput As New PausingWriter With {.OnFirstLine = Sub() tForm.Invoke(Sub() tForm.btn_Stop.PerformClick())}
        Dim tConsole As IO.TextWriter = Console.Out
        Console.SetOut(tOutput)
        Try
            RunBehindLicenceCheck(tForm)
            ' Pumps for a full second, so the worker has time to send more commands if the pause
            ' failed.
            PumpUntil(Function() False, 1)
            Assert.Equal("Fortsetzen", tForm.btn_Start.Text)
            Assert.Equal(1, tOutput.Lines)
            ' Starts a worker only if none is busy; either way, the four commands counted below
            ' show that each file gets each command once.
            RunBehindLicenceCheck(tForm)
            PumpUntil(Function() tForm.ProgressName.Text = "Fertig!")
        Finally
            Console.SetOut(tConsole)
        End Try
        Assert.Equal("Fertig!", tForm.ProgressName.Text)
        Assert.Equal("2/2", tForm.ProgressCount.Text)
        Assert.Equal(4, tOutput.Lines)
        tForm.Close()
    End Sub

    ''' <summary>
    ''' Counts the commands that reach the CAD stand-in and runs an action after the first.
    ''' </summary>
    Private Class PausingWriter
        Inherits IO.StringWriter
        Public OnFirstLine As Action
        Public Lines As Integer

        ''' <summary>
        ''' Counts only WriteLine(String), which SendCommand's Console.WriteLine reaches; the action
        ''' runs once, when the count becomes 1.
        ''' </summary>
        Public Overrides Sub WriteLine(tValue As String)
            Lines += 1
            If Lines = 1 Then OnFirstLine()
        End Sub
    End Class
End Class
