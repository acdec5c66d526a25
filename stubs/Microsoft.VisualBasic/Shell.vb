' Stands in for Microsoft.VisualBasic.Interaction.Shell, which under Mono starts a program named
' by a Windows path (StartupPath & "\name.exe") with the backslash kept: the started program then
' takes the wrong folder for its own and fails to load its assemblies. A module in the global
' namespace wins over the imported one; this hands on to Mono's Shell with the separators mended.
Public Module ShellStandIn

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Return Interaction.Shell(PathName.Replace("\"c, IO.Path.DirectorySeparatorChar), Style, Wait, Timeout)
    End Function

End Module
