' Stand-in for System.IO.File.Exists, built into GestorV2 and MODL_01 (the only File member they
' call). Under Mono 6.8 with MONO_IOMAP=all a FileStream maps the code's backslash paths
' (MQL4\Files\...), but File.Exists does not and answers False for every such file. This one
' answers as File.Exists does for the path as written, else for the path with its backslashes
' read as separators.
Namespace Global.System.IO

    Friend NotInheritable Class File

        Public Shared Function Exists(path As String) As Boolean
            Try
                Return New FileInfo(path).Exists OrElse New FileInfo(path.Replace("\"c, "/"c)).Exists
            Catch
                Return False
            End Try
        End Function

    End Class

End Namespace
