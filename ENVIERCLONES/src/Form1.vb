' Runs once at startup without showing a window. It reads a list of target path prefixes and up to
' four small order files from the working directory, then writes per-symbol signal files under
' every listed prefix. Each Ler_ routine loads one input file into form controls and arms a
' matching one-shot removal timer, whose tick deletes that input file and disarms itself. Timer1
' polls the four removal timers and ends the process once none is still armed. Any error raised
' directly in Form1_Load also ends the process.
Imports System.IO
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        On Error GoTo err_
        Me.Visible = False

        ' Every timer starts disarmed. The Ler_ routines below re-arm only those whose input file
        ' exists, and Timer1 later relies on that to decide when to exit.
        Timer1.Enabled = False
        REMOV_COOMP.Enabled = False
        REMOV_VEEND.Enabled = False
        REMOVE_CLOOS_COMP.Enabled = False
        REMOVE_CLOOS_VEND.Enabled = False
        Dim CONT As Long = 0
        Ler_SERVERS()

        ' With no target prefixes nothing can be written, so the process ends before any timer is
        ' armed and every input file stays in place.
        If Me.LISTA_SERVERS.Items.Count = 0 Then
            End
        End If

        Ler_FECHAR_VENDER()
        CONT = 0
        CONT = 1
        ' CONT runs 1, 2, 3, giving three passes. FileMode.Create truncates on every pass, so each
        ' file ends up holding a single empty line.
        Do
            If FECHE_VEND.Text <> "" And FECHE_VEND.Text <> " " Then
                For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT

                    ' The prefix is joined directly to the symbol, so a server line must end with
                    ' its own separator. For example, "C:\T\" & "EURUSD" gives
                    ' C:\T\EURUSD.MODLE_14D.
                    Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & FECHE_VEND.Text & ".MODLE_14D", FileMode.Create)
                    Dim sw As New StreamWriter(fs)
                    sw.WriteLine("")
                    sw.Close()

                Next i1
            End If
            CONT = CONT + 1
        Loop While CONT <= 3

        'FECHAR COMPRAR
        Ler_FECHAR_COMPRAR()
        CONT = 0
        CONT = 1
        Do
            ' Same as the sell-close block above, but driven by MODLE_01.DLL and writing
            ' .MODLE_13D files.
            If FECHE_COMP.Text <> "" And FECHE_COMP.Text <> " " Then
                For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT

                    Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & FECHE_COMP.Text & ".MODLE_13D", FileMode.Create)
                    Dim sw As New StreamWriter(fs)
                    sw.WriteLine("")
                    sw.Close()

                Next i1
            End If
            CONT = CONT + 1
        Loop While CONT <= 3


        Ler_COMPRAR()
        If MOEDA1.Text <> "" Then
            ' A stop loss or take profit that is empty or not a number is compared with 0 only
            ' after IsNumeric, so it writes no buy file and the sell files are still processed.
            If IsNumeric(STOPLOSS1.Text) AndAlso STOPLOSS1.Text <> 0 And STOPLOSS1.Text <> "0" Then
                If LOTS1.Text <> "" Then
                    If IsNumeric(TAKPROFIT1.Text) AndAlso TAKPROFIT1.Text <> 0 And TAKPROFIT1.Text <> "0" Then
                        For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT
                            ' Each .MODLE_07D file holds three lines: stop loss, lots, take
                            ' profit. For example, SL "25", lots "0.1", TP "50" gives exactly
                            ' those three lines.
                            Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & MOEDA1.Text & ".MODLE_07D", FileMode.Create)
                            Dim sw As New StreamWriter(fs)
                            sw.WriteLine(STOPLOSS1.Text)
                            sw.WriteLine(LOTS1.Text)
                            sw.WriteLine(TAKPROFIT1.Text)
                            sw.Close()
                        Next i1
                    End If
                End If
            End If
        End If

        ' Re-reading resets the four fields from the file before the zero case is tested. A stop
        ' loss of "0" or "0.0" and a take profit of 0 select the lots-only .MODLE_01D file. A
        ' mixed pair such as SL 25 with TP 0 matches neither branch, so no buy file is written.
        Ler_COMPRAR()
        If MOEDA1.Text <> "" Then
            If STOPLOSS1.Text = "0" OrElse IsNumeric(STOPLOSS1.Text) AndAlso STOPLOSS1.Text = 0 Then
                If LOTS1.Text <> "" Then
                    If TAKPROFIT1.Text = "0" OrElse IsNumeric(TAKPROFIT1.Text) AndAlso TAKPROFIT1.Text = 0 Then
                        For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT

                            Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & MOEDA1.Text & ".MODLE_01D", FileMode.Create)
                            Dim sw As New StreamWriter(fs)
                            sw.WriteLine(LOTS1.Text)
                            sw.Close()

                        Next i1
                    End If
                End If
            End If
        End If

        ' Sell mirrors buy, reading MODLE_02.DLL. Non-zero SL and TP give .MODLE_08D with three
        ' lines; both zero give .MODLE_02D with lots only.
        Ler_VENDER()
        If MOEDA2.Text <> "" Then
            If IsNumeric(STOPLOSS2.Text) AndAlso STOPLOSS2.Text <> 0 And STOPLOSS2.Text <> "0" Then
                If LOTS2.Text <> "" Then
                    If IsNumeric(TAKPROFIT2.Text) AndAlso TAKPROFIT2.Text <> 0 And TAKPROFIT2.Text <> "0" Then
                        For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT
                            Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & MOEDA2.Text & ".MODLE_08D", FileMode.Create)
                            Dim sw As New StreamWriter(fs)
                            sw.WriteLine(STOPLOSS2.Text)
                            sw.WriteLine(LOTS2.Text)
                            sw.WriteLine(TAKPROFIT2.Text)
                            sw.Close()
                        Next i1
                    End If
                End If
            End If
        End If
        Ler_VENDER()
        If MOEDA2.Text <> "" Then
            If STOPLOSS2.Text = "0" OrElse IsNumeric(STOPLOSS2.Text) AndAlso STOPLOSS2.Text = 0 Then
                If LOTS2.Text <> "" Then
                    If TAKPROFIT2.Text = "0" OrElse IsNumeric(TAKPROFIT2.Text) AndAlso TAKPROFIT2.Text = 0 Then
                        For i1 As Long = 0 To Me.LISTA_SERVERS.Items.Count - 1 'O NOME DO SERVIDOT

                            Dim fs As New FileStream(Me.LISTA_SERVERS.Items(i1) & MOEDA2.Text & ".MODLE_02D", FileMode.Create)
                            Dim sw As New StreamWriter(fs)

                            sw.WriteLine(LOTS2.Text)

                            sw.Close()
                        Next i1
                    End If
                End If
            End If
        End If

        ' Timer1 is armed last, so the exit check cannot run before every signal file above has
        ' been written.
        Timer1.Enabled = True

        Exit Sub
' Any runtime error in the load sequence lands here and terminates the process. The removal timers
' then never tick, so the input files are not deleted.
err_:
10:
        End
20:
    End Sub
    ''' <summary>
    ''' Reads up to four lines (symbol, stop loss, lots, take profit) from MODLE_03.DLL into the buy
    ''' controls. It clears them first, so a missing file leaves all four blank and the callers
    ''' write nothing. The removal timer is armed whenever the file exists, even if its content is
    ''' blank.
    ''' </summary>
    Private Sub Ler_COMPRAR()
        On Error GoTo err_
        MOEDA1.Text = ""
        STOPLOSS1.Text = ""
        LOTS1.Text = ""
        TAKPROFIT1.Text = ""
        If File.Exists("MODLE_03.DLL") Then
            REMOV_COOMP.Enabled = True
            Dim fs As New FileStream("MODLE_03.DLL", FileMode.Open)
            Dim SR As New StreamReader(fs)
            Dim LINHAS As String

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'MOEDA
            ' Values are uppercased. A line that is empty or holds one or two spaces leaves the
            ' field blank; a line of three spaces would be kept as-is.
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then MOEDA1.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'STOPLOSS
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then STOPLOSS1.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'LOTE
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then LOTS1.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'TAKPROFIT
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then TAKPROFIT1.Text = LINHAS
            LINHAS = ""
            SR.Close()
        End If
        Exit Sub
err_:
10:
        'PROBLEMAS     
    End Sub

    ''' <summary>
    ''' Deletes MODLE_03.DLL only when all four buy fields are filled, so a file with any blank
    ''' field is left in place even though its timer is disarmed after this call.
    ''' </summary>
    Private Sub Remover_COMPRAR()
        On Error GoTo err_
        If MOEDA1.Text <> "" Then
            If STOPLOSS1.Text <> "" Then
                If LOTS1.Text <> "" Then
                    If TAKPROFIT1.Text <> "" Then


                        If File.Exists("MODLE_03.DLL") Then
                            Kill("MODLE_03.DLL")

                        End If

                    End If
                End If
            End If
        End If
        If MOEDA1.Text <> "" Then
            If STOPLOSS1.Text <> "" Then
                If LOTS1.Text <> "" Then
                    If TAKPROFIT1.Text <> "" Then

                        If File.Exists("MODLE_03.DLL") Then
                            Kill("MODLE_03.DLL")

                        End If

                    End If
                End If
            End If
        End If


        Exit Sub
err_:
10:

    End Sub

    ''' <summary>
    ''' Same four-line layout as the buy file, read from MODLE_02.DLL into the sell controls, arming
    ''' REMOV_VEEND when the file exists.
    ''' </summary>
    Private Sub Ler_VENDER()
        On Error GoTo err_
        MOEDA2.Text = ""
        STOPLOSS2.Text = ""
        LOTS2.Text = ""
        TAKPROFIT2.Text = ""
        If File.Exists("MODLE_02.DLL") Then
            REMOV_VEEND.Enabled = True
            Dim fs As New FileStream("MODLE_02.DLL", FileMode.Open)
            Dim SR As New StreamReader(fs)
            Dim LINHAS As String
            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'MOEDA
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then MOEDA2.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'STOPLOSS
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then STOPLOSS2.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'LOTES
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then LOTS2.Text = LINHAS
            LINHAS = ""

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'takpege
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then TAKPROFIT2.Text = LINHAS
            LINHAS = ""
            SR.Close()
        End If
        Exit Sub
err_:
10:

    End Sub
    ''' <summary>
    ''' Deletes MODLE_02.DLL only when all four sell fields are non-blank.
    ''' </summary>
    Private Sub Remover_VENDER()
        On Error GoTo err_
        If MOEDA2.Text <> "" Then
            If STOPLOSS2.Text <> "" Then
                If LOTS2.Text <> "" Then
                    If TAKPROFIT2.Text <> "" Then


                        If File.Exists("MODLE_02.DLL") Then
                            Kill("MODLE_02.DLL")

                        End If

                    End If
                End If
            End If
        End If
        If MOEDA2.Text <> "" Then
            If STOPLOSS2.Text <> "" Then
                If LOTS2.Text <> "" Then
                    If TAKPROFIT2.Text <> "" Then

                        If File.Exists("MODLE_02.DLL") Then
                            Kill("MODLE_02.DLL")

                        End If

                    End If
                End If
            End If
        End If


        Exit Sub
err_:
10:

    End Sub


    ''' <summary>
    ''' Loads at most 100 prefixes from MODLE_04.DLL, one per line, uppercased. Past the end of the
    ''' file, ReadLine yields Nothing, which VB compares equal to "", so the remaining iterations
    ''' add nothing.
    ''' </summary>
    Private Sub Ler_SERVERS()
        On Error GoTo err_

        LISTA_SERVERS.Items.Clear()
        If File.Exists("MODLE_04.DLL") Then
            Dim fs As New FileStream("MODLE_04.DLL", FileMode.Open)
            Dim SR As New StreamReader(fs)
            Dim LINHAS As String
            For i1 As Long = 1 To 100
                LINHAS = ""
                LINHAS = UCase(SR.ReadLine)
                ' Blank and one- or two-space lines are skipped. Duplicates are added again, and
                ' each copy receives its own write.
                If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then Me.LISTA_SERVERS.Items.Add(LINHAS)
                LINHAS = ""
            Next

            SR.Close()

        End If
        Exit Sub
err_:
10:
    End Sub
    '=======================================================
    Private Sub Ler_FECHAR_VENDER()
        On Error GoTo err_
        ' Only the first line of MODLE_13.DLL is used, as the symbol whose sell positions get a
        ' .MODLE_14D close file.
        FECHE_VEND.Text = ""
        If File.Exists("MODLE_13.DLL") Then
            REMOVE_CLOOS_VEND.Enabled = True
            Dim fs As New FileStream("MODLE_13.DLL", FileMode.Open)
            Dim SR As New StreamReader(fs)
            Dim LINHAS As String
            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'MOEDA
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then FECHE_VEND.Text = LINHAS
            LINHAS = ""
            SR.Close()
        End If
        Exit Sub
err_:
10:

    End Sub
    ''' <summary>
    ''' Removes MODLE_13.DLL only when a symbol was read from it, so an empty close-sell file
    ''' survives the run.
    ''' </summary>
    Private Sub Remover_FECHE_VENDER()
        On Error GoTo err_
        If FECHE_VEND.Text <> "" And FECHE_VEND.Text <> " " Then

            If File.Exists("MODLE_13.DLL") Then
                Kill("MODLE_13.DLL")

            End If

        End If
        If FECHE_VEND.Text <> "" And FECHE_VEND.Text <> " " Then


            If File.Exists("MODLE_13.DLL") Then
                Kill("MODLE_13.DLL")

            End If

        End If


        Exit Sub
err_:
10:
    End Sub
    ''' <summary>
    ''' Only the first line of MODLE_01.DLL is used, as the symbol for the .MODLE_13D close-buy
    ''' files, arming REMOVE_CLOOS_COMP when the file exists.
    ''' </summary>
    Private Sub Ler_FECHAR_COMPRAR()
        On Error GoTo err_
        FECHE_COMP.Text = ""
        If File.Exists("MODLE_01.DLL") Then
            REMOVE_CLOOS_COMP.Enabled = True
            Dim fs As New FileStream("MODLE_01.DLL", FileMode.Open)
            Dim SR As New StreamReader(fs)
            Dim LINHAS As String

            LINHAS = ""
            LINHAS = UCase(SR.ReadLine) 'MOEDA
            If LINHAS <> "" And LINHAS <> " " And LINHAS <> "  " Then FECHE_COMP.Text = LINHAS

            LINHAS = ""
            SR.Close()
        End If
        Exit Sub
err_:
10:
    End Sub

    ''' <summary>
    ''' Removes MODLE_01.DLL only when FECHE_COMP holds a symbol.
    ''' </summary>
    Private Sub Remover_FECHE_COMPRAR()
        On Error GoTo err_
        If FECHE_COMP.Text <> "" And FECHE_COMP.Text <> " " Then

            If File.Exists("MODLE_01.DLL") Then
                Kill("MODLE_01.DLL")

            End If

        End If


        If FECHE_COMP.Text <> "" And FECHE_COMP.Text <> " " Then


            If File.Exists("MODLE_01.DLL") Then
                Kill("MODLE_01.DLL")

            End If

        End If


        Exit Sub
err_:
10:

    End Sub

    ''' <summary>
    ''' Timers tick on the UI thread, so this first tick comes after Form1_Load has finished
    ''' writing. The handler deletes the buy file and disarms itself, so it acts once per run.
    ''' </summary>
    Private Sub REMOV_COOMP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REMOV_COOMP.Tick
        On Error GoTo err_
        Remover_COMPRAR()
        REMOV_COOMP.Enabled = False
err_:
10:
    End Sub

    ''' <summary>
    ''' One-shot deletion of the sell file. Disarming this timer is what lets Timer1's exit check
    ''' pass.
    ''' </summary>
    Private Sub REMOV_VEEND_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REMOV_VEEND.Tick
        On Error GoTo err_
        Remover_VENDER()
        REMOV_VEEND.Enabled = False
err_:
10:
    End Sub

    ''' <summary>
    ''' One-shot deletion of the close-buy file.
    ''' </summary>
    Private Sub REMOVE_CLOOS_COMP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REMOVE_CLOOS_COMP.Tick
        On Error GoTo err_
        Remover_FECHE_COMPRAR()
        REMOVE_CLOOS_COMP.Enabled = False
err_:
10:
    End Sub

    ''' <summary>
    ''' One-shot deletion of the close-sell file.
    ''' </summary>
    Private Sub REMOVE_CLOOS_VEND_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REMOVE_CLOOS_VEND.Tick
        On Error GoTo err_
        Remover_FECHE_VENDER()
        REMOVE_CLOOS_VEND.Enabled = False
err_:
10:
    End Sub

    ''' <summary>
    ''' Exits once every removal timer is disarmed. That happens either because its file never
    ''' existed, or because its tick already ran. Until then each tick does nothing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo err_

        If REMOV_COOMP.Enabled = False And REMOV_VEEND.Enabled = False And REMOVE_CLOOS_COMP.Enabled = False And REMOVE_CLOOS_VEND.Enabled = False Then End

err_:
10:
    End Sub

    ''' <summary>
    ''' Whenever SAIDA ticks, control falls straight to the label and the process ends, regardless
    ''' of pending removals.
    ''' </summary>
    Private Sub SAIDA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAIDA.Tick

        On Error GoTo err_
err_:
10:
        End
    End Sub
End Class
