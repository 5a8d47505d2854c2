' Loads key text from a chain of local files into form text boxes and saves buy-stop, sell-stop
' and spread values to files, sometimes launching a local program afterwards. Ler_keys1 starts a
' chain: each reader fills its boxes and then calls the next, in the order 1, 2, 3, 4, 6, 7, 8.
' The chain ends at the first missing file or the first runtime error. The files MODL_05.EXE,
' MODL_06.EXE and MODL_07.EXE are read as text by Ler_keys6 to Ler_keys8, and the same names are
' run with Shell by the stop and spread routines.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Ler_keys1()
        ' Any runtime error jumps to label 10 and exits, so later readers in the chain never run,
        ' and the open reader is left unclosed.
        On Error GoTo 10
        ' When the file is missing, control falls through to label 10, so Ler_keys2 and the rest
        ' of the chain are skipped as well.
        If File.Exists("MODL_04.EXE") = True Then
            keipreid1.Text = ""
            keipreid2.Text = ""
            keipreid3.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            ' The relative path resolves against the process's current directory. The path is not
            ' tied to the executable's folder.
            Dim Fs9 As New FileStream("MODL_04.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            ' At most 210 physical lines are read. Past end of file, ReadLine gives Nothing, which
            ' VB compares equal to "", so short files are tolerated.
            For limta = 1 To 210
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                ' Lines that are empty or hold exactly one or two spaces are not counted. A line
                ' of three spaces, or a line with leading spaces before text, is still counted.
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    ' Strict bounds keep only contler 51, 52 and 53, three lines in total.
                    If contler > 50 And contler < 54 Then
                        keipreid3.Text = keipreid3.Text + tecla
                    End If
                    If contler < 50 Then
                        keipreid1.Text = keipreid1.Text + tecla
                    End If
                    ' contler can reach at most 210, so values 151–199 are reachable only if the
                    ' file has at least 151 non-blank lines among its first 210.
                    If contler > 150 And contler < 200 Then
                        keipreid2.Text = keipreid2.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            ' This jump is reached only after a successful read, and it is the only path to the
            ' next reader in the chain.
            GoTo 20
        End If
10:     Exit Sub
20:
        Ler_keys2()
    End Sub
    Private Sub Ler_keys2()
        On Error GoTo 10
        If File.Exists("MODL_03.EXE") = True Then
            keipreid4.Text = ""
            keipreid5.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_03.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 210
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    If contler < 50 Then
                        keipreid4.Text = keipreid4.Text + tecla
                    End If
                    If contler > 150 And contler < 200 Then
                        keipreid5.Text = keipreid5.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
        Ler_keys3()
    End Sub
    ''' <summary>
    ''' Reads MODL_02.EXE with the same line windows as Ler_keys2, targeting keipreid6 and
    ''' keipreid7, and then continues the chain.
    ''' </summary>
    Private Sub Ler_keys3()
        On Error GoTo 10
        If File.Exists("MODL_02.EXE") = True Then
            keipreid6.Text = ""
            keipreid7.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_02.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 210
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    If contler < 50 Then
                        keipreid6.Text = keipreid4.Text + tecla
                    End If
                    If contler > 150 And contler < 200 Then
                        keipreid7.Text = keipreid5.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
        Ler_keys4()
    End Sub
    ''' <summary>
    ''' Reads MODL_01.EXE with the same windows, targeting keipreid8 and keipreid9, and then hands
    ''' off to Ler_keys6.
    ''' </summary>
    Private Sub Ler_keys4()
        On Error GoTo 10
        If File.Exists("MODL_01.EXE") = True Then
            keipreid8.Text = ""
            keipreid9.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_01.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 210
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    If contler < 50 Then
                        keipreid8.Text = keipreid4.Text + tecla
                    End If
                    If contler > 150 And contler < 200 Then
                        keipreid9.Text = keipreid5.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
        Ler_keys6()
    End Sub
    ''' <summary>
    ''' Reads up to 100 lines of MODL_05.EXE. Seven disjoint windows of non-blank lines are joined
    ''' into keipreid10, in file order: 1–9, 16, 31–34, 51, 62–65, 71–74 and 81–89. That makes 32
    ''' lines in total.
    ''' </summary>
    Private Sub Ler_keys6()
        On Error GoTo 10
        If File.Exists("MODL_05.EXE") = True Then
            keipreid10.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_05.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 100
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    ' The windows do not overlap, so each kept line is appended exactly once.
                    ' Lines between windows, such as 10–15, are dropped.
                    If contler > 0 And contler < 10 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 15 And contler < 17 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 30 And contler < 35 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 50 And contler < 52 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 61 And contler < 66 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 70 And contler < 75 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                    If contler > 80 And contler < 90 Then
                        keipreid10.Text = keipreid10.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
        ' Ler_keys7 and Ler_keys8 repeat this same windowing for MODL_06.EXE and MODL_07.EXE.
        Ler_keys7()
    End Sub
    Private Sub Ler_keys7()
        On Error GoTo 10
        If File.Exists("MODL_06.EXE") = True Then
            keipreid11.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_06.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 100
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    If contler > 0 And contler < 10 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 15 And contler < 17 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 30 And contler < 35 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 50 And contler < 52 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 61 And contler < 66 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 70 And contler < 75 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                    If contler > 80 And contler < 90 Then
                        keipreid11.Text = keipreid11.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
        ' The chain ends at Ler_keys8.
        Ler_keys8()
    End Sub
    Private Sub Ler_keys8()
        On Error GoTo 10
        If File.Exists("MODL_07.EXE") = True Then
            keipreid12.Text = ""
            Dim limta As Long
            Dim tecla As String
            Dim contler As Long
            contler = 0
            Dim Fs9 As New FileStream("MODL_07.EXE", FileMode.Open)
            Dim leI9 As New StreamReader(Fs9)
            For limta = 1 To 100
                tecla = ""
                tecla = UCase(leI9.ReadLine())
                If tecla <> "" _
                   And tecla <> " " _
                   And tecla <> "  " _
                Then
                    contler = contler + 1
                    If contler > 0 And contler < 10 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 15 And contler < 17 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 30 And contler < 35 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 50 And contler < 52 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 61 And contler < 66 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 70 And contler < 75 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                    If contler > 80 And contler < 90 Then
                        keipreid12.Text = keipreid12.Text + tecla
                    End If
                End If
                tecla = ""
            Next
            contler = 0
            leI9.Close()
            GoTo 20
        End If
10:     Exit Sub
20:
    End Sub


    ''' <summary>
    ''' Saves the buy-stop value under the current currency name. The local copy is always written.
    ''' A server copy is written and announced only when none exists yet.
    ''' </summary>
    Private Sub COMPRAR_SOB_STOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPRAR_SOB_STOP.Click
        On Error GoTo 10
        Dim escritor_stop As StreamWriter
        ' FileMode.Create truncates any earlier local stop file, so each click replaces the saved
        ' value instead of adding to it.
        Dim arquivo_stop = New FileStream(MOEDA_CORRENT.Text + ".MODLE_17D", FileMode.Create)
        escritor_stop = New StreamWriter(arquivo_stop)
        escritor_stop.WriteLine(sub_som_stplc.Text)
        escritor_stop.Close()
        ' An existing server file is left untouched. In that case there is no beep and no launch.
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_17D") = False Then
            Dim arquivo_stop_serv = New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_17D", FileMode.Create)
            Dim escritor_stop_serv As StreamWriter
            escritor_stop_serv = New StreamWriter(arquivo_stop_serv)
            escritor_stop_serv.WriteLine(sub_som_stplc.Text)
            escritor_stop_serv.Close()
            ' The beep and the launch happen only when this click created the server file.
            Beep()
            ' MODL_05.EXE is launched only when all three conditions hold: the checkbox is ticked,
            ' ATIVA_EM_TS holds exactly "0" and the file exists.
            If ativ_cloner.Checked = True Then
                If ATIVA_EM_TS.Text = "0" Then
                    If System.IO.File.Exists("MODL_05.EXE") = True Then
                        Shell("MODL_05.EXE", vbMinimizedFocus)
                    End If
                End If
            End If
        End If
10:     Exit Sub
    End Sub

    ''' <summary>
    ''' Mirrors the buy-stop handler for the sell stop. It uses sub_som_stplv, the .MODLE_18D
    ''' extension and MODL_06.EXE.
    ''' </summary>
    Private Sub VENDER_SOB_STOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VENDER_SOB_STOP.Click
        On Error GoTo 10
        Dim escritor_stop As StreamWriter
        Dim arquivo_stop = New FileStream(MOEDA_CORRENT.Text + ".MODLE_18D", FileMode.Create)
        escritor_stop = New StreamWriter(arquivo_stop)
        escritor_stop.WriteLine(sub_som_stplv.Text)
        escritor_stop.Close()
        ' The server path is built by plain concatenation, so LOCAL_SERV.Text must carry its own
        ' trailing separator if it names a folder.
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_18D") = False Then
            Dim arquivo_stop_serv = New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_18D", FileMode.Create)
            Dim escritor_stop_serv As StreamWriter
            escritor_stop_serv = New StreamWriter(arquivo_stop_serv)
            escritor_stop_serv.WriteLine(sub_som_stplv.Text)
            escritor_stop_serv.Close()
            Beep()
            If ativ_cloner.Checked = True Then
                If ATIVA_EM_TS.Text = "0" Then
                    If System.IO.File.Exists("MODL_06.EXE") = True Then
                        Shell("MODL_06.EXE", vbMinimizedFocus)
                    End If
                End If
            End If
        End If
10:     Exit Sub
    End Sub

    ''' <summary>
    ''' Sends the maximum spread to the server only when acc_SERV_OK is 1. The server file is always
    ''' overwritten here, unlike the stop handlers.
    ''' </summary>
    Private Sub SPREDY_ENVRY()
        On Error GoTo 10
        ' The text box value is converted to a number for the comparison. Non-numeric text raises
        ' an error, which the handler above turns into a silent exit.
        If acc_SERV_OK.Text = 1 Then
            Dim aspreadymass As StreamWriter
            ' FileMode.Create replaces any earlier spread file for this currency on the server.
            Dim mydofs7 = New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_11D", FileMode.Create)
            aspreadymass = New StreamWriter(mydofs7)
            aspreadymass.WriteLine(Spready_max.Text)
            aspreadymass.Close()
            ' Unlike the stop handlers, this launch does not check ATIVA_EM_TS.
            If ativ_cloner.Checked = True Then
                If System.IO.File.Exists("MODL_07.EXE") = True Then
                    Shell("MODL_07.EXE", vbMinimizedFocus)
                End If
            End If
        End If
        ' This jump skips only the Exit Sub. Both paths end the sub, so the outcome is the same
        ' either way.
        GoTo 20
10:     Exit Sub
20:


    End Sub

End Class
