' Replacement for MODL_05.EXE and MODL_06.EXE, which GestorV2's move-stop buttons start after
' writing the step as SYMBOL.MODLE_17D (buys) or SYMBOL.MODLE_18D (sells) in the working folder.
' Built once and laid out under both names: run as MODL_06.EXE it copies .MODLE_18D, else
' .MODLE_17D, for the symbol in MODLE_05.DLL, into every folder listed in MODLE_04.DLL (at most 100
' lines, upper-cased, each ending in its own separator), as MODL_03 does for the profit modes, then
' ends. A folder that cannot be written ends it there.
Imports System.IO
Imports System.Reflection

Module StopCopier

    Sub Main()
        Dim name = Path.GetFileName(Assembly.GetEntryAssembly().Location)
        Dim extension = If(UCase(name) = "MODL_06.EXE", ".MODLE_18D", ".MODLE_17D")
        If Not File.Exists("MODLE_04.DLL") Or Not File.Exists("MODLE_05.DLL") Then Return
        Dim symbol = UCase(File.ReadLines("MODLE_05.DLL").FirstOrDefault())
        If symbol = "" Or Not File.Exists(symbol & extension) Then Return
        Dim stepText = File.ReadAllText(symbol & extension)
        Try
            For Each folder In File.ReadLines("MODLE_04.DLL").Take(100).Select(Function(line) UCase(line))
                If folder <> "" And folder <> " " And folder <> "  " Then
                    ' A FileStream, which maps the folders' backslashes under MONO_IOMAP=all.
                    Using writer As New StreamWriter(New FileStream(folder & symbol & extension, FileMode.Create))
                        writer.Write(stepText)
                    End Using
                End If
            Next
        Catch ex As IOException
        End Try
    End Sub

End Module
