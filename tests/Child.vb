''' <summary>Runs a measurement from start to end in a process of its own, since the program ends it with End.</summary>
Public Module Child
    Sub Main(args() As String)
    End Sub
End Module
