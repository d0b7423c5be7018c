' A Windows Forms front end that runs the same command script against many drawing files in turn,
' driving Acad through AppManager on a BackgroundWorker. StartProcess collects and filters the
' files from the source folder, snapshots the script into tCommands and starts AcadWorker.
' AcadWorker_DoWork opens each file, runs the commands through AcadCommandStuff, optionally saves
' under the target folder, closes it and logs each step with LogAThing. Progress reaches the UI
' thread through ReportProgress, and UpdateProgressName unlocks the form when it sees the done
' codeword. Stop only clears tAsyncDoWork, which pauses the worker between commands; pressing
' Start again sets it back and the same worker carries on.
Imports System.Threading
Imports System.Text

Public Class BulkFileEditing
    ReadOnly SOFTWARECHOICES As String() = {"AutoCAD 2019", "AutoCAD 2020"}
    Const SOFTWAREDEFAULT = 1 'AutoCAD2020 is Default value
    ''' <summary>
    ''' A rooted path under the user's Documents folder, so passing it to CreateFolderIfNotExists
    ''' leaves it unchanged, because Path.Combine returns a rooted second argument as is.
    ''' </summary>
    ReadOnly SCRIPTSFOLDER As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\BFE_Scripts"
    Const LOGFOLDER As String = "Logs"
    Const LOGFILENAME As String = "BFE-log-"
    Dim tIsAllowedToStart As Boolean = False
    Dim tCurrentPID As Integer = Nothing
    Dim tAcadProcesses As Process()
    Dim tSoftwareChoice As String = Nothing
    Dim tWaitingForAcadBootup As Boolean = Nothing
    Dim tAcadUsable As Boolean = Nothing
    Dim tAsyncHasBeenStarted As Boolean = Nothing
    ''' <summary>
    ''' Pause flag shared by the UI thread and the worker: StopInterop clears it, StartProcess sets
    ''' it, and AcadCommandStuff spins while it is False.
    ''' </summary>
    Dim tAsyncDoWork = True
    Dim tCurrFileName As String = Nothing
    ''' <summary>
    ''' Count of files already handled, whether or not they loaded; it is reset only when tFiles is
    ''' rebuilt, so a resumed run keeps counting.
    ''' </summary>
    Dim tCurrProgress As Integer = 0
    Dim tDoneCodewort As String = "D"
    Dim tProgressString As String = ""
    ''' <summary>
    ''' The work queue, filled by StartProcess and set to Nothing by the worker when a run ends,
    ''' which makes the next Start enumerate the source folder afresh.
    ''' </summary>
    Dim tFiles As New List(Of System.IO.FileInfo)
    ''' <summary>
    ''' Snapshot of the script box taken at start, so the worker and the save-script actions use the
    ''' commands of the running job rather than later edits.
    ''' </summary>
    Dim tCommands As String = Nothing
    Dim testfile As String = Nothing
    ''' <summary>
    ''' Shared, so one log path exists per process; it is set at the start of each run, and
    ''' FormClosing reads it.
    ''' </summary>
    Public Shared tLogFullPath As String = Nothing
    Dim tContext As SynchronizationContext
    Dim tLogData As New StringBuilder
    Dim tStartTime As Date
    Private Sub BulkFileEditing_Load(sender As Object, e As EventArgs) Handles Me.Load
        My.Settings.Reload()
        btn_Stop.Enabled = False
        btn_Start.Enabled = True
        CheckIfSrcExistsAndUpdateUiAccordingly()


        SoftwareChooser.Items.Clear()
        SoftwareChooser.Items.AddRange(SOFTWARECHOICES)
        SoftwareChooser.SelectedIndex = SOFTWAREDEFAULT
        drp_FileDeepnessSelector.SelectedIndex = 1

        LoadScriptDialog.InitialDirectory = SCRIPTSFOLDER
        SaveScriptDialog.InitialDirectory = SCRIPTSFOLDER
        Me.tContext = SynchronizationContext.Current
    End Sub



    Private Sub AcadWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles AcadWorker.DoWork
        If tFiles.Count > 0 Then
            Dim AppMngr As New AppManager
            tStartTime = Now
            ' Each run gets its own file in the Logs folder under the application directory, named
            ' BFE-log- plus the start time as yyyyMMdd-HHmmss.
            tLogFullPath = GetFolderPath(LOGFOLDER) & "\" & LOGFILENAME & Format(tStartTime, "yyyyMMdd-HHmmss") & ".log"
            CreateFolderIfNotExists(LOGFOLDER)
            ' Creates an empty file and disposes the handle at once, so that the later
            ' AppendAllText calls can open it.
            System.IO.File.Create(tLogFullPath).Dispose()

            ' Written without the leading carriage return, so the log does not begin with an empty
            ' line.
            LogAThing("Logging Started", False)
            Dim tFileIndex As Integer = 0
            For Each fi In tFiles
                tCurrFileName = fi.FullName

                ' Acad is started for the first file and restarted every
                ' as_AmountOfFilesTillAcadRestart files; with a setting of 5 that happens at
                ' indexes 0, 5, 10 and so on. OrElse keeps the Mod from running for index 0, but
                ' any later file needs the setting to be nonzero.
                If tFileIndex = 0 OrElse tFileIndex Mod My.Settings.as_AmountOfFilesTillAcadRestart = 0 Then
                    If tFileIndex = 0 Then
                        'Log Acad Starting
                        LogAThing("Acad Starting")
                    Else
                        'Log Acad Restarting
                        LogAThing("Acad Restarting")
                    End If

                    tWaitingForAcadBootup = True
                    AppMngr.GetAcad(My.Settings.as_AutodeskInstallLocation, My.Settings.as_AutodeskParameters)
                    tWaitingForAcadBootup = False

                    'Log Acad started
                    LogAThing("Acad Started")
                End If

                Dim tFileLoadState As Boolean = False
                ' Only .dxf and .dwg are opened as files; any other matched file gets a new empty
                ' drawing instead, and the script still runs against it with %FILENAME% set to its
                ' path.
                Select Case fi.Extension.ToLower
                    Case ".dxf", ".dwg"
                        tFileLoadState = AppMngr.OpenFile(fi.FullName)
                    Case Else
                        tFileLoadState = AppMngr.NewFile()
                End Select
                ' A file that fails to load is logged and skipped, but it still advances
                ' tCurrProgress, so the bar reaches its maximum.
                If tFileLoadState Then

                    AcadCommandStuff(AppMngr)
                    For i As Integer = 10 To 0 Step -1
                        If Not tAsyncDoWork AndAlso i > 0 Then
                            'wait
                        Else
                            Exit For
                        End If
                    Next
                    If DoSave.Checked Then
                        Dim SrcRelativeFilePath As String = fi.FullName
                        Dim tSrcDirectory As String = txt_SourceDirectory.Text

                        If Not tSrcDirectory = Nothing Then
                            SrcRelativeFilePath = SrcRelativeFilePath.Remove(0, tSrcDirectory.Length)
                        End If


                        Dim tTgtFilePath As String = txt_TargetDirectory.Text & SrcRelativeFilePath

                        ' The target path is rooted, so GetFolderPath returns it unchanged and the
                        ' subfolder is created in the target tree, not under the application
                        ' directory.
                        CreateFolderIfNotExists(System.IO.Path.GetDirectoryName(tTgtFilePath))
                        AppMngr.SaveFileAs(tTgtFilePath)
                        LogAThing("File Saved", True)
                    End If
                    AppMngr.CloseFile()
                    LogAThing("File Closed", True)
                Else
                    LogAThing("file could not be opened - " & fi.FullName)
                End If

                tCurrProgress += 1
                tFileIndex += 1
            Next

            ' Measured from tStartTime, so it covers Acad start-ups and restarts as well as file
            ' work.
            Dim tTotalTime As TimeSpan = Now.Subtract(tStartTime)
            LogAThing("Total Time: " + tTotalTime.ToString, True)
            System.IO.File.AppendAllText(tLogFullPath, tLogData.ToString)
        End If
        ' The value "D" tells UpdateProgressName the run is done, also when there were no files; a
        ' full file path never equals it.
        tCurrFileName = tDoneCodewort
        AcadWorker.ReportProgress(0, ProgressReport.NewFile)

        tCurrentPID = Nothing
        tFiles = Nothing
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. NewCommand reports are accepted but change nothing; only NewFile
    ''' refreshes the label and the bar.
    ''' </summary>
    Private Sub AcadWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles AcadWorker.ProgressChanged
        Select Case e.UserState
            Case ProgressReport.NewCommand
            Case ProgressReport.NewFile
                Me.UpdateProgressName()
        End Select
    End Sub
    Public Enum ProgressReport
        NewFile
        NewCommand
    End Enum
    Private Sub btn_Start_Click(sender As Object, e As EventArgs) Handles btn_Start.Click
        My.Settings.Save()
        StartProcess()
    End Sub
    Private Sub btn_Stop_Click(sender As Object, e As EventArgs) Handles btn_Stop.Click
        StopInterop()
    End Sub
    Private Sub SoftwareChooser_SelectedIndexChanged(sender As Object, e As EventArgs)
        tSoftwareChoice = SoftwareChooser.SelectedItem
    End Sub
    ''' <summary>
    ''' Does not cancel the worker. It clears the pause flag, so the worker stops after its current
    ''' command, and it relabels Start as "Fortsetzen" (continue) so the next click resumes the same
    ''' run.
    ''' </summary>
    Private Sub StopInterop()
        btn_Start.Text = "Fortsetzen"
        btn_Start.Enabled = True
        btn_Stop.Enabled = False
        tAsyncDoWork = False
    End Sub
    Private Sub SourceDirectory_Click(sender As Object, e As EventArgs) Handles btn_SourceDirectory.Click
        Dim Result As DialogResult = FolderBrowserDialog.ShowDialog()
        If Result = DialogResult.OK Then
            txt_SourceDirectory.Text = FolderBrowserDialog.SelectedPath
        End If
    End Sub
    Private Sub SourceFileDirectoryTB_TextChanged(sender As Object, e As EventArgs) Handles txt_SourceDirectory.TextChanged
        CheckIfSrcExistsAndUpdateUiAccordingly()
    End Sub
    Private Sub TargetDirectory_Click(sender As Object, e As EventArgs) Handles btn_TargetDirectory.Click
        Dim Result As DialogResult = FolderBrowserDialog.ShowDialog()
        If Result = DialogResult.OK Then
            txt_TargetDirectory.Text = FolderBrowserDialog.SelectedPath
        End If
    End Sub
    Private Sub TargetDirectoryTB_TextChanged(sender As Object, e As EventArgs) Handles txt_TargetDirectory.TextChanged
        CheckIfSrcExistsAndUpdateUiAccordingly()
    End Sub
    Private Sub AutodeskLocationBTN_Click(sender As Object, e As EventArgs) Handles btn_AutodeskLocation.Click
        Dim Result As DialogResult = AutodeskLocator.ShowDialog()
        If Result = DialogResult.OK Then
            txt_AcadLocation.Text = AutodeskLocator.FileName
        End If
    End Sub
    ''' <summary>
    ''' Target folder inputs are only usable while saving is on, because DoWork reads the target
    ''' only when DoSave is checked.
    ''' </summary>
    Private Sub DoSave_CheckedChanged(sender As Object, e As EventArgs) Handles DoSave.CheckedChanged
        Select Case DoSave.Checked
            Case True
                btn_TargetDirectory.Enabled = True
                txt_TargetDirectory.Enabled = True
            Case False
                btn_TargetDirectory.Enabled = False
                txt_TargetDirectory.Enabled = False
        End Select

    End Sub
    ''' <summary>
    ''' Opposite of CloseEnable; the two toggle the same five controls between the idle and running
    ''' states.
    ''' </summary>
    Private Sub StartEnable()
        btn_Start.Enabled = True
        btn_Stop.Enabled = False
        SoftwareChooser.Enabled = True
        txt_ChosenCommands.Enabled = True
        DoSave.Enabled = True
    End Sub
    Private Sub CloseEnable()
        btn_Stop.Enabled = True
        btn_Start.Enabled = False
        SoftwareChooser.Enabled = False
        txt_ChosenCommands.Enabled = False
        DoSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Called on the UI thread for each NewFile report, and once more at the end of the run with
    ''' the done codeword.
    ''' </summary>
    Private Sub UpdateProgressName()
        Dim tName As String
        If tCurrFileName = tDoneCodewort Then
            tName = "Fertig!"
            StartEnable()
            ' Frees the inputs that StartProcess locked, the target ones only while saving is on.
            btn_SourceDirectory.Enabled = True
            btn_TargetDirectory.Enabled = DoSave.Checked
            btn_LoadScript.Enabled = True
            btn_AutodeskLocation.Enabled = True
            txt_SourceDirectory.Enabled = True
            txt_TargetDirectory.Enabled = DoSave.Checked
            txt_FileNameFilter.Enabled = True
            txt_FilterBox.Enabled = True
            txt_AcadLocation.Enabled = True
            txt_AcadParameters.Enabled = True
            drp_FileDeepnessSelector.Enabled = True
            nmbr_AcadLoops.Enabled = True
        Else
            ' Strips the source prefix but keeps its trailing backslash; with source C:\src\ (7
            ' characters) it removes 6, so C:\src\a.dwg shows as "...\a.dwg".
            tName = "Datei in Bearbeitung: ..." + tCurrFileName.Remove(0, txt_SourceDirectory.Text.Length - 1)
        End If
        ProgressName.Text = tName
        Me.UpdateProgressBar()
    End Sub
    Private Sub UpdateProgressBar()
        ' tCurrProgress is raised after a file finishes, so while file n is shown the bar still
        ' reads n-1, and it reaches Maximum only with the final report.
        ProgressBar.Value = tCurrProgress
        ProgressCount.Text = ProgressBar.Value & "/" & ProgressBar.Maximum
    End Sub
    ''' <summary>
    ''' Runs at load and whenever either folder box changes. It allows starting only while the
    ''' source folder exists, regardless of the target.
    ''' </summary>
    Private Sub CheckIfSrcExistsAndUpdateUiAccordingly()
        Dim tDoesSrcExist As Boolean
        tDoesSrcExist = System.IO.Directory.Exists(txt_SourceDirectory.Text)
        If tDoesSrcExist Then
            tIsAllowedToStart = True
            StartEnable()
        Else
            tIsAllowedToStart = False
            CloseEnable()
        End If
    End Sub
    Private Sub SaveScript_Click(sender As Object, e As EventArgs) Handles btn_SaveScript.Click
        SaveScript()
    End Sub
    Private Sub SaveAsBtn_Click(sender As Object, e As EventArgs) Handles SaveAsBtn.Click
        SaveAsScript()
    End Sub


    Private Sub LoadScript_Click(sender As Object, e As EventArgs) Handles btn_LoadScript.Click
        LoadScript()
    End Sub


    ''' <summary>
    ''' Once a file name is known from an earlier save, later saves overwrite that file without
    ''' asking; only the first save opens the dialog.
    ''' </summary>
    Private Sub SaveScript()
        Dim tCommands As String = ""
        If Me.tAsyncHasBeenStarted Then
            tCommands = Me.tCommands
        Else
            tCommands = txt_ChosenCommands.Text
        End If

        If Not SaveScriptDialog.FileName = String.Empty Then
            System.IO.File.WriteAllText(SaveScriptDialog.FileName, tCommands)
        Else
            CreateFolderIfNotExists(SCRIPTSFOLDER)
            Dim Result As DialogResult = SaveScriptDialog.ShowDialog()
            If Result = DialogResult.OK Then
                Dim tSelectedFilePath As String = SaveScriptDialog.FileName
                ' The dialog returns a full path, so Path.Combine yields it unchanged;
                ' SCRIPTSFOLDER matters only as the dialog's starting folder.
                Dim tSelectedFileName As String = IO.Path.Combine(SCRIPTSFOLDER, tSelectedFilePath)
                ' Create followed by AppendAllText replaces any existing content instead of adding
                ' to it.
                IO.File.Create(tSelectedFileName).Dispose()
                IO.File.AppendAllText(tSelectedFileName, tCommands)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as SaveScript, except that it always asks for a file name.
    ''' </summary>
    Private Sub SaveAsScript()
        Dim tCommands As String = ""
        If Me.tAsyncHasBeenStarted Then
            tCommands = Me.tCommands
        Else
            tCommands = txt_ChosenCommands.Text
        End If

        CreateFolderIfNotExists(SCRIPTSFOLDER)

        Dim Result As DialogResult = SaveScriptDialog.ShowDialog()
        If Result = DialogResult.OK Then
            Dim tSelectedFilePath As String = SaveScriptDialog.FileName
            Dim tSelectedFileName As String = IO.Path.Combine(SCRIPTSFOLDER, tSelectedFilePath)
            IO.File.Create(tSelectedFileName).Dispose()
            IO.File.AppendAllText(tSelectedFileName, tCommands)
        End If

    End Sub

    Private Sub LoadScript()
        Dim ScriptContent As String = Nothing

        CreateFolderIfNotExists(SCRIPTSFOLDER)

        Dim Result As DialogResult = LoadScriptDialog.ShowDialog()
        If Result = DialogResult.OK Then
            ScriptContent = My.Computer.FileSystem.ReadAllText(LoadScriptDialog.FileName)
            ' The loaded script is appended to the existing commands rather than replacing them. A
            ' line feed is inserted only when the last line has text, so the new script starts on
            ' its own line without leaving an empty line between.
            If txt_ChosenCommands.Text.Length = 0 Then
                txt_ChosenCommands.Text = ScriptContent
            ElseIf txt_ChosenCommands.Lines.Last.Length = 0 Then
                txt_ChosenCommands.Text &= ScriptContent
            Else
                txt_ChosenCommands.Text &= vbLf & ScriptContent
            End If

        End If
    End Sub
    ''' <summary>
    ''' Relative names such as Logs resolve under the application directory; rooted paths are used
    ''' as given.
    ''' </summary>
    Sub CreateFolderIfNotExists(ByRef tFolderName As String)
        Dim tFolderPath As String = GetFolderPath(tFolderName)
        If Not System.IO.Directory.Exists(tFolderPath) Then System.IO.Directory.CreateDirectory(tFolderPath)
    End Sub
    Function GetFolderPath(ByRef tFolderName As String) As String
        Return System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, tFolderName)
    End Function
    ''' <summary>
    ''' Each entry is written straight to the file and starts with a carriage return (vbCr only)
    ''' unless tNewLine is False. tLogFullPath must already be set, which AcadWorker_DoWork does
    ''' before its first call.
    ''' </summary>
    Sub LogAThing(ByRef tText As String, Optional ByRef tNewLine As Boolean = True)
        Dim tNewLineVariable As String = vbCr
        If Not tNewLine Then
            tNewLineVariable = String.Empty
        End If
        Dim tTime As String = Format(Now, "HH:mm:ss")
        System.IO.File.AppendAllText(tLogFullPath, tNewLineVariable & tTime & " " & tText)
    End Sub

    ''' <summary>
    ''' Runs on the worker thread for each successfully loaded file. It reports the file to the UI,
    ''' then sends each non-blank script line to Acad in order.
    ''' </summary>
    Private Sub AcadCommandStuff(ByVal AppMngr As AppManager)
        AcadWorker.ReportProgress(0, ProgressReport.NewFile)


        Dim tLogMsg As String = "Loaded File: " & tCurrFileName
        LogAThing(tLogMsg)
        Dim CommandLines() As String
        If tCommands <> Nothing Then
            ' One command per line of the script box; blank or whitespace-only lines are skipped
            ' below.
            CommandLines = tCommands.Split(vbLf)
        Else
            Return
        End If
        For Each Cmd In CommandLines
            If Not Cmd.Trim = String.Empty Then
                tLogMsg = "before Report Cmd " & Cmd
                LogAThing(tLogMsg)

                AcadWorker.ReportProgress(0, ProgressReport.NewCommand)

                tLogMsg = "After Report Cmd " & Cmd
                LogAThing(tLogMsg)

                ' A semicolon stands for Enter, as the tooltip asks, and %FILENAME% becomes the
                ' current full path; for example "_ZOOM;E;" is sent as _ZOOM, Enter, E, Enter.
                AppMngr.Command(Cmd.Replace(";", vbCr).Replace("%FILENAME%", tCurrFileName))
                tLogMsg = "Command Executed: " & Cmd
                LogAThing(tLogMsg)

                ' The pause point: after Stop the worker waits here, after the command that was
                ' running, until Start sets tAsyncDoWork again.
                While Not tAsyncDoWork
                    'wait
                End While
            End If
        Next
    End Sub
    Private Sub BulkFileEditing_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Puts the commands of the last run back into the box before the settings are saved.
        If Not tCommands Is Nothing Then
            txt_ChosenCommands.Text = tCommands
        End If
        My.Settings.Save()
        Try

            ' Any exception, including the case where no run happened and tLogFullPath is Nothing,
            ' is caught and ignored so that closing always succeeds.
            If System.IO.File.ReadAllLines(BulkFileEditing.tLogFullPath).Count < 2 Then System.IO.File.AppendAllText(BulkFileEditing.tLogFullPath, tLogData.ToString)

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SourceDirectoryTB_Leave(sender As Object, e As EventArgs) Handles txt_SourceDirectory.Leave
        Me.AddBackSlashToPathsIfNeeded()
    End Sub
    ''' <summary>
    ''' Accepts a drop only when the first dropped item is a .lnk or .exe; anything else gets no
    ''' drop effect.
    ''' </summary>
    Private Sub AutodeskLocationTB_DragEnter(sender As Object, e As DragEventArgs) Handles txt_AcadLocation.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim tDroppedFile As Object = e.Data.GetData("FileName")(0)
            Dim tExtensions() As String = {".lnk", ".exe"}
            If tExtensions.Any(Function(tElem) tElem = IO.Path.GetExtension(tDroppedFile).ToLower) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        End If
    End Sub

    Private Sub AutodeskLocationTB_DragDrop(sender As Object, e As DragEventArgs) Handles txt_AcadLocation.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim AppLocation As String
            Dim AppLocParameters As String
            Dim tDroppedFiles As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())

            AppLocation = String.Empty
            AppLocParameters = String.Empty
            Dim tDroppedFile As Object
            tDroppedFile = e.Data.GetData("FileName")(0)

            ' A shortcut is resolved through the WScript.Shell COM object into its target and
            ' arguments. A dropped .exe gets its full path and clears the parameters, and any
            ' other extension leaves both boxes empty.
            Select Case IO.Path.GetExtension(tDroppedFile).ToLower
                Case ".lnk"
                    Dim shortcut = CreateObject("WScript.Shell")
                    AppLocation = shortcut.CreateShortcut(tDroppedFiles.FirstOrDefault).TargetPath
                    AppLocParameters = shortcut.CreateShortcut(tDroppedFiles.FirstOrDefault).Arguments

                Case ".exe"
                    AppLocation = IO.Path.GetFullPath(tDroppedFile)
            End Select
            txt_AcadLocation.Text = AppLocation
            txt_AcadParameters.Text = AppLocParameters


        End If
    End Sub
    ''' <summary>
    ''' The trailing backslash is needed by the prefix arithmetic in AcadWorker_DoWork and
    ''' UpdateProgressName, which assumes the source text ends with a separator.
    ''' </summary>
    Sub AddBackSlashToPathsIfNeeded()
        If Not txt_SourceDirectory.Text = String.Empty Then
            If Not txt_SourceDirectory.Text.Last = "\" Then
                txt_SourceDirectory.Text &= "\"
            End If
        End If
        If Not txt_TargetDirectory.Text = String.Empty Then
            If Not txt_TargetDirectory.Text.Last = "\" Then
                txt_TargetDirectory.Text &= "\"
            End If
        End If
    End Sub

    Private Sub SaveScriptButton_MouseHover(sender As Object, e As EventArgs) Handles btn_SaveScript.MouseHover
        Me.ToolTipHelper.SetToolTip(btn_SaveScript, "Script Speichern")
    End Sub
    Private Sub LoadScriptButton_MouseHover(sender As Object, e As EventArgs) Handles btn_LoadScript.MouseHover
        Me.ToolTipHelper.SetToolTip(btn_LoadScript, "Script Laden")
    End Sub
    Private Sub txt_FileNameFilter_MouseHover(sender As Object, e As EventArgs) Handles txt_FileNameFilter.MouseHover
        Me.ToolTipHelper.SetToolTip(txt_FileNameFilter, "Multiple Dateiendungen mit ""|"" trennen; z.B: *.dwg|*.dxf")
    End Sub
    Private Sub txt_FilterBox_MouseHover(sender As Object, e As EventArgs) Handles txt_FilterBox.MouseHover
        Me.ToolTipHelper.SetToolTip(txt_FilterBox, "Multiple Filter mit ""|"" trennen; z.B: *Berger*|*Mustermann*")
    End Sub
    Private Sub txt_ChosenCommands_MouseHover(sender As Object, e As EventArgs) Handles txt_ChosenCommands.MouseHover
        Me.ToolTipHelper.SetToolTip(txt_ChosenCommands, "statt Leerzeichen und Enter-Tasten bitte das Symbol "";"" schreiben")
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
    End Sub
    Private Sub AcadParametersTB_TextChanged(sender As Object, e As EventArgs) Handles txt_AcadParameters.TextChanged
    End Sub

    ''' <summary>
    ''' Locks the inputs, builds and filters the file list, snapshots the commands, and starts the
    ''' worker, or resumes it when it is already running.
    ''' </summary>
    Private Sub StartProcess()
        Me.AddBackSlashToPathsIfNeeded()
        If DoSave.Checked Then
            CreateFolderIfNotExists(txt_TargetDirectory.Text)
        End If
        btn_SourceDirectory.Enabled = False
        btn_TargetDirectory.Enabled = False
        btn_LoadScript.Enabled = False
        btn_AutodeskLocation.Enabled = False
        txt_SourceDirectory.Enabled = False
        txt_TargetDirectory.Enabled = False
        txt_FileNameFilter.Enabled = False
        txt_FilterBox.Enabled = False
        txt_ChosenCommands.Enabled = False
        txt_AcadLocation.Enabled = False
        txt_AcadParameters.Enabled = False
        drp_FileDeepnessSelector.Enabled = False
        nmbr_AcadLoops.Enabled = False
        CloseEnable()

        Dim tSourceDir As New IO.DirectoryInfo(txt_SourceDirectory.Text)
        Dim tDeepness As Integer = drp_FileDeepnessSelector.SelectedIndex
        ' The list is Nothing only after a finished run; after a Stop it still holds the remaining
        ' job, so resuming keeps the list and the progress count.
        If tFiles Is Nothing Then
            tFiles = New List(Of IO.FileInfo)
            tCurrProgress = 0
        End If
        If tFiles.Count = 0 Then
            Dim tFileNameFilters() As String = txt_FileNameFilter.Text.Split("|"c)
            For Each tFileNameFilter In tFileNameFilters
                ' The selector index is used directly as the SearchOption: 0 is TopDirectoryOnly
                ' and 1 is AllDirectories, the default set at load. Each "|"-separated pattern is
                ' searched in turn.
                Dim tFoundFiles As IEnumerable(Of IO.FileInfo) = tSourceDir.EnumerateFiles(tFileNameFilter, tDeepness).ToArray
                tFiles.AddRange(tFoundFiles)
            Next
        End If

        Dim tIndicesToRemove As New List(Of Integer)
        Dim tFilters() As String = txt_FilterBox.Text.Split("|"c)
        If Not txt_FilterBox.Text = String.Empty Then
            For Each tFile In tFiles
                For Each tFilter In tFilters
                    ' A file is kept only if its lower-cased name without extension matches every
                    ' "|"-separated pattern with Like; failing any one marks it for removal.
                    If Not IO.Path.GetFileNameWithoutExtension(tFile.Name).ToLower Like tFilter.ToLower Then
                        tIndicesToRemove.Add(tFiles.IndexOf(tFile))
                        Exit For
                    End If
                Next
            Next
        End If

        Dim tRemovedCount As Integer = 0
        For Each tIndex In tIndicesToRemove
            ' The indexes were collected in ascending order, so each earlier removal shifts the
            ' rest down by one. For example, marks 1 and 3 become RemoveAt(1) and then
            ' RemoveAt(2).
            tFiles.RemoveAt(tIndex - tRemovedCount)
            tRemovedCount += 1
        Next

        Dim tAssemblyFile As New IO.FileInfo(Reflection.Assembly.GetExecutingAssembly().Location)
        ' The run is configured and the worker started only when this registration call returns
        ' True; otherwise the inputs stay locked.
        If ISH.RegUpdate.Registration.Registration.ISH_isregistered("CBox_AutoRun", "5931", "2", tAssemblyFile.LastWriteTime.ToString("yyyyMMdd"), False, True, "", False) Then
            tCommands = txt_ChosenCommands.Text
            ProgressBar.Minimum = 0
            ProgressBar.Maximum = tFiles.Count
            ProgressCount.Text = "0/" & ProgressBar.Maximum
            ProgressName.Visible = True
            ProgressBar.Visible = True
            ProgressCount.Visible = True
            tAsyncDoWork = True
            ' During a pause the worker is still busy, so it is not started a second time; setting
            ' tAsyncDoWork above is what lets it continue.
            If Not AcadWorker.IsBusy Then AcadWorker.RunWorkerAsync()
            tAsyncHasBeenStarted = True
        End If
    End Sub
End Class
