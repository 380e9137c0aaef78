Module UpdateHelper
    ' The folder that holds the movie folders, each laid out as <name>\Player\<name>\main.swf.
    Public MoviesFolder As String = CurDir() & "\"
    ' The number of movie tabs opened: Open counts it up, Close counts it down.
    Public OpenTabCount As Integer
End Module
