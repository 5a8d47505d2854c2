Imports System.IO
Imports System.Diagnostics

''' <summary>
''' Fresh working folders, and the built helpers of run/ started in them as GestorV2 starts them.
''' </summary>
Public Module Folders

    Public ReadOnly RunFolder As String = FindRunFolder()

    Private Function FindRunFolder() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(d.FullName, "Panel.slnx"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "run")
    End Function

    ''' <summary>A new empty folder, made the current folder.</summary>
    Public Function NewWorkFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "panel-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Return folder
    End Function

    Public Sub WriteLines(folder As String, name As String, ParamArray lines As String())
        Dim target = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        File.WriteAllLines(target, lines)
    End Sub

    ''' <summary>Runs run/NAME in the folder, Brazilian unless LANG is given, and waits for it to end by itself.</summary>
    Public Sub RunHelper(name As String, folder As String, Optional lang As String = "pt_BR.UTF-8")
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(RunFolder, name) & """")
        info.WorkingDirectory = folder
        info.UseShellExecute = False
        info.EnvironmentVariables("LANG") = lang
        Using p = Process.Start(info)
            If Not p.WaitForExit(30000) Then
                p.Kill()
                Throw New TimeoutException(name & " did not end")
            End If
        End Using
    End Sub

End Module
