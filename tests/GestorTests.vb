Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The main panel's jobs, one test a job, in a fresh working folder beside a terminal folder TERM
''' whose address the panel loads from MODLE_10.DLL.
''' </summary>
Public Class GestorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own class instance under xUnit, so every test runs in a new empty temp
    ''' folder that NewWorkFolder also makes current, with the terminal folder TERM built inside it.
    ''' </summary>
    Private ReadOnly work As String = NewWorkFolder()
    Private ReadOnly term As New Terminal(work, "TERM")
    ''' <summary>
    ''' Left unset by the constructor so that Dispose closes only a panel a test actually opened;
    ''' tests that restart the panel reassign it, and only the last one is closed here.
    ''' </summary>
    Private panel As PanelDriver

    Public Sub New()
        ' The panel reads MODLE_10.DLL from the working folder when it loads, so this must exist
        ' before any PanelDriver is created; the trailing backslash is the form the connection
        ' test shows resolving to TERM\MQL4\Files\.
        WriteLines(work, "MODLE_10.DLL", "TERM\")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        panel?.Close()
    End Sub

    ''' <summary>A panel that has found its terminal (tick 2) and shown a spread of 20 points.</summary>
    Private Function Connected(Optional buyValue As String = "0", Optional sellValue As String = "0") As PanelDriver
        ' The prices use comma decimals, the form the Brazilian panel shows them in. Eleven ticks
        ' later the display shows spread 20 and the two open values given here.
        term.Quote("EURUSD", "1,10020", "1,10000", "20", buyValue, sellValue)
        panel = New PanelDriver()
        panel.Tick(11)
        Return panel
    End Function

    ''' <summary>Lists one secondary terminal folder, SEC\, in MODLE_04.DLL.</summary>
    Private Sub ListSecondaryTerminal()
        ' The folder must exist, but nothing is written into it; only the MODLE_04.DLL list is
        ' used by the clone tests.
        Directory.CreateDirectory(Path.Combine(work, "SEC"))
        WriteLines(work, "MODLE_04.DLL", "SEC\")
    End Sub

    Private Function WorkFile(name As String) As String()
        Return File.ReadAllLines(Path.Combine(work, name))
    End Function

    <Fact>
    Public Sub Settings_survive_a_restart()
        ' Each field is set on a panel with no saved state; after one tick and a close, a new
        ' panel must show the same values, so the tick is what saves them.
        panel = New PanelDriver()
        panel("STOPLOSS") = "30"
        panel("lotss") = "0.05"
        panel("linguagem") = "INGLES"
        panel("cor_tela") = "5"
        panel.Checked("MD_teste") = True
        panel.Ctl(Of TrackBar)("velocit").Value = 3
        panel("Spready_max") = "0,25"
        panel("MOEDA_CORRENT") = "GBPUSD"
        panel("auto_index_moed") = "07"
        panel("Risco_Recomp") = "Risking 1 to Gain 5"
        panel.Tick()
        panel.Close()

        panel = New PanelDriver()
        ' MT4_ENDE was never typed in this test; it comes back as TERM\ because the constructor
        ' wrote it to MODLE_10.DLL.
        Assert.Equal({"30", "0.05", "TERM\", "INGLES", "5", "GBPUSD", "0,25", "07", "Risking 1 to Gain 5"},
                     {panel("STOPLOSS"), panel("lotss"), panel("MT4_ENDE"), panel("linguagem"), panel("cor_tela"),
                      panel("MOEDA_CORRENT"), panel("Spready_max"), panel("auto_index_moed"), panel("Risco_Recomp")})
        Assert.True(panel.Checked("MD_teste"))
        Assert.Equal(3, panel.Ctl(Of TrackBar)("velocit").Value)
        Assert.False(panel.Checked("acompanahr_simb"))

        ' The second round flips both boxes, so each one is shown to survive a restart in both the
        ' checked and the unchecked state.
        panel.Checked("MD_teste") = False
        panel.Checked("acompanahr_simb") = True
        panel.Tick()
        panel.Close()
        panel = New PanelDriver()
        Assert.True(panel.Checked("acompanahr_simb"))
        Assert.False(panel.Checked("MD_teste"))
    End Sub

    <Fact>
    Public Sub Terminal_connection_finds_terminal_exe_with_or_without_separator()
        panel = New PanelDriver()
        ' Two ticks after the connection screen opens, the terminal is found, and LOCAL_SERV is
        ' the terminal address with MQL4\Files\ appended.
        panel.Invoke("Button3_Click")
        panel.Tick(2)
        Assert.True(panel.Ctl(Of Label)("OK_SERV").Visible)
        Assert.Equal("TERM\MQL4\Files\", panel("LOCAL_SERV"))

        ' The address has no trailing separator, and test mode is on; the panel still finds
        ' terminal.exe and switches LOCAL_SERV to the tester\files folder.
        panel("MT4_ENDE") = "TERM"
        panel.Checked("MD_teste") = True
        panel.Tick(11)
        Assert.Equal("TERM\tester\files\", panel("LOCAL_SERV"))
        Assert.True(panel.Ctl(Of Label)("OK_SERV").Visible)
    End Sub

    <Fact>
    Public Sub Without_terminal_the_controls_lock_and_come_back_once_found()
        File.Delete(Path.Combine(term.Root, "terminal.exe"))
        panel = New PanelDriver()
        panel.Invoke("Button3_Click")
        ' After 100 ticks without terminal.exe, biiliy is still not 1. It turns 1 on the next
        ' tick, and only then are the order group and the lot box disabled, so the lock comes
        ' exactly at tick 101.
        panel.Tick(100)
        Assert.False(panel.Ctl(Of Label)("OK_SERV").Visible)
        Assert.Equal("", panel("LOCAL_SERV"))
        Assert.NotEqual("1", panel("biiliy"))
        panel.Tick()
        Assert.Equal("1", panel("biiliy"))
        Assert.False(panel.Ctl(Of GroupBox)("GroupBox10").Enabled)
        Assert.False(panel.Ctl(Of ComboBox)("lotss").Enabled)

        ' Once the marker is back, 50 ticks are enough for biiliy to return to 0 and for the
        ' controls and the OK label to come back.
        File.WriteAllText(Path.Combine(term.Root, "terminal.exe"), "")
        panel.Tick(50)
        Assert.Equal("0", panel("biiliy"))
        Assert.True(panel.Ctl(Of GroupBox)("GroupBox10").Enabled)
        Assert.True(panel.Ctl(Of Label)("OK_SERV").Visible)
    End Sub

    <Fact>
    Public Sub Live_display_shows_prices_spread_open_values_and_account_risk()
        ' The balance is 1000.00, and risk shown in the title is total risk over balance: 2,20 /
        ' 1000 = 0,22%.
        term.Write("EURUSD.MODLE_15D", "1000.00")
        Connected("2.5", "-1.5")
        Assert.Equal("Moeda Agora: 1,10020", panel("Prec_agora1"))
        Assert.Equal("Moeda Agora: 1,10000", panel("Prec_agora2"))
        Assert.Equal("$ 0,20", panel("spredyx"))
        ' A positive open value is shown in green and a negative one in red; the decimals are
        ' printed only as far as they are needed (2,5 and -1,5, not 2,50).
        Assert.Equal("Aberto $ 2,5", panel("COMP_STS"))
        Assert.Equal(Color.Green, panel.Ctl(Of Label)("COMP_STS").ForeColor)
        Assert.Equal("Aberto $ -1,5", panel("VEND_STS"))
        Assert.Equal(Color.Red, panel.Ctl(Of Label)("VEND_STS").ForeColor)
        panel.Tick(60)
        Assert.Equal(" Supervisor  Expert  V4 operando em EURUSD: < <  Ajustado para 0,22% de risco em conta!  > >", panel.Form.Text)
    End Sub

    <Fact>
    Public Sub Live_display_reads_a_balance_or_position_file_again_once_it_is_complete()
        ' The balance file is first written with no lines, and the position file with only two of
        ' its four lines; the assertions show the panel reads both again once they are complete.
        term.Write("EURUSD.MODLE_15D")
        Connected()
        term.Write("EURUSD.MODLE_06D", "1", "2.5")
        panel.Tick(60)
        term.Write("EURUSD.MODLE_15D", "1000.00")
        term.Quote("EURUSD", "1,10020", "1,10000", "20", "2.5", "0")
        panel.Tick(11)
        Assert.Equal("Aberto $ 2,5", panel("COMP_STS"))
        Assert.Contains("0,22%", panel.Form.Text)
    End Sub

    <Fact>
    Public Sub Risk_calculator_shows_risk_spread_total_and_profit()
        Connected()
        ' With stop 20, lots 0.01 and spread 20 points, the risk is $2,00. The total adds the
        ' $0,20 spread, giving $2,20, and the profit is three times the risk, matching the default
        ' ratio of 1 to 3: 3 × 2,00 = 6,00.
        Assert.Equal("$ 2,00", panel("vl_risk"))
        Assert.Equal("$ 2,20", panel("tot_risc"))
        Assert.Equal("$ 6,00", panel("tot_lucro"))
        ' A stop of zero has no money risk to show, so both risk fields show the 100% text
        ' instead.
        panel("STOPLOSS") = "0"
        panel.Tick()
        Assert.Equal("$  100%", panel("vl_risk"))
        Assert.Equal("$  100%", panel("tot_risc"))
    End Sub

    <Fact>
    Public Sub Buy_writes_the_order_once_the_notice_and_the_clone_instruction()
        PlaceHelpers(work, "MODL_02.EXE", "MODL_03.EXE", "MODL_04.EXE")
        Connected()
        panel.Invoke("BT_COMPRAR_Click")
        ' The order file holds stop, lots and ratio in that order. The notice carries the same
        ' stop and ratio, and MODL_04 is the only helper started.
        Assert.Equal({"20", "0.01", "3"}, File.ReadAllLines(term.Live("EURUSD.MODLE_07D")))
        Assert.Equal({"*#B#1#20#3##R# "}, WorkFile("MODL_04.CFG"))
        Assert.Equal({"MODL_04.EXE"}, Started(work, 1))

        ' An order file already there is left as it is, so a second click cannot replace an open
        ' order.
        term.Write("EURUSD.MODLE_07D", "kept")
        panel.Invoke("BT_COMPRAR_Click")
        Assert.Equal({"kept"}, File.ReadAllLines(term.Live("EURUSD.MODLE_07D")))

        File.Delete(term.Live("EURUSD.MODLE_07D"))
        ' These are removed so that the assertions after the third click see only what that click
        ' produces.
        File.Delete(Path.Combine(work, "started.log"))
        File.Delete(Path.Combine(work, "MODL_04.CFG"))
        ListSecondaryTerminal()
        panel.Invoke("Ler_tudo3")
        panel.Checked("ativ_cloner") = True
        panel.Checked("MD_teste") = True
        ' With test mode and cloning both on, the order is still written, but no notice is made.
        ' The clone instruction in MODLE_03.DLL adds the symbol in front of the order lines, and
        ' only MODL_02 and MODL_03 are started.
        panel.Invoke("BT_COMPRAR_Click")
        Assert.True(File.Exists(term.Live("EURUSD.MODLE_07D")))
        Assert.False(File.Exists(Path.Combine(work, "MODL_04.CFG")))
        Assert.Equal({"EURUSD", "20", "0.01", "3"}, WorkFile("MODLE_03.DLL"))
        Assert.Equal({"MODL_02.EXE", "MODL_03.EXE"}, Started(work, 2).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub Buy_without_stop_loss_writes_the_lots_alone()
        Connected()
        panel("STOPLOSS") = "0"
        panel.Invoke("BT_COMPRAR_Click")
        ' Without a stop, the buy goes to MODLE_01D with the lots alone, and no MODLE_07D is made.
        Assert.Equal({"0.01"}, File.ReadAllLines(term.Live("EURUSD.MODLE_01D")))
        Assert.False(File.Exists(term.Live("EURUSD.MODLE_07D")))
    End Sub

    <Fact>
    Public Sub Buy_and_sell_refuse_without_terminal_or_spread()
        panel = New PanelDriver()
        ' An address with no terminal.exe gives both refusals at once; with the right terminal but
        ' the zero spread the test terminal starts with, only the disconnected refusal remains.
        panel("MT4_ENDE") = "NOWHERE\"
        panel.Tick(3)
        Dim both = {"Endereço do MT4/FILES errado!...", "Sistema desconectado!..."}
        Assert.Equal(both, panel.Invoke("BT_COMPRAR_Click"))
        Assert.Equal(both, panel.Invoke("BT_VENDER_Click"))
        panel("MT4_ENDE") = "TERM\"
        panel.Tick(11)
        Assert.Equal("$ 0", panel("spredyx"))
        Assert.Equal({"Sistema desconectado!..."}, panel.Invoke("BT_COMPRAR_Click"))
        Assert.Equal({"Sistema desconectado!..."}, panel.Invoke("BT_VENDER_Click"))
        ' Neither refusal may leave an order file in the live folder or in the working folder.
        Assert.Empty(Directory.GetFiles(term.Live("")))
        Assert.DoesNotContain({"07D", "08D"}, Function(order) File.Exists(Path.Combine(work, "EURUSD.MODLE_" & order)))
    End Sub

    <Fact>
    Public Sub Sell_writes_the_order_once_the_notice_and_the_clone_instruction()
        PlaceHelpers(work, "MODL_02.EXE", "MODL_03.EXE", "MODL_04.EXE")
        ListSecondaryTerminal()
        Connected()
        panel.Checked("ativ_cloner") = True
        panel.Invoke("BT_VENDER_Click")
        Assert.Equal({"20", "0.01", "3"}, File.ReadAllLines(term.Live("EURUSD.MODLE_08D")))
        ' Sell mirrors buy: the S notice, and MODLE_02.DLL as the clone instruction. Cloning is on
        ' before the first click, so all three helpers start.
        Assert.Equal({"*#S#1#20#3##R# "}, WorkFile("MODL_04.CFG"))
        Assert.Equal({"EURUSD", "20", "0.01", "3"}, WorkFile("MODLE_02.DLL"))
        Assert.Equal({"MODL_02.EXE", "MODL_03.EXE", "MODL_04.EXE"}, Started(work, 3).OrderBy(Function(n) n))

        term.Write("EURUSD.MODLE_08D", "kept")
        panel.Invoke("BT_VENDER_Click")
        Assert.Equal({"kept"}, File.ReadAllLines(term.Live("EURUSD.MODLE_08D")))

        panel("STOPLOSS") = "0"
        panel.Invoke("BT_VENDER_Click")
        Assert.Equal({"0.01"}, File.ReadAllLines(term.Live("EURUSD.MODLE_02D")))
        ' A sell without a stop goes to MODLE_02D with the lots alone, and its clone instruction
        ' has 0 for both stop and ratio.
        Assert.Equal({"EURUSD", "0", "0.01", "0"}, WorkFile("MODLE_02.DLL"))
    End Sub

    <Fact>
    Public Sub Sell_button_comes_back_once_the_sell_side_is_flat()
        term.Write("EURUSD.MODLE_08D", "20", "0.01", "3")
        ' The sell order file is present and the sell side is worth -1, so the sell button is off.
        ' Two ticks after the sell value reads 0, it is on again.
        Connected("2.5", "-1")
        Assert.False(panel.Ctl(Of Button)("BT_VENDER").Enabled)
        term.Quote("EURUSD", "1,10020", "1,10000", "20", "2.5", "0")
        panel.Tick(2)
        Assert.True(panel.Ctl(Of Button)("BT_VENDER").Enabled)
    End Sub

    <Fact>
    Public Sub Close_buy_and_close_sell_signal_the_terminal_the_notice_and_the_clones()
        PlaceHelpers(work, "MODL_02.EXE", "MODL_04.EXE")
        ListSecondaryTerminal()
        Connected("2.5", "1")
        panel.Checked("ativ_cloner") = True
        ' Closing writes the side's close file in the live folder, the CB or CS notice, and a
        ' clone file holding the symbol: MODLE_01.DLL for buys and MODLE_13.DLL for sells. MODL_02
        ' is started once for each close.
        panel.Invoke("FECH_COMPRA_Click")
        Assert.True(File.Exists(term.Live("EURUSD.MODLE_13D")))
        Assert.Equal({"*#CB#1#20#3##R# "}, WorkFile("MODL_04.CFG"))
        Assert.Equal({"EURUSD"}, WorkFile("MODLE_01.DLL"))
        panel.Invoke("FECH_VENDA_Click")
        Assert.True(File.Exists(term.Live("EURUSD.MODLE_14D")))
        Assert.Equal({"*#CS#1#20#3##R# "}, WorkFile("MODL_04.CFG"))
        Assert.Equal({"EURUSD"}, WorkFile("MODLE_13.DLL"))
        Assert.Equal(2, Started(work, 4).Count(Function(n) n = "MODL_02.EXE"))
    End Sub

    <Fact>
    Public Sub Profit_mode_is_written_per_side_and_sets_the_stop_step()
        PlaceHelpers(work, "MODL_03.EXE")
        ListSecondaryTerminal()
        Connected("2.5", "1")
        panel.Checked("ativ_cloner") = True
        panel("Buscar_lucro_comp") = "Botão subir Stop +30"
        panel("Buscar_lucro_vend") = "Botão descer Stop -50"
        ' A folder placed under the mode file's name stops it from being written. After the folder
        ' is removed, the next 11 ticks must write both mode files in both places.
        File.Delete(Path.Combine(work, "EURUSD.MODLE_09D"))
        Directory.CreateDirectory(Path.Combine(work, "EURUSD.MODLE_09D"))
        panel.Tick(11)
        Directory.Delete(Path.Combine(work, "EURUSD.MODLE_09D"))
        panel.Tick(11)
        Assert.Equal({"Botão subir Stop +30"}, WorkFile("EURUSD.MODLE_09D"))
        Assert.Equal({"Botão subir Stop +30"}, File.ReadAllLines(term.Live("EURUSD.MODLE_09D")))
        Assert.Equal({"Botão descer Stop -50"}, WorkFile("EURUSD.MODLE_10D"))
        Assert.Equal({"Botão descer Stop -50"}, File.ReadAllLines(term.Live("EURUSD.MODLE_10D")))
        ' The step fields follow the mode text shown: Stop +30 gives 3, Stop -50 gives 5, and the
        ' move-stop buttons are turned on.
        Assert.Equal("3", panel("sub_som_stplc"))
        Assert.Equal("5", panel("sub_som_stplv"))
        Assert.True(panel.Ctl(Of Button)("COMPRAR_SOB_STOP").Enabled)
        Assert.Contains("MODL_03.EXE", Started(work, 1))

        ' Going back to Buscar Lucro empties both steps and turns both move-stop buttons off
        ' again.
        panel("Buscar_lucro_comp") = "Buscar Lucro"
        panel("Buscar_lucro_vend") = "Buscar Lucro"
        panel.Tick(11)
        Assert.Equal({"", ""}, {panel("sub_som_stplc"), panel("sub_som_stplv")})
        Assert.False(panel.Ctl(Of Button)("COMPRAR_SOB_STOP").Enabled)
        Assert.False(panel.Ctl(Of Button)("VENDER_SOB_STOP").Enabled)
    End Sub

    <Fact>
    Public Sub Move_stop_writes_the_step_and_starts_the_copiers()
        PlaceHelpers(work, "MODL_05.EXE", "MODL_06.EXE")
        ListSecondaryTerminal()
        Connected("2.5", "1")
        panel.Checked("ativ_cloner") = True
        panel("sub_som_stplc") = "3"
        panel("sub_som_stplv") = "5"
        panel.Invoke("COMPRAR_SOB_STOP_Click")
        panel.Invoke("VENDER_SOB_STOP_Click")
        Assert.Equal({"3"}, WorkFile("EURUSD.MODLE_17D"))
        Assert.Equal({"3"}, File.ReadAllLines(term.Live("EURUSD.MODLE_17D")))
        Assert.Equal({"5"}, WorkFile("EURUSD.MODLE_18D"))
        Assert.Equal({"5"}, File.ReadAllLines(term.Live("EURUSD.MODLE_18D")))
        Assert.Equal({"MODL_05.EXE", "MODL_06.EXE"}, Started(work, 2).OrderBy(Function(n) n))

        ' The second click rewrites only the working copy; the live copy keeps the 3 from the
        ' first click.
        panel("sub_som_stplc") = "4"
        panel.Invoke("COMPRAR_SOB_STOP_Click")
        Assert.Equal({"4"}, WorkFile("EURUSD.MODLE_17D"))
        Assert.Equal({"3"}, File.ReadAllLines(term.Live("EURUSD.MODLE_17D")))
    End Sub

    <Fact>
    Public Sub Maximum_spread_is_sent_and_a_lower_one_turns_the_buttons_pink()
        PlaceHelpers(work, "MODL_07.EXE")
        ListSecondaryTerminal()
        Connected()
        panel.Checked("ativ_cloner") = True
        ' The maximum goes to the live folder and to the working folder, and MODL_07 is started.
        ' At 0,30 it is above the 0,20 spread shown, so the buttons stay unmarked.
        panel("Spready_max") = "0,30"
        panel.Tick()
        Assert.Equal({"0,30"}, File.ReadAllLines(term.Live("EURUSD.MODLE_11D")))
        Assert.Equal({"0,30"}, WorkFile("EURUSD.MODLE_11D"))
        Assert.Equal({"MODL_07.EXE"}, Started(work, 1))
        Assert.NotEqual(Color.Pink, panel.Ctl(Of Button)("BT_COMPRAR").BackColor)
        ' A maximum of 0,16 is below the 0,20 spread, so both order buttons turn pink.
        panel("Spready_max") = "0,16"
        panel.Tick()
        Assert.Equal(Color.Pink, panel.Ctl(Of Button)("BT_COMPRAR").BackColor)
        Assert.Equal(Color.Pink, panel.Ctl(Of Button)("BT_VENDER").BackColor)
    End Sub

    <Fact>
    Public Sub Language_relabels_the_panel_and_its_lists()
        panel = New PanelDriver()
        panel.Tick(3)
        panel("linguagem") = "INGLES"
        panel.Tick()
        Assert.Equal({"E X I T", "B U Y", "Risking 1 to Gain 3", "Fixed Positions"},
                     {panel("Button1"), panel("BT_COMPRAR"), panel("Risco_Recomp"), panel("Buscar_lucro_comp")})
        ' The list entries are translated as well, not only the selected text.
        Assert.Contains("Button up Stop +30", panel.Ctl(Of ComboBox)("Buscar_lucro_comp").Items.Cast(Of String))
        panel("linguagem") = "PORTUGUÊS"
        panel.Tick()
        Assert.Equal({"S A I R", "C O M P R A R", "Arriscar 1 para ganhar 3", "Posições Fixas"},
                     {panel("Button1"), panel("BT_COMPRAR"), panel("Risco_Recomp"), panel("Buscar_lucro_comp")})
    End Sub

    <Fact>
    Public Sub Screen_colour_cycles_and_the_panels_follow()
        panel = New PanelDriver()
        ' The colour index moves up one step per click: 13 becomes 14 (Indigo), and 14 wraps
        ' around to 0 (DarkSlateGray), with both panels taking the colour.
        panel("cor_tela") = "13"
        panel.Invoke("COREZ_Click")
        panel.Tick()
        Assert.Equal("14", panel("cor_tela"))
        Assert.Equal(Color.Indigo, panel.Ctl(Of Panel)("p1a").BackColor)
        Assert.Equal(Color.Indigo, panel.Ctl(Of Panel)("p2a").BackColor)
        panel.Invoke("COREZ_Click")
        panel.Tick()
        Assert.Equal("0", panel("cor_tela"))
        Assert.Equal(Color.DarkSlateGray, panel.Ctl(Of Panel)("p1a").BackColor)
    End Sub

    <Fact>
    Public Sub Symbol_falls_back_to_EURUSD_and_follows_the_chart()
        panel = New PanelDriver()
        ' An unknown symbol is replaced by EURUSD within 11 ticks.
        panel("MOEDA_CORRENT") = "XYZABC"
        panel.Tick(11)
        Assert.Equal("EURUSD", panel("MOEDA_CORRENT"))

        WriteLines(work, "GBPUSD.MODLE_12D", "Arriscar 1 para ganhar 5")
        ' The chart file is numbered 01, matching auto_index_moed, and holds the symbol in lower
        ' case. After 90 ticks it is shown upper-cased, and the ratio is taken from that symbol's
        ' MODLE_12D in the working folder.
        term.Write("01.MODLE_DX", "gbpusd")
        panel("auto_index_moed") = "01"
        panel.Checked("acompanahr_simb") = True
        panel.Tick(90)
        Assert.Equal("GBPUSD", panel("MOEDA_CORRENT"))
        Assert.Equal("Arriscar 1 para ganhar 5", panel("Risco_Recomp"))

        WriteLines(work, "MODLE_04.DLL", "SEC\")
        panel.Invoke("Ler_tudo3")
        ' While the symbol follows the chart, cloning is switched back off on the next tick. Once
        ' following is off, cloning stays on and following stays off.
        panel.Checked("ativ_cloner") = True
        panel.Tick()
        Assert.False(panel.Checked("ativ_cloner"))
        panel.Checked("acompanahr_simb") = False
        panel.Tick()
        panel.Checked("ativ_cloner") = True
        panel.Tick()
        Assert.False(panel.Checked("acompanahr_simb"))
        Assert.True(panel.Checked("ativ_cloner"))
    End Sub

    <Fact>
    Public Sub Secondary_terminals_are_tested_added_and_removed()
        WriteLines(work, "SEC/MQL4/Files/EURUSD.MODLE_03D", "1")
        WriteLines(work, "OTHER/EURUSD.MODLE_03D", "1")
        panel = New PanelDriver()
        panel.Invoke("Button3_Click")
        panel.Tick(2)
        ' SEC has no separator and no EURUSD.MODLE_03D of its own, so the test finds the one under
        ' MQL4\Files and takes that folder.
        panel("end_clonn") = "SEC"
        panel.Invoke("Test_clonet_Click")
        Assert.True(panel.Ctl(Of Label)("ok_clonne").Visible)
        Assert.Equal("SEC\MQL4\Files\", panel("CLONER_REAJUSTS1"))
        panel.Tick()
        panel.Invoke("clonet_add_Click")
        panel("end_clonn") = "OTHER\"
        panel.Invoke("Test_clonet_Click")
        panel.Tick()
        panel.Invoke("clonet_add_Click")
        panel("end_clonn") = "OTHER"
        panel.Invoke("Test_clonet_Click")
        panel.Tick()
        panel.Invoke("clonet_add_Click")
        ' The SEC entry is saved upper-cased. OTHER\ and OTHER both resolve to the same entry, so
        ' three adds leave only two lines.
        Assert.Equal({"SEC\MQL4\FILES\", "OTHER\"}, WorkFile("MODLE_04.DLL"))

        ' Removing an entry changes both the file and the visible list.
        panel.Ctl(Of ListBox)("LISTAR_SERV_CLONER").SelectedItem = "SEC\MQL4\FILES\"
        panel.Invoke("clonet_remov_Click")
        Assert.Equal({"OTHER\"}, WorkFile("MODLE_04.DLL"))
        Assert.Equal({"OTHER\"}, panel.Ctl(Of ListBox)("LISTAR_SERV_CLONER").Items.Cast(Of String))

        ' The panel's own terminal folder is refused as a secondary: the field is cleared, the OK
        ' label hidden, and Add disabled.
        panel("end_clonn") = "TERM\MQL4\Files"
        term.Write("EURUSD.MODLE_03D", "1")
        panel.Invoke("Test_clonet_Click")
        Assert.Equal("", panel("end_clonn"))
        panel.Tick()
        Assert.False(panel.Ctl(Of Label)("ok_clonne").Visible)
        Assert.False(panel.Ctl(Of Button)("clonet_add").Enabled)
    End Sub

    <Fact>
    Public Sub Cloning_adds_the_totals_of_the_secondary_terminals()
        PlaceHelpers(work, "MODL_01.EXE")
        WriteLines(work, "MODLE_04.DLL", "SEC\")
        WriteLines(work, "MODLE_14.DLL", "3,75")
        WriteLines(work, "MODLE_15.DLL", "-1")
        Connected("2.5", "0")
        panel.Checked("ativ_cloner") = True
        ' Calling the timer handler directly starts MODL_01. Eleven ticks later, the buy total is
        ' the live 2,5 plus the 3,75 from MODLE_14.DLL, giving 6,25, and the sell total is -1 from
        ' MODLE_15.DLL.
        panel.Invoke("LER_REDE_SCRAVA_Tick")
        Assert.Equal({"MODL_01.EXE"}, Started(work, 1))
        panel.Tick(11)
        Assert.Equal("Aberto $ 6,25", panel("COMP_STS"))
        Assert.Equal("Aberto $ -1", panel("VEND_STS"))
        ' Without the live position file, the buy total is the secondary's 3,75 alone, and it
        ' stays so over two rounds of 11 ticks.
        File.Delete(term.Live("EURUSD.MODLE_06D"))
        For i = 1 To 2
            panel.Tick(11)
            Assert.Equal("Aberto $ 3,75", panel("COMP_STS"))
        Next
    End Sub

    <Fact>
    Public Sub Test_mode_keeps_cloning_only_for_test_terminals()
        ' One listed folder lacks TESTE in its name, so test mode turns cloning off. When every
        ' listed folder has TESTE in its name, cloning stays on.
        WriteLines(work, "MODLE_04.DLL", "SEC_TESTE\", "LIVE\")
        panel = New PanelDriver()
        panel.Checked("ativ_cloner") = True
        panel.Checked("MD_teste") = True
        panel.Tick()
        Assert.False(panel.Checked("ativ_cloner"))

        WriteLines(work, "MODLE_04.DLL", "SEC_TESTE\", "TESTE2\")
        panel.Ctl(Of ListBox)("LISTAR_SERV_CLONER").Items.Clear()
        panel.Invoke("Ler_tudo3")
        panel.Checked("ativ_cloner") = True
        panel.Tick()
        Assert.True(panel.Checked("ativ_cloner"))
    End Sub

    <Fact>
    Public Sub Operator_key_marks_the_notice_and_the_reset_key_is_written()
        ' The key's text sets MSG_SERV, and that marker takes the place of the R field in the buy
        ' notice. Connecting also writes RESSET.KEY to the live folder.
        term.Write("PROTECT.KEY", "ANA#ANA@X#IKZS")
        Connected()
        Assert.True(File.Exists(term.Live("RESSET.KEY")))
        Assert.Equal("ANA#ANA@X#D", panel("MSG_SERV"))
        panel.Invoke("BT_COMPRAR_Click")
        Assert.Equal({"*#B#1#20#3#ANA#ANA@X#D# "}, WorkFile("MODL_04.CFG"))
    End Sub

    <Fact>
    Public Sub Screens_switch_and_About_shows_the_contact()
        panel = New PanelDriver()
        panel.Invoke("Button3_Click")
        Assert.True(panel.Ctl(Of Panel)("p2a").Visible)
        Assert.False(panel.Ctl(Of Panel)("p1a").Visible)
        panel.Invoke("Button2_Click")
        Assert.True(panel.Ctl(Of Panel)("p1a").Visible)
        Assert.False(panel.Ctl(Of Panel)("p2a").Visible)
        Assert.Contains("Contact: E-mail: contato@contoso.example", panel.Invoke("SOBRE_SIS_Click").Single())
    End Sub

    <Fact>
    Public Sub Input_filters_take_only_their_characters_and_Enter_moves_on()
        panel = New PanelDriver()
        Dim filter = Function(handler As String, c As Char)
                         Dim e As New KeyPressEventArgs(c)
                         panel.Invoke(handler, e)
                         Return Not e.Handled
                     End Function
        ' STOPLOSS takes digits only. Lots take digits and a dot but not a comma, and the maximum
        ' spread takes digits and a comma but not a dot, matching the 0.05 and 0,25 forms used
        ' above.
        Assert.Equal({True, False, False}, {filter("STOPLOSS_KeyPress", "7"c), filter("STOPLOSS_KeyPress", "."c), filter("STOPLOSS_KeyPress", "a"c)})
        Assert.Equal({True, True, False}, {filter("lotss_KeyPress", "7"c), filter("lotss_KeyPress", "."c), filter("lotss_KeyPress", ","c)})
        Assert.Equal({True, True, False}, {filter("Spready_max_KeyPress", "7"c), filter("Spready_max_KeyPress", ","c), filter("Spready_max_KeyPress", "."c)})
        ' On an empty lot box a digit leaves it empty, while a letter refills it with 0.01.
        panel("lotss") = ""
        filter("lotss_KeyPress", "5"c)
        Assert.Equal("", panel("lotss"))
        filter("lotss_KeyPress", "a"c)
        Assert.Equal("0.01", panel("lotss"))
        panel.Ctl(Of ComboBox)("STOPLOSS").Focus()
        ' Enter in the stop box moves focus to the focusado button.
        filter("STOPLOSS_KeyPress", ChrW(13))
        Assert.True(panel.Ctl(Of Button)("focusado").Focused)
    End Sub

    <Fact>
    Public Sub Leftover_orders_are_removed_20_ticks_after_start_when_flat()
        term.Write("EURUSD.MODLE_07D", "20", "0.01", "3")
        term.Write("EURUSD.MODLE_08D", "20", "0.01", "3")
        panel = New PanelDriver()
        ' The leftover orders are still there after 17 ticks and both are gone after 19, so with
        ' no open positions they are removed in between.
        panel.Tick(17)
        Assert.True(File.Exists(term.Live("EURUSD.MODLE_07D")))
        panel.Tick(2)
        Assert.False(File.Exists(term.Live("EURUSD.MODLE_07D")))
        Assert.False(File.Exists(term.Live("EURUSD.MODLE_08D")))
    End Sub

End Class
