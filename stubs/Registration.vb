' Stand-in for the licence library ISH.RegUpdate: its licence server can't be reached here, so the
' check always refuses and no run starts from the Start button.
Namespace ISH.RegUpdate.Registration
    Public Class Registration
        Public Shared Function ISH_isregistered(tAppName As String, tAppNumber As String, tVersion As String, tBuildDate As String,
                                                tSwitch1 As Boolean, tSwitch2 As Boolean, tText As String, tSwitch3 As Boolean) As Boolean
            Return False
        End Function
    End Class
End Namespace
