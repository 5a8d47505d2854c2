Imports System.IO
Imports System.Diagnostics
Imports Xunit

''' <summary>
''' Exit ends the whole process, so it runs in a child: "PanelTests.exe exit" opens the panel,
''' clicks Exit and ticks, printing the window width it sets on each tick until the panel ends it.
''' </summary>
Public Module ExitRun

    Public Function Main(args As String()) As Integer
        Dim panel As New PanelDriver()
        panel.Tick(60)
        panel.Invoke("Button1_Click")
        For i = 1 To 100
            panel.Tick()
            Console.WriteLine(panel.Field("largura_tela"))
        Next
        Return 3
    End Function

End Module

Public Class ExitTests

    <Fact>
    Public Sub Exit_shrinks_the_window_and_ends_the_program()
        Dim info As New ProcessStartInfo("mono", """" & GetType(ExitTests).Assembly.Location & """ exit")
        info.WorkingDirectory = NewWorkFolder()
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p = Process.Start(info)
            Dim widths = p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(AddressOf Integer.Parse).ToList()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Assert.Equal(Enumerable.Range(1, 57).Select(Function(i) 576 - 10 * i), widths)
        End Using
    End Sub

End Class
