' Stand-in for Visual Basic's Kill, compiled only off Windows: under Mono a leading dot is the
' hidden attribute, which SetAttr cannot clear, so the run-time Kill does not find such a file.
' This one deletes the file the path names, hidden or not.
Public Module KillStub

    Public Sub Kill(ByVal PathName As String)
        If Not System.IO.File.Exists(PathName) Then
            Throw New System.IO.FileNotFoundException("No file found matching " & PathName, PathName)
        End If
        System.IO.File.Delete(PathName)
    End Sub

End Module
