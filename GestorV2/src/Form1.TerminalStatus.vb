' Polls small text files kept per symbol in the LOCAL_SERV folder, each named from the current
' symbol plus a fixed extension, and copies their lines into form controls. Those controls also
' carry state from one call to the next. indexar_symbol chooses which symbol to follow, and
' caukula_risko turns the account balance into a percentage shown in the window title. The
' LER_EA_STS routines refresh prices, spread, open amounts and the buy/sell button states,
' GRAVA_autoPOSI_ writes two target values back out, and calk_01 formats a money amount from
' STOPLOSS and lotss. Numbers travel as text with "." changed to ",", and arithmetic relies on
' Visual Basic's implicit string-to-number conversion, so every routine traps errors with On Error
' GoTo to end its pass at a label.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----
    Private Sub indexar_symbol()


        ' Any runtime error jumps to label 10 and drops the rest of this pass.
        On Error GoTo 10

        ' cont_scan1 cycles from 1 to 30 and only the call where it equals 5 goes on, so the work
        ' runs once every 30 calls; calls where it is 1 to 4 or 6 to 30 leave here.
        cont_scan1 += 1
        If cont_scan1 > 30 Then cont_scan1 = 1
        If cont_scan1 <> 5 Then Exit Sub


        ' Either flag at 1 stops the pass before any control is touched; caukula_risko checks the
        ' same pair.
        If sair_sys = 1 Then Exit Sub
        If liberado = 1 Then Exit Sub

        ' The symbol box can be edited only while following is switched on.
        If acompanahr_simb.Checked = False Then auto_index_moed.Enabled = False
        If acompanahr_simb.Checked = True Then
            auto_index_moed.Enabled = True


            ' AUTO INDEXAR SIMBOL ABERTO
            '----------trec to autoindex symbol
            If auto_index_moed.Text <> "" Then
                ' The file is read only when it exists; its first line, upper-cased, becomes the
                ' followed symbol.
                If System.IO.File.Exists(LOCAL_SERV.Text + auto_index_moed.Text + ".MODLE_DX") Then
                    Dim FILL As New FileStream(LOCAL_SERV.Text + auto_index_moed.Text + ".MODLE_DX", FileMode.Open)
                    Dim read As New StreamReader(FILL)

                    MOEDA_CORRENT_index.Text = UCase(read.ReadLine)
                    read.Close()
                End If

            End If

        End If


        '------
        If RTrim(LTrim(auto_index_moed.Text)) <> "" Then
            ' MOEDA_ATUAR is changed only when a non-blank symbol box is set, the followed symbol
            ' differs from the current one, and following is still on.
            If MOEDA_CORRENT.Text <> MOEDA_CORRENT_index.Text Then
                If acompanahr_simb.Checked = True Then MOEDA_ATUAR.Text = MOEDA_CORRENT_index.Text
            End If
        End If
10:
    End Sub
    Private Sub caukula_risko()


        On Error GoTo 10
        If sair_sys = 1 Then Exit Sub
        If liberado = 1 Then Exit Sub

        '---
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_15D") Then
            '----
            ler_balanc += 1
            ' The balance is re-read once ler_balanc passes 800, so once per 801 calls in which
            ' the file exists, or at once while the box is empty or "0", so the first call loads
            ' it.
            If ler_balanc > 800 Or accont_balanc.Text = "" Or accont_balanc.Text = "0" Then
                ler_balanc = 0
                Dim FILL As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_15D", FileMode.Open)
                Dim read As New StreamReader(FILL)
                Dim value_str As String = read.ReadLine & ""
                '----
                value_str = (value_str).Replace(".", ",")
                accont_balanc.Text = value_str
                read.Close()
            End If
        End If

        '----------------------------------------------------
        calk_porcent1.Text = (accont_balanc.Text) / 100
        porcent_kal1.Text = (tot_risc_zx.Text) / (calk_porcent1.Text)

        ' The percentage is clamped to the range 0 to 100 and then cut to four characters, so
        ' 12,3456 becomes 12,3.
        If (porcent_kal1.Text) > 100 Then porcent_kal1.Text = 100

        If (porcent_kal1.Text) < 0 Then porcent_kal1.Text = 0

        porcent_kal1.Text = Mid(porcent_kal1.Text, 1, 4)

        ' The label is set only for these two language values, compared upper-cased; any other
        ' leaves its previous text. STOPLOSS > "0" compares text, so values such as "5" or "10"
        ' show the computed percentage.
        If UCase(linguagem.Text) = "INGLES" Then
            If STOPLOSS.Text = "0" Then mostrar_labt.Text = " Supervisor Expert V4 operating in " + MOEDA_CORRENT.Text + ": < < Set to 100% risk into account > >"
            If STOPLOSS.Text > "0" Then mostrar_labt.Text = " Supervisor Expert V4 operating in " + MOEDA_CORRENT.Text + ": < < Set to " + porcent_kal1.Text + "% risk into account > >"
        End If

        If UCase(linguagem.Text) = "PORTUGUÊS" Then
            If STOPLOSS.Text = "0" Then mostrar_labt.Text = " Supervisor  Expert  V4 operando em " + MOEDA_CORRENT.Text + ": < <  Ajustado para 100% de risco em conta!" + "  > >"
            If STOPLOSS.Text > "0" Then mostrar_labt.Text = " Supervisor  Expert  V4 operando em " + MOEDA_CORRENT.Text + ": < <  Ajustado para " + porcent_kal1.Text + "% de risco em conta!" + "  > >"
        End If

        ' The title is rewritten only when the label has text and differs from it.
        If mostrar_labt.Text <> "" Then
            If mostrar_labt.Text <> Me.Text Then
                Me.Text = mostrar_labt.Text
            End If
        End If

        '-----------
10:
    End Sub
    Private Sub LER_EA_STS1()

        '----
        On Error GoTo 22
        ' The first line, upper-cased, is the buy price and is shown after the TEXT_mda prefix.
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_03D") Then
            '--------------------------------------------------------------------------------
            Dim FILL As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_03D", FileMode.Open)
            Dim read As New StreamReader(FILL)

            prec_agr_comp.Text = UCase(read.ReadLine)

            read.Close()
            '-------------------------------------
            If Prec_agora1.Text <> TEXT_mda.Text + prec_agr_comp.Text Then
                If sts_sisty.BackColor <> Color.Red Then sts_sisty.BackColor = Color.Red
            End If
            '-----------------------------
            Prec_agora1.Text = TEXT_mda.Text + prec_agr_comp.Text

        End If
22:
    End Sub
    Private Sub LER_EA_STS1a()

        '----
        On Error GoTo 22
        ' This is the same read as LER_EA_STS1, for the sell price, without the change signal.
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_04D") Then
            '--------------------------------------------------------------------------------
            Dim FILL As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_04D", FileMode.Open)
            Dim read As New StreamReader(FILL)

            prec_agr_vend.Text = UCase(read.ReadLine)

            read.Close()

            '-----------------------------
            Prec_agora2.Text = TEXT_mda.Text + prec_agr_vend.Text

        End If
22:
    End Sub
    Private Sub LER_EA_STS2()

        On Error GoTo 22

        ' With no spread file the box is blanked and spready set to 0; the multiplication below
        ' then fails on the empty text and leaves via 22, so spready stays 0.
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_05D") Then
            '-------------------------------------------------------------------------------
            Dim FILL As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_05D", FileMode.Open)
            Dim read As New StreamReader(FILL)
            spread_ag.Text = UCase(read.ReadLine)

            read.Close()

        Else
            spread_ag.Text = ""
            spready = 0
        End If

        ' spready becomes spread times lotss over Spreads_reajust whenever spread times lotss over
        ' 1000 differs from it; a spread of 20 and lotss of 0,5 give 10 for the test.
        If ((spread_ag.Text * lotss.Text) / 1000) <> spready Then spready = (spread_ag.Text * lotss.Text) / (Spreads_reajust)
        '-----------------------------
22:
    End Sub
    Private Sub LER_EA_STS3()

        '---
        On Error GoTo 22

        Dim V1_compra As Double
        Dim V2_compra As Double
        '------
        Dim V1_venda As Double
        Dim V2_venda As Double

        ' The current labels are saved first so an error can put them back at label 22.
        REG1_COMP.Text = COMP_STS.Text
        REG1_VEND.Text = VEND_STS.Text


        '-------------------------------
        If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_06D") Then
            '---------------------------------------------------------------------------------
            Dim FILL As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_06D", FileMode.Open)
            Dim read As New StreamReader(FILL)
            '----
            cc_cont.Text = UCase(read.ReadLine) 'NUMERO1
            Dim value_ccval As String = read.ReadLine & ""
            value_ccval = (value_ccval).Replace(".", ",")
            cc_valoab.Text = value_ccval 'VALOR_aqu
            '----'---------------------------------------------------------------
            vv_cont.Text = UCase(read.ReadLine) 'NUMERO2
            Dim value_vvval As String = read.ReadLine & ""
            value_vvval = (value_vvval).Replace(".", ",")
            vv_valoab.Text = value_vvval 'VALOR_aqu
            '-------
            read.Close()
        Else
            ' With no position file the terminal's own values count as 0, so the sums below do
            ' not add the launch amounts to the previous call's result.
            cc_valoab.Text = 0
            vv_valoab.Text = 0
        End If


        ' Going through Double makes + add numbers; adding the Text values directly would join
        ' strings, turning "12,5" and "3" into "12,53" instead of 15,5.
        V1_compra = cc_valoab.Text
        V2_compra = VALOR_COMP_LAN.Text
        cc_valoab.Text = V1_compra + V2_compra
        '------------------------
        V1_venda = vv_valoab.Text
        V2_venda = VALOR_VEND_LAN.Text
        vv_valoab.Text = V1_venda + V2_venda

        '-------------------------------------------
        If cc_valoab.Text <> cc_valoab_TR.Text Then
            cc_valoab_TR.Text = cc_valoab.Text
            COMP_STS.Text = TEXT_EMABE.Text + "$ " + cc_valoab.Text

            If cc_valoab.Text > 0 Then
                COMP_STS.ForeColor = Color.Green
            Else
                COMP_STS.ForeColor = Color.Red
            End If
        End If
        '----------------------------
        If vv_valoab.Text <> vv_valoab_TR.Text Then
            vv_valoab_TR.Text = vv_valoab.Text

            VEND_STS.Text = TEXT_EMABE.Text + "$ " + vv_valoab.Text

            If vv_valoab.Text > 0 Then
                VEND_STS.ForeColor = Color.Green
            Else
                VEND_STS.ForeColor = Color.Red
            End If
        End If

        ' A normal pass skips the restore below.
        GoTo 23

22:
        ' On error both labels get back the text saved at the start, undoing a partly updated
        ' pass.
        COMP_STS.Text = REG1_COMP.Text
        VEND_STS.Text = REG1_VEND.Text
23:
    End Sub
    Private Sub LER_EA_STS4()
        '---
        On Error GoTo 22
        ' STOPLOSS is compared as a number here, so non-numeric text raises and leaves via 22 with
        ' the buttons untouched.
        If STOPLOSS.Text > 0 Then '-----
            '------------------------------------------------------
            If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_07D") Then

                ' When the buy file exists, buying is disabled only if an amount other than "$ 0"
                ' is shown and the count is neither "0" nor empty.
                If COMP_STS.Text <> TEXT_EMABE.Text + "$ 0" Then
                    If cc_cont.Text <> "0" And cc_cont.Text <> "" Then
                        BT_COMPRAR.Enabled = False
                        '-------
                    End If
                End If

            Else '-----------------------------------

                ' When the buy file is missing, buying is re-enabled only with acc_SERV_OK at 1,
                ' ativ_cloner unchecked, "$ 0" shown and a count of 0 or empty; in every other
                ' case the button keeps its state.
                If acc_SERV_OK.Text = 1 Then '-------------------------------------
                    '--------------------------------------------------------------
                    If ativ_cloner.Checked = False Then '--------------------------
                        If COMP_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                            If cc_cont.Text = "0" Or cc_cont.Text = "" Then
                                BT_COMPRAR.Enabled = True
                                '----------
                            End If
                        End If
                    End If
                    '--------------------------------------------------------------
                End If
                '--------------------------------------------------------------------------

            End If

            '----------------------------------------------------------------------------------
            If System.IO.File.Exists(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_08D") Then

                ' The sell side follows the same rule as buying, using the sell file, VEND_STS,
                ' vv_cont and BT_VENDER.
                If VEND_STS.Text <> TEXT_EMABE.Text + "$ 0" Then
                    If vv_cont.Text <> "0" And vv_cont.Text <> "" Then
                        BT_VENDER.Enabled = False
                        '-----------------
                    End If
                End If

            Else
                '----------------------------------------
                If acc_SERV_OK.Text = 1 Then '-----------
                    '--------------------------------------
                    If ativ_cloner.Checked = False Then
                        ' Selling is re-enabled only when the sell file is missing and the same
                        ' conditions as for buying hold.
                        If VEND_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                            If vv_cont.Text = "0" Or vv_cont.Text = "" Then
                                BT_VENDER.Enabled = True
                                '-------------------
                            End If
                        End If
                    End If

                End If
            End If
            '------------------------------------------------------------------------------
        End If

22:
    End Sub
    Private Sub GRAVA_autoPOSI_()

        On Error GoTo 69

        ' Each target is written only when its text differs from its _tr copy, so an unchanged
        ' value causes no writes; GoTo 1 moves on to the sell side.
        If Buscar_lucro_comp.Text = Buscar_lucro_comp_tr.Text Then GoTo 1
        ' The _tr box is updated before the writes; a failed write clears both _tr boxes at 69,
        ' so the next call writes both targets again.
        Buscar_lucro_comp_tr.Text = Buscar_lucro_comp.Text

        ' The same line is written twice, once under the bare name in the current directory and
        ' once under LOCAL_SERV; FileMode.Create replaces earlier content.
        Dim FILL1 As New FileStream(MOEDA_CORRENT.Text + ".MODLE_09D", FileMode.Create)
        Dim write1 As New StreamWriter(FILL1)
        write1.WriteLine(Buscar_lucro_comp_tr.Text)
        write1.Close()
        '------------
        Dim FILL2 As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_09D", FileMode.Create)
        Dim write2 As New StreamWriter(FILL2)
        write2.WriteLine(Buscar_lucro_comp_tr.Text)
        write2.Close()
        '--------------------------
        If ativ_cloner.Checked = True Then
            ' With ativ_cloner checked, each written target starts MODL_03.EXE minimized without
            ' waiting, so two changes in one call start it twice.
            If System.IO.File.Exists("MODL_03.EXE") Then Shell("MODL_03.EXE", AppWinStyle.MinimizedFocus, False)
        End If

1:
        If Buscar_lucro_vend.Text = Buscar_lucro_vend_tr.Text Then GoTo 68
        Buscar_lucro_vend_tr.Text = Buscar_lucro_vend.Text

        Dim FILL3 As New FileStream(MOEDA_CORRENT.Text + ".MODLE_10D", FileMode.Create)
        Dim write3 As New StreamWriter(FILL3)
        write3.WriteLine(Buscar_lucro_vend_tr.Text)
        write3.Close()
        '------------
        Dim FILL4 As New FileStream(LOCAL_SERV.Text + MOEDA_CORRENT.Text + ".MODLE_10D", FileMode.Create)
        Dim write4 As New StreamWriter(FILL4)
        write4.WriteLine(Buscar_lucro_vend_tr.Text)
        write4.Close()
        '--------------------------
        If ativ_cloner.Checked = True Then
            If System.IO.File.Exists("MODL_03.EXE") Then Shell("MODL_03.EXE", AppWinStyle.MinimizedFocus, False)
        End If

68:
        ' A normal exit skips the reset at label 69.
        Exit Sub
69:
        Buscar_lucro_comp_tr.Text = ""
        Buscar_lucro_vend_tr.Text = ""
    End Sub
    Private Sub calk_01()

        On Error GoTo 10
        Dim ponto1 As Integer = 0
        Dim v1 As Double = 0

        Dim contar_up_1 As Long

        ' v1 is STOPLOSS times lotss over 10; a STOPLOSS of 200 and lotss of 0,5 give 10, which is
        ' also kept in riscol.
        v1 = (STOPLOSS.Text * lotss.Text) / 10

        riscol = v1


        ' The display is rebuilt only when the amount changes or still shows "$ 0".
        If trava1.Text <> v1.ToString Or vl_risk.Text = "$ " & 0 Then
            trava1.Text = v1.ToString
            ' calks1 receives the character count of the amount.
            calks1.Text = Len(trava1.Text)
            vl_risk.Text = "$ " & v1
            '----
            If Mid(vl_risk.Text, 1, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 2, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 3, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 4, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 5, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 6, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 7, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 8, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 9, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 10, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 11, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 12, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 13, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 14, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 15, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 16, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 17, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 18, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 19, 1) = "," Then ponto1 = 1
            If Mid(vl_risk.Text, 20, 1) = "," Then ponto1 = 1

            If ponto1 = 0 Then vl_risk.Text = "$ " & v1 & ",00"
            '-
            For posicao_1 As Long = 1 To 10
                If Mid(vl_risk.Text, posicao_1, 1) = "0" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "1" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "2" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "3" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "4" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "5" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "6" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "7" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "8" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "9" Then
                    contar_up_1 = contar_up_1 + 1
                End If
                If Mid(vl_risk.Text, posicao_1, 1) = "," Then
                    contar_up_1 = 0
                End If
            Next posicao_1
            '-
            If contar_up_1 = 1 Then
                vl_risk.Text = vl_risk.Text + "0"
            End If
            ' A STOPLOSS of zero replaces the amount with the 100% text.
            If STOPLOSS.Text = 0 Then
                vl_risk.Text = "$  100%"
            End If

        End If
10:
    End Sub
End Class
