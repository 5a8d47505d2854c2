''' <summary>
''' Reads a list of folder prefixes, a symbol and a value from local text files, writes the value
''' into a file named after the symbol under each prefix, then ends the process. Load runs the three
''' readers in a fixed order, symbol before value, because the value's file name is built from the
''' symbol, and it ends the process if any of them comes back empty. The timers share the counters
''' CONT_TICK and CONT_SALVA to decide when to save and when to quit.
''' </summary>
Public Class Form1

    Dim CONT_TICK As Long
    Dim CONT_SALVA As Long

    'CARREGA SEU ARQUIVO COM OS NOMES DOS SERVIDORES COM PROCESSOS CRIADOS
    Private Sub LER_SERVES()
        On Error GoTo 10
        LISTAR_SERV_CLONER.Items.Clear()
        If System.IO.File.Exists("MODLE_04.DLL") Then
            Dim Cont_Linha As Long
            Dim Nome_Serv As String
            Dim arquivoTXT As New System.IO.FileStream("MODLE_04.DLL", IO.FileMode.Open)
            Dim LerArquivoTxt As IO.StreamReader = New System.IO.StreamReader(arquivoTXT)
            ' Only the first 100 lines are read; empty lines and lines of one or two spaces are
            ' skipped, and each kept name is uppercased.
            Cont_Linha = 1
            Do
                Nome_Serv = ""
                Nome_Serv = UCase(LerArquivoTxt.ReadLine)
                If Nome_Serv <> "" And Nome_Serv <> " " And Nome_Serv <> "  " Then
                    LISTAR_SERV_CLONER.Items.Add(Nome_Serv)
                End If
                Nome_Serv = ""
                Cont_Linha = Cont_Linha + 1
            Loop While Cont_Linha <= 100
            LerArquivoTxt.Close()
        End If
10:
    End Sub

    'CARREGA O TOKEN QUE SERA COMPRADO
    Private Sub LER_SYMBOL()
        On Error GoTo 10
        MOEDA_CORRENT.Text = ""
        If System.IO.File.Exists("MODLE_05.DLL") Then
            Dim arquivoTXT As New System.IO.FileStream("MODLE_05.DLL", IO.FileMode.Open)
            Dim LerArquivoTxt As IO.StreamReader = New System.IO.StreamReader(arquivoTXT)
            Dim value As String
            value = ""
            value = UCase(LerArquivoTxt.ReadLine)
            If value <> "" And value <> " " And value <> "  " Then
                MOEDA_CORRENT.Text = value
            End If
            value = ""
            LerArquivoTxt.Close()
        End If
10:
    End Sub

    'CARREGA A MODIFICADA
    Private Sub LER_RETRAIR()
        On Error GoTo 10
        Valor_comp_up.Text = ""
        ' Needs MOEDA_CORRENT filled by LER_SYMBOL first; for symbol ABC the file read is
        ' ABC.MODLE_11D.
        If System.IO.File.Exists(MOEDA_CORRENT.Text & ".MODLE_11D") Then
            Dim arquivoTXT As New System.IO.FileStream(MOEDA_CORRENT.Text & ".MODLE_11D", IO.FileMode.Open)
            Dim LerArquivoTxt As IO.StreamReader = New System.IO.StreamReader(arquivoTXT)
            Dim value As String
            value = ""
            value = UCase(LerArquivoTxt.ReadLine)
            If value <> "" And value <> " " And value <> "  " Then
                Valor_comp_up.Text = value
            End If
            value = ""
            LerArquivoTxt.Close()
        End If
10:
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo 10
        LER_SERVES()
        LER_SYMBOL()
        LER_RETRAIR()
        CONT_TICK = 0
        CONT_SALVA = 0
        If LISTAR_SERV_CLONER.Items.Count = 0 Then End
        If MOEDA_CORRENT.Text = "" Then End
        If Valor_comp_up.Text = "" Then End
        ' The timer starts only when all three inputs were found, and an error anywhere in Load
        ' skips it.
        Timer1.Enabled = True
10:
    End Sub

Private Sub SALVA2()
        ' A folder whose file cannot be written is passed over and the loop goes on to the next.
        On Error Resume Next
        Dim Arquivo1 As System.IO.FileStream
        Dim Escrever1 As IO.StreamWriter
        Dim Ext1 As Long
        For Ext1 = 0 To LISTAR_SERV_CLONER.Items.Count - 1 Step 1
            ' The prefix and symbol are joined with no separator, so prefix \\SRV1\SHARE\ and
            ' symbol ABC give \\SRV1\SHARE\ABC.MODLE_11D; FileMode.Create overwrites an existing
            ' file.
            Arquivo1 = New System.IO.FileStream(LISTAR_SERV_CLONER.Items.Item(Ext1) & MOEDA_CORRENT.Text & ".MODLE_11D", IO.FileMode.Create)
            Escrever1 = New System.IO.StreamWriter(Arquivo1)
            Escrever1.WriteLine(Valor_comp_up.Text)
            Escrever1.Close()
        Next
        ' Rises even when every write failed, since Resume Next carries on past errors.
        CONT_SALVA = CONT_SALVA + 1
10:
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo 10
        ' Tick 1 saves, tick 2 does nothing, and tick 3 ends the process, which gives SALVA2 two
        ' intervals to finish.
        CONT_TICK = CONT_TICK + 1
        If CONT_TICK = 1 Then
            Call SALVA2()
        End If
        If CONT_TICK > 2 Then
            End
        End If
        GoTo 20
10:     End
20:
    End Sub

    ''' <summary>
    ''' Ends the process once SALVA2 has gone through every folder; CONT_SALVA rises when the
    ''' loop finishes.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error GoTo 10
        If CONT_SALVA >= 1 Then
            End
        End If
        Exit Sub
10:     End
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error GoTo 10
        End
        Exit Sub
10:     End
    End Sub


End Class
