''' <summary>
''' Starts the CAD application and drives its open drawing through the automation object.
''' </summary>
Public Class AppManager
    Const ACADPROGID As String = "AutoCAD.Application"
    Dim tAcadApp As Object = Nothing
    Dim tAcadDoc As Object = Nothing

    ''' <summary>
    ''' Quits the CAD application started before, so a second call is the restart every N files,
    ''' then starts the executable and takes its automation object.
    ''' </summary>
    Sub GetAcad(ByRef tLocation As String, ByRef tParameters As String)
        If tAcadApp IsNot Nothing Then
            tAcadApp.Quit()
            tAcadApp = Nothing
        End If
        Process.Start(New ProcessStartInfo(tLocation, tParameters) With {.UseShellExecute = False})
        tAcadApp = CreateObject(ACADPROGID)
    End Sub

    ''' <summary>
    ''' False when the CAD application refuses the file.
    ''' </summary>
    Function OpenFile(ByRef tPath As String) As Boolean
        Try
            tAcadDoc = tAcadApp.Documents.Open(tPath)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function NewFile() As Boolean
        Try
            tAcadDoc = tAcadApp.Documents.Add()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Sub Command(ByRef tText As String)
        tAcadDoc.SendCommand(tText)
    End Sub

    Sub SaveFileAs(ByRef tPath As String)
        tAcadDoc.SaveAs(tPath)
    End Sub

    ''' <summary>
    ''' Closes the drawing without saving it.
    ''' </summary>
    Sub CloseFile()
        tAcadDoc.Close(False)
        tAcadDoc = Nothing
    End Sub
End Class
