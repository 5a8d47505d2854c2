' Restores the form's settings at startup from one-line text files in the working directory, and
' writes them back to the same files. Ler_tudo reads the global files and then calls Ler_tudo2 for
' the per-symbol risk choice and Ler_tudo3 for the server list. SALVAR_TUDO and SALVAR_TUDO2 write
' the matching files through GRAVAR_LINHA. Form1_Load runs capname, Ler_tudo, the defaults in
' CARGA_INI_A, then Ler_tudo again, so saved values win over the defaults. The buy button writes
' an order request file into the LOCAL_SERV folder and may start companion executables.
Imports System
Imports System.IO

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Threading
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each setting sits alone on the first line of its own file, and a missing file leaves its
    ''' control unchanged. Any error jumps to label 10, so the reads after the failing one are
    ''' skipped, including Ler_tudo2 and Ler_tudo3.
    ''' </summary>
    Private Sub Ler_tudo()
        On Error GoTo 10
        ' Bare file names resolve against the process's current directory, not against the
        ' executable's folder.
        If File.Exists("MODLE_11.DLL") Then
            Dim FSALV As New FileStream("MODLE_11.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            STOPLOSS.Text = UCase(reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_12.DLL") Then
            Dim FSALV As New FileStream("MODLE_12.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            lotss.Text = UCase(reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_10.DLL") Then
            Dim FSALV As New FileStream("MODLE_10.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            MT4_ENDE.Text = UCase(reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_09.DLL") Then
            Dim FSALV As New FileStream("MODLE_09.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            linguagem.Text = UCase(reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_08.DLL") Then
            Dim FSALV As New FileStream("MODLE_08.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            cor_tela.Text = UCase(reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_07.DLL") Then
            Dim FSALV As New FileStream("MODLE_07.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Dim linha As String = reader.ReadLine
            reader.Close()
            ' The line is converted to Boolean once the file is closed, so it must read as
            ' True/False or a number. Anything else raises and ends the load.
            MD_teste.Checked = linha
        End If
        If File.Exists("MODLE_06.DLL") Then
            Dim FSALV As New FileStream("MODLE_06.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Dim linha As String = UCase(reader.ReadLine())
            reader.Close()
            ' A value outside the TrackBar's range raises and ends the load, with the file closed.
            velocit.Value = linha
        End If
        ' The per-symbol file name is the current MOEDA_CORRENT text plus a suffix, so "EURUSD"
        ' gives "EURUSD.MODLE_11D". This read runs before MODLE_05 changes MOEDA_CORRENT below, so
        ' the first pass uses the symbol shown before loading, and the second pass in Form1_Load
        ' uses the restored symbol.
        If File.Exists(MOEDA_CORRENT.Text + ".MODLE_11D") Then
            Dim FSALV As New FileStream(MOEDA_CORRENT.Text + ".MODLE_11D", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Spready_max.Text = (reader.ReadLine())
            reader.Close()
        End If
        If File.Exists("MODLE_05.DLL") Then
            Dim FSALV As New FileStream("MODLE_05.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Dim bbb As String = ""
            bbb = UCase(reader.ReadLine())
            ' A line that is empty or only spaces falls back to MOEDA_SALV, so MOEDA_CORRENT is
            ' not left blank when the file exists.
            If RTrim(LTrim(bbb)) <> "" Then
                MOEDA_CORRENT.Text = bbb
            Else
                MOEDA_CORRENT.Text = MOEDA_SALV.Text
            End If
            bbb = ""
            reader.Close()
        End If
        If File.Exists("MODLE_16.DLL") Then
            Dim FSALV As New FileStream("MODLE_16.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Dim linha As String = reader.ReadLine
            reader.Close()
            ' This is converted to Boolean in the same way as MODLE_07, so it must read as
            ' True/False or as a number.
            acompanahr_simb.Checked = linha
        End If
        If File.Exists("MODLE_17.DLL") Then
            Dim FSALV As New FileStream("MODLE_17.DLL", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            auto_index_moed.Text = UCase(reader.ReadLine())
            reader.Close()
        End If

        ' Ler_tudo2 builds its file name from MOEDA_CORRENT, so it must run after MODLE_05 has
        ' been applied above.
        Call Ler_tudo2()
        Call Ler_tudo3()
10:    End Sub
    Private Sub Ler_tudo2()
        On Error GoTo 10
        If File.Exists(MOEDA_CORRENT.Text + ".MODLE_12D") Then
            Dim FSALV As New FileStream(MOEDA_CORRENT.Text + ".MODLE_12D", FileMode.Open)
            Dim reader As New StreamReader(FSALV)
            Risco_Recomp.Text = reader.ReadLine()
            reader.Close()
        End If
10:    End Sub
    Private Sub Ler_tudo3()
        On Error GoTo 10
        If File.Exists("MODLE_04.DLL") Then
            Dim FS As New FileStream("MODLE_04.DLL", FileMode.Open)
            Dim reader As New StreamReader(FS)
            Dim bbbww As String
            ' The list is rebuilt from the file. At most 100 lines are read. A blank line, a line of
            ' one or two spaces, or the end of file adds nothing, while three or more spaces are
            ' added as an item.
            LISTAR_SERV_CLONER.Items.Clear()
            ' ReadLine returns Nothing past the end of the file, and UCase turns that into "", so
            ' a short file just adds nothing for the remaining passes.
            For ux As Long = 1 To 100
                bbbww = ""
                bbbww = UCase(reader.ReadLine())
                If bbbww <> "" And bbbww <> " " And bbbww <> "  " Then
                    LISTAR_SERV_CLONER.Items.Add(bbbww)
                End If
                bbbww = ""
            Next
            reader.Close()
        End If
10:    End Sub
    Private Sub SALVAR_TUDO()
        ' Each value goes to the file and line that Ler_tudo reads it back from. A failed write
        ' skips the files after it.
        On Error GoTo 10
        GRAVAR_LINHA("MODLE_11.DLL", STOPLOSS.Text)
        GRAVAR_LINHA("MODLE_12.DLL", lotss.Text)
        GRAVAR_LINHA("MODLE_10.DLL", MT4_ENDE.Text)
        GRAVAR_LINHA("MODLE_09.DLL", linguagem.Text)
        GRAVAR_LINHA("MODLE_08.DLL", cor_tela.Text)
        ' The Boolean is written as "True" or "False", which the string-to-Boolean assignment in
        ' Ler_tudo parses back.
        GRAVAR_LINHA("MODLE_07.DLL", MD_teste.Checked)
        ' The TrackBar value is written as its decimal text, which Ler_tudo assigns back to
        ' velocit.Value.
        GRAVAR_LINHA("MODLE_06.DLL", velocit.Value)
        ' This is written under the symbol in effect before MODLE_05 is saved, so the name matches
        ' the symbol stored on the next line.
        GRAVAR_LINHA(MOEDA_CORRENT.Text + ".MODLE_11D", Spready_max.Text)
        GRAVAR_LINHA("MODLE_05.DLL", MOEDA_CORRENT.Text)
        GRAVAR_LINHA("MODLE_16.DLL", acompanahr_simb.Checked)
        GRAVAR_LINHA("MODLE_17.DLL", auto_index_moed.Text)
10:    End Sub
    Private Sub SALVAR_TUDO2()
        ' Ler_tudo2 reads the risk/reward choice back from this per-symbol file.
        On Error GoTo 10
        GRAVAR_LINHA(MOEDA_CORRENT.Text + ".MODLE_12D", Risco_Recomp.Text)
10:    End Sub
    ' GRAVAR_LINHA has no error handler of its own, so a failed open or write passes to the
    ' caller's On Error. Non-string values reach valor through implicit conversion to String.
    Private Sub GRAVAR_LINHA(ByVal arquivo As String, ByVal valor As String)
        ' FileMode.Create replaces the file with this one line.
        Dim FSALV As New FileStream(arquivo, FileMode.Create)
        Dim writer As New StreamWriter(FSALV)
        writer.WriteLine(valor)
        writer.Close()
    End Sub
    ''' <summary>
    ''' Builds NEME_OKL by appending seven assembly-info strings, with no separator, to its current
    ''' text. It then finds this executable's file name and the byte sizes of the companion
    ''' executables, and shows them in labels.
    ''' </summary>
    Private Sub capname()
        On Error GoTo 10
        ASTY2 = My.Application.Info.Trademark
        Dim eit As String = ""
        eit = My.Application.Info.AssemblyName
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.CompanyName
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.Copyright
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.Description
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.ProductName
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.Title
        NEME_OKL.Text = NEME_OKL.Text + eit
        eit = My.Application.Info.Trademark
        NEME_OKL.Text = NEME_OKL.Text + eit

        Dim bb, aa As String
        Dim cc As String = ""
        Dim dd As String = ""
        Dim ccc As Long = 0
        ' These loops keep the file name from the full path. The first walks back from the end to
        ' the last backslash and collects the characters reversed. The second reverses them again.
        ' For "C:\App\Gestor.exe", cc is "exe.rotseG" and dd is "Gestor.exe", giving "GESTOR.EXE".
        ' A path with no backslash is kept whole.
        bb = Reflection.Assembly.GetExecutingAssembly().Location
        ccc = Len(bb)
        Do While ccc >= 1
            aa = Mid(bb, ccc, 1)
            If aa = "\" Then
                Exit Do
            End If
            cc = cc + aa
            ccc = ccc - 1
        Loop
        ccc = 0
        ccc = Len(cc)
        Do While ccc >= 1
            dd = dd + Mid(cc, ccc, 1)
            ccc = ccc - 1
        Loop
        TRUKSTAR.Text = UCase(LTrim(RTrim(dd)))

        TRUKSTARFul.Text = ""
        ' FileInfo with the bare name resolves against the current directory. If the executable is
        ' not there, reading Length throws, and the handler skips all the MODL size reads below.
        Dim fi As New System.IO.FileInfo(TRUKSTAR.Text)
        TRUKSTARFul.Text = fi.Length

        ' MDM1 to MDM10 get the byte length of MODL_01.EXE to MODL_10.EXE. A missing file leaves
        ' its label unchanged.
        If File.Exists("MODL_01.EXE") Then
            Dim fws As New FileInfo("MODL_01.EXE")
            MDM1.Text = fws.Length
        End If
        If File.Exists("MODL_02.EXE") Then
            Dim fws As New FileInfo("MODL_02.EXE")
            MDM2.Text = fws.Length
        End If
        If File.Exists("MODL_03.EXE") Then
            Dim fws As New FileInfo("MODL_03.EXE")
            MDM3.Text = fws.Length
        End If
        If File.Exists("MODL_04.EXE") Then
            Dim fws As New FileInfo("MODL_04.EXE")
            MDM4.Text = fws.Length
        End If
        If File.Exists("MODL_05.EXE") Then
            Dim fws As New FileInfo("MODL_05.EXE")
            MDM5.Text = fws.Length
        End If
        If File.Exists("MODL_06.EXE") Then
            Dim fws As New FileInfo("MODL_06.EXE")
            MDM6.Text = fws.Length
        End If
        If File.Exists("MODL_07.EXE") Then
            Dim fws As New FileInfo("MODL_07.EXE")
            MDM7.Text = fws.Length
        End If
        If File.Exists("MODL_08.EXE") Then
            Dim fws As New FileInfo("MODL_08.EXE")
            MDM8.Text = fws.Length
        End If
        If File.Exists("MODL_09.EXE") Then
            Dim fws As New FileInfo("MODL_09.EXE")
            MDM9.Text = fws.Length
        End If
        If File.Exists("MODL_10.EXE") Then
            Dim fws As New FileInfo("MODL_10.EXE")
            MDM10.Text = fws.Length
        End If
10:    End Sub
    ' The form starts as a hidden 1x1 borderless window and is shown only after loading succeeds.
    ' ASTY gains one digit after each step. A full run leaves "451524870341", and a failure leaves
    ' the digits of the steps reached so far.
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo 10
        Me.Size = New Point(1, 1)
        FormBorderStyle = FormBorderStyle.None
        key_chv.Enabled = True
        ASTY = ""
        Me.Visible = False
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.MaximizeBox = False


        liberado = 1
        MUAIK = 1
        ASTY = ASTY + "4"
        ' capname and Ler_tudo trap their own errors, so a failure inside them does not reach this
        ' handler at label 10.
        capname()
        ASTY = ASTY + "5"
        society = 0
        louli = 0
        keipreid1.Text = ""
        sair_sys = 0
        TIP_ACT.Text = ""
        ASTY = ASTY + "1"
        ' The first Ler_tudo restores MOEDA_CORRENT. CARGA_INI_A then resets the risk list and its
        ' default text. The second Ler_tudo runs Ler_tudo2 again, so the saved per-symbol values
        ' replace the defaults for the restored symbol.
        Ler_tudo()
        ASTY = ASTY + "5"
        Call CARGA_INI_A()
        ASTY = ASTY + "2"
        AJUSTAR_TUDO()
        ASTY = ASTY + "4"

        Call Ler_tudo()

        ASTY = ASTY + "8"
        inicializado_agora = 3
        ASTY = ASTY + "7"

        ' MOEDA_CORRENT_TR is set to the loaded symbol so that the two match once loading
        ' finishes.
        If MOEDA_CORRENT.Text <> MOEDA_CORRENT_TR.Text Then
            MOEDA_CORRENT_TR.Text = MOEDA_CORRENT.Text
        End If
        ASTY = ASTY + "0"
        Me.Visible = True
        ASTY = ASTY + "3"
        Call Ler_keys1()
        ASTY = ASTY + "4"
        ' This adds the 40 index entries "01" to "40". They are added after Ler_tudo has already
        ' set auto_index_moed.Text from MODLE_17.
        auto_index_moed.Items.Add("01")
        auto_index_moed.Items.Add("02")
        auto_index_moed.Items.Add("03")
        auto_index_moed.Items.Add("04")
        auto_index_moed.Items.Add("05")
        auto_index_moed.Items.Add("06")
        auto_index_moed.Items.Add("07")
        auto_index_moed.Items.Add("08")
        auto_index_moed.Items.Add("09")
        auto_index_moed.Items.Add("10")
        auto_index_moed.Items.Add("11")
        auto_index_moed.Items.Add("12")
        auto_index_moed.Items.Add("13")
        auto_index_moed.Items.Add("14")
        auto_index_moed.Items.Add("15")
        auto_index_moed.Items.Add("16")
        auto_index_moed.Items.Add("17")
        auto_index_moed.Items.Add("18")
        auto_index_moed.Items.Add("19")
        auto_index_moed.Items.Add("20")
        auto_index_moed.Items.Add("21")
        auto_index_moed.Items.Add("22")
        auto_index_moed.Items.Add("23")
        auto_index_moed.Items.Add("24")
        auto_index_moed.Items.Add("25")
        auto_index_moed.Items.Add("26")
        auto_index_moed.Items.Add("27")
        auto_index_moed.Items.Add("28")
        auto_index_moed.Items.Add("29")
        auto_index_moed.Items.Add("30")
        auto_index_moed.Items.Add("31")
        auto_index_moed.Items.Add("32")
        auto_index_moed.Items.Add("33")
        auto_index_moed.Items.Add("34")
        auto_index_moed.Items.Add("35")
        auto_index_moed.Items.Add("36")
        auto_index_moed.Items.Add("37")
        auto_index_moed.Items.Add("38")
        auto_index_moed.Items.Add("39")
        auto_index_moed.Items.Add("40")

        ASTY = ASTY + "1"
        ' On success, the jump skips the error branch. Both paths end at label 20 and save the
        ' settings.
        GoTo 20
10:     Me.Size = New Point(576, 317)
        liberado = 0
20:     Call SALVAR_TUDO()
    End Sub

    ''' <summary>
    ''' Writes a RESSET.KEY file holding one empty line into the LOCAL_SERV folder, then clears
    ''' three fields. LOCAL_SERV is joined without a separator, so it must end with a backslash. An
    ''' empty LOCAL_SERV does nothing.
    ''' </summary>
    Private Sub REMOV_INI()
        On Error GoTo 10
        If LOCAL_SERV.Text = "" Then
            Exit Sub
        End If
        Dim FSALV As New FileStream(LOCAL_SERV.Text + "RESSET.KEY", FileMode.Create)
        Dim writer As New StreamWriter(FSALV)
        writer.WriteLine("")
        writer.Close()
        _NON_.Text = ""
        MSG_SERV.Text = ""
        TIP_ACT.Text = ""
10:    End Sub
    ' Sets the default risk/reward to ratio 3, with RSK_REC at 3 to match the "ganhar 3" entry,
    ' and fills six choices, ratios 1 to 6. Panels p1a and p2a share one size and position, so
    ' only the visible one shows. Button2 and Button3 switch between them.
    Private Sub CARGA_INI_A()
        On Error GoTo 10
        Spreads_reajust = 10
        RSK_REC.Text = 3
        Risco_Recomp.Items.Clear()
        Risco_Recomp.Text = "Arriscar 1 para ganhar 3"
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 1")
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 2")
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 3")
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 4")
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 5")
        Risco_Recomp.Items.Add("Arriscar 1 para ganhar 6")
        p2a.Visible = False
        p1a.Visible = True
        p1a.Size = New Point(568, 257)
        p1a.Location = New Point(1, 34)
        p2a.Size = New Point(568, 257)
        p2a.Location = New Point(1, 34)
        spready = 0
10:    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sair_sys = 1
        Me.Text = " Supervisor  Expert  V4"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        p2a.Visible = False
        p1a.Visible = True
        p1a.Size = New Point(568, 257)
        p1a.Location = New Point(1, 34)
        p2a.Size = New Point(568, 257)
        p2a.Location = New Point(1, 34)
        focusado.Focus()
        linguagem_tr.Text = ""

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        p1a.Visible = False
        p2a.Visible = True
        p1a.Size = New Point(568, 257)
        p1a.Location = New Point(1, 34)
        p2a.Size = New Point(568, 257)
        p2a.Location = New Point(1, 34)
        focusado.Focus()
        linguagem_tr.Text = ""
    End Sub

    Private Sub COREZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COREZ.Click
        ' The text is converted to a number, incremented, and wraps at 15, so the value cycles
        ' from 0 to 14. For example, "14" becomes 15, which is reset to "0".
        cor_tela.Text = cor_tela.Text + 1
        If cor_tela.Text >= 15 Then
            cor_tela.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' STOPLOSS picks one of two requests. Above 0, a .MODLE_07D file is written holding the stop,
    ''' lots and risk. At exactly 0, a .MODLE_01D file is written holding only the lots. A negative
    ''' value matches neither. Both need Spready_max &gt;= spredy_ja, acc_SERV_OK = 1 and spredyx
    ''' not "$ 0". The text comparisons convert implicitly, so non-numeric text jumps to label 12.
    ''' </summary>
    Private Sub BT_COMPRAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_COMPRAR.Click
        On Error GoTo 12

        If STOPLOSS.Text > 0 Then
            If Spready_max.Text >= spredy_ja Then
                If acc_SERV_OK.Text = 1 Then
                    If spredyx.Text <> "$ 0" Then
                        ' The request is written only if no file for this symbol already exists.
                        ' With LOCAL_SERV "C:\MT4\Files\" and symbol "EURUSD", the path is
                        ' "C:\MT4\Files\EURUSD.MODLE_07D".
                        If Not File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_07D") Then
                            Dim FSALV1 As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_07D", FileMode.Create)
                            Dim writer1 As New StreamWriter(FSALV1)

                            writer1.WriteLine(STOPLOSS.Text)
                            writer1.WriteLine(lotss.Text)
                            writer1.WriteLine(RSK_REC.Text)
                            writer1.Close()

                            Beep()

                            ' Only when MD_teste is unchecked is the order line written to
                            ' MODL_04.CFG and MODL_04.EXE started, if it exists.
                            If MD_teste.Checked = False Then
                                Dim FSALV As New FileStream("MODL_04.CFG", FileMode.Create)
                                Dim writer As New StreamWriter(FSALV)
                                ' The fields are joined with "#" and the line ends in "# ". For
                                ' example, stop loss 20, risk 3 and message X give "*#B#" +
                                ' codigo_moeda + "#20#3#X# ".
                                writer.WriteLine("*#B#" + codigo_moeda + "#" + STOPLOSS.Text + "#" + RSK_REC.Text + "#" + MSG_SERV.Text + "# ")
                                writer.Close()
                                If File.Exists("MODL_04.EXE") Then
                                    Call Shell("MODL_04.EXE", AppWinStyle.MinimizedFocus)
                                End If
                            End If

                            ' With the cloner on and MODL_02.EXE present, MODLE_03.DLL gets four
                            ' lines (symbol, stop, lots, risk) before MODL_02.EXE is started.
                            If ativ_cloner.Checked = True Then
                                If File.Exists("MODL_02.EXE") Then
                                    Dim FSALV As New FileStream("MODLE_03.DLL", FileMode.Create)
                                    Dim writer As New StreamWriter(FSALV)
                                    writer.WriteLine(UCase(MOEDA_CORRENT.Text))
                                    writer.WriteLine(STOPLOSS.Text)
                                    writer.WriteLine(lotss.Text)
                                    writer.WriteLine(RSK_REC.Text)
                                    writer.Close()
                                    Call Shell("MODL_02.EXE", AppWinStyle.MinimizedFocus)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If STOPLOSS.Text = 0 Then
            If Spready_max.Text >= spredy_ja Then
                If acc_SERV_OK.Text = 1 Then
                    If spredyx.Text <> "$ 0" Then
                        If Not File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_01D") Then
                            Dim FSALV1 As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_01D", FileMode.Create)
                            Dim writer1 As New StreamWriter(FSALV1)
                            writer1.WriteLine(lotss.Text)
                            writer1.Close()

                            Beep()

                            ' The zero-stop variant passes "0" for both the stop and the risk
                            ' lines in the same four-line layout.
                            If ativ_cloner.Checked = True Then
                                If File.Exists("MODL_02.EXE") Then
                                    Dim FSALV As New FileStream("MODLE_03.DLL", FileMode.Create)
                                    Dim writer As New StreamWriter(FSALV)
                                    writer.WriteLine(UCase(MOEDA_CORRENT.Text))
                                    writer.WriteLine("0")
                                    writer.WriteLine(lotss.Text)
                                    writer.WriteLine("0")
                                    writer.Close()
                                    Call Shell("MODL_02.EXE", AppWinStyle.MinimizedFocus)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' These checks run whichever branch ran above. A message appears only when linguagem is
        ' "PORTUGUÊS" or "INGLES".
        If acc_SERV_OK.Text = 0 Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then
                MsgBox("Endereço do MT4/FILES errado!...", MsgBoxStyle.Information, " Belvora  -  Supervisor  Expert  V4 ")
            End If
            If UCase(linguagem.Text) = "INGLES" Then
                MsgBox("Address of the MT4 / FILES wrong!...", MsgBoxStyle.Information, " Belvora  -  Supervisor  Expert  V4 ")
            End If
        End If
        If spredyx.Text = "$ 0" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then
                MsgBox("Sistema desconectado!...", MsgBoxStyle.Information, " Belvora  -  Supervisor  Expert  V4 ")
            End If
            If UCase(linguagem.Text) = "INGLES" Then
                MsgBox("Disconnected system!...", MsgBoxStyle.Information, " Belvora  -  Supervisor  Expert  V4 ")
            End If
        End If
12:
        ' Label 12 is reached both after normal flow and after any error above, so with the cloner
        ' on, MODL_03.EXE starts whenever it exists.
        If ativ_cloner.Checked = True Then
            If File.Exists("MODL_03.EXE") Then
                Call Shell("MODL_03.EXE", AppWinStyle.MinimizedFocus)
            End If
        End If
    End Sub

End Class
