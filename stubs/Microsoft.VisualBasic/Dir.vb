''' <summary>
''' Stand-in for one member of Visual Basic's run-time library that gives another result under Mono:
''' Dir of a Windows path there returns the whole path (a backslash is no separator on Linux),
''' where Windows returns only the file name, as BackUpDB expects.
''' </summary>
Module VbRuntime
    Friend Function Dir(ByVal PathName As String) As String
        Dim found As String = FileSystem.Dir(PathName)
        Return found.Substring(found.LastIndexOf("\"c) + 1)
    End Function
End Module
