Imports System.Runtime.InteropServices

' Stand-in for the CAD program's automation object ("AutoCAD.Application"); the CAD program itself is
' a host and is not rebuilt here. It holds only the members AppManager calls: drawings are read and
' written as plain bytes, and each command that reaches a drawing is written to standard output.
<ProgId("AutoCAD.Application")>
Public Class AcadApplication
    Public ReadOnly Property Documents As New AcadDocuments

    ''' <summary>
    ''' Closes every drawing still open, as ending the CAD program does.
    ''' </summary>
    Public Sub Quit()
        Documents.OpenDocuments.Clear()
    End Sub
End Class

Public Class AcadDocuments
    Friend ReadOnly OpenDocuments As New List(Of AcadDocument)

    ''' <summary>
    ''' Raises an error, as the CAD program does, for a file that is not a drawing: a .dwg must begin
    ''' with the "AC10" version mark, a .dxf must hold a SECTION.
    ''' </summary>
    Public Function Open(tPath As String) As AcadDocument
        Dim tContent As Byte() = IO.File.ReadAllBytes(tPath)
        Dim tText As String = Text.Encoding.ASCII.GetString(tContent)
        Dim tIsDrawing As Boolean = False
        Select Case IO.Path.GetExtension(tPath).ToLower
            Case ".dwg"
                tIsDrawing = tText.StartsWith("AC10")
            Case ".dxf"
                tIsDrawing = tText.Contains("SECTION")
        End Select
        If Not tIsDrawing Then Throw New COMException("The drawing could not be opened: " & tPath)
        Return Track(New AcadDocument(Me, tContent))
    End Function

    Public Function Add() As AcadDocument
        Return Track(New AcadDocument(Me, New Byte() {}))
    End Function

    Private Function Track(tDocument As AcadDocument) As AcadDocument
        OpenDocuments.Add(tDocument)
        Return tDocument
    End Function
End Class

Public Class AcadDocument
    ReadOnly tOwner As AcadDocuments
    ReadOnly tContent As Byte()

    Friend Sub New(tOwner As AcadDocuments, tContent As Byte())
        Me.tOwner = tOwner
        Me.tContent = tContent
    End Sub

    Public Sub SendCommand(tCommand As String)
        Console.WriteLine(tCommand)
    End Sub

    Public Sub SaveAs(tPath As String)
        IO.File.WriteAllBytes(tPath, tContent)
    End Sub

    Public Sub Close(Optional tSaveChanges As Boolean = False)
        tOwner.OpenDocuments.Remove(Me)
    End Sub
End Class
