' Stand-in for Microsoft.VisualBasic's Shell under Mono, which finds no program by a relative
' path written with backslashes: the path goes on with "/".
Module ShellPath
    Public Function Shell(PathName As String, Optional Style As AppWinStyle = AppWinStyle.MinimizedFocus) As Integer
        Return Interaction.Shell(PathName.Replace("\", "/"), Style)
    End Function
End Module
