' Stand-in for PowerPoint and the VSTO runtime: the start of the host program.
Public Module Host
    Public Sub Main()
    End Sub
End Module
