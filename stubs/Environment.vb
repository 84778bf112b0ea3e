' Stand-in for the host's Windows cookie folder, compiled only off Windows: there
' System.Environment.GetFolderPath(SpecialFolder.Cookies) returns "". It answers frmMain's calls
' with "Cookies" in the user's data folder (XDG_DATA_HOME, by default ~/.local/share).
Public Class Environment

    Public Enum SpecialFolder
        Cookies
    End Enum

    Public Shared Function GetFolderPath(ByVal folder As SpecialFolder) As String
        Return System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData), "Cookies")
    End Function

End Class
