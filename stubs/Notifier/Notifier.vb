' Stand-in for MODL_04.EXE, the trade notifier GestorV2 starts after writing its one notification
' line ("*#B#...", "*#S#...", "*#CB#...", "*#CS#...") into MODL_04.CFG. The real one sends it as
' e-mail, which needs a mail server; this one appends it, with the time, to MODL_04_OUTBOX.TXT in
' the working folder, then ends.
Imports System.IO

Module Notifier

    Sub Main()
        If File.Exists("MODL_04.CFG") Then
            Dim line = File.ReadAllText("MODL_04.CFG").TrimEnd(ChrW(13), ChrW(10))
            File.AppendAllText("MODL_04_OUTBOX.TXT", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "  " & line & Environment.NewLine)
        End If
    End Sub

End Module
