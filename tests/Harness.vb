Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main window on the test's thread under the Windows Forms synchronization context, so
''' the worker's progress reports arrive here while the test pumps messages.
''' </summary>
Module Harness
    Function OpenForm() As BulkFileEditing
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim tForm As New BulkFileEditing
        tForm.Show()
        Application.DoEvents()
        Return tForm
    End Function

    Sub PumpUntil(tCondition As Func(Of Boolean), Optional tSeconds As Integer = 30)
        Dim tEnd As Date = Now.AddSeconds(tSeconds)
        While Not tCondition() AndAlso Now < tEnd
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Accepts the next dialog that opens, with what the test set in it beforehand or with the
    ''' file name typed into it.
    ''' </summary>
    Sub AcceptNextDialog(Optional tFileName As String = Nothing)
        Dim tTimer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler tTimer.Tick, Sub()
                                    Dim tDialog As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                    If tDialog.AcceptButton Is Nothing Then Return
                                    tTimer.Dispose()
                                    If tFileName IsNot Nothing Then
                                        tDialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = tFileName
                                    End If
                                    CType(tDialog.AcceptButton, Button).PerformClick()
                                End Sub
        tTimer.Start()
    End Sub

    Function Field(tName As String) As FieldInfo
        Return GetType(BulkFileEditing).GetField(tName, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' Makes a new folder holding the given files, named relative to it, each followed by its content.
    ''' </summary>
    Function MakeTree(ParamArray tNamesAndContents() As String) As String
        Dim tRoot As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(tRoot)
        For i As Integer = 0 To tNamesAndContents.Length - 1 Step 2
            Dim tPath As String = IO.Path.Combine(tRoot, tNamesAndContents(i))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(tPath))
            IO.File.WriteAllText(tPath, tNamesAndContents(i + 1))
        Next
        Return tRoot
    End Function

    ''' <summary>
    ''' Opens the window on a source folder with the CAD stand-in and a script, saving into the
    ''' target unless it is Nothing, and presses Start.
    ''' </summary>
    Function StartOn(tSource As String, tTarget As String, tCommands As String) As BulkFileEditing
        Dim tForm As BulkFileEditing = OpenForm()
        CBox_AutoRun.My.Settings.as_AutodeskInstallLocation = AcadStandIn
        tForm.txt_SourceDirectory.Text = tSource
        tForm.DoSave.Checked = tTarget IsNot Nothing
        tForm.txt_TargetDirectory.Text = tTarget
        tForm.txt_FileNameFilter.Text = "*.dwg|*.dxf"
        tForm.txt_FilterBox.Text = ""
        tForm.txt_ChosenCommands.Text = tCommands
        tForm.btn_Start.PerformClick()
        Return tForm
    End Function

    ''' <summary>
    ''' Does what the licence check guards in StartProcess, for a run begun behind it.
    ''' </summary>
    Sub RunBehindLicenceCheck(tForm As BulkFileEditing)
        Field("tCommands").SetValue(tForm, tForm.txt_ChosenCommands.Text)
        tForm.ProgressBar.Maximum = CType(Field("tFiles").GetValue(tForm), List(Of IO.FileInfo)).Count
        Field("tAsyncDoWork").SetValue(tForm, True)
        If Not tForm.AcadWorker.IsBusy Then tForm.AcadWorker.RunWorkerAsync()
    End Sub

    ReadOnly Property AcadStandIn As String
        Get
            Return IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/acad"))
        End Get
    End Property
End Module
