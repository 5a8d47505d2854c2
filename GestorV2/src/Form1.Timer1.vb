Imports Microsoft.Win32
Imports System.IO
Imports System.Media
Imports System.Net.Mail


Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs on each Timer1 tick and drives most of the form. It repairs input boxes, stops any
    ''' control from holding focus too long, and applies color and language captions. It saves
    ''' changed settings, finds the terminal folder, runs the risk routines, and steps through the
    ''' file readers one per ciclop step. It then sets which trade and clone controls are enabled,
    ''' animates opening and closing, and keeps follow, test and cloning apart. State lives in form
    ''' fields and hidden boxes compared with shadow copies, so each tick builds on the previous
    ''' ones.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Many checks below compare a TextBox's Text with a number, so VB converts the text to
        ' Double. Text that cannot be read as a number raises an error and jumps to sair_finall,
        ' which skips the rest of this tick.
        On Error GoTo sair_finall

        ' Cloning cannot stay on with no secondary terminals in the list.
        If (LISTAR_SERV_CLONER.Items.Count = 0) Then
            ' This runs before anything else, so a cleared list turns cloning off on the same
            ' tick. The later control logic then has no cloning state to act on.
            ativ_cloner.Checked = False
        End If


        ' MOEDA_SALV keeps the last non-blank pair. A pair box emptied by the user leaves
        ' MOEDA_SALV with the previous pair rather than blank.
        If LTrim(RTrim(MOEDA_CORRENT.Text)) <> "" Then MOEDA_SALV.Text = MOEDA_CORRENT.Text

        ' The index-code box is usable only while symbol following is on. indexar_symbol applies
        ' the same rule, but it only gets past its counter on one call in thirty, so this line
        ' keeps the box in step on every tick.
        If acompanahr_simb.Checked = True Then auto_index_moed.Enabled = True
        If acompanahr_simb.Checked = False Then auto_index_moed.Enabled = False

        ' MOEDA_ATUAR is written by indexar_symbol, which is called further down in this same
        ' tick. A newly indexed symbol therefore becomes the current pair on the following tick,
        ' not at once.
        If acompanahr_simb.Checked = True Then


            ' While following, a non-blank MOEDA_ATUAR replaces the current pair whenever the two
            ' differ, ignoring case and outer spaces.
            If UCase(RTrim(LTrim(MOEDA_ATUAR.Text))) <> "" Then

                If UCase(RTrim(LTrim(MOEDA_ATUAR.Text))) <> UCase(LTrim(RTrim(MOEDA_CORRENT.Text))) Then
                    ' The raw text is copied, not the trimmed and upper-cased form used in the
                    ' comparison. A lowercase value such as "eurusd" would be taken as typed, and
                    ' the exact-case pair check on passo_ciclo 5 would then reset it to EURUSD.
                    MOEDA_CORRENT.Text = MOEDA_ATUAR.Text
                End If

            End If

        End If


        ' In test mode, an ATIVA_EM_TS value of 1 forbids cloning. Leaving test mode resets that
        ' flag to 0. Non-numeric text in ATIVA_EM_TS raises an error in the comparison.
        If MD_teste.Checked = True Then
            ' VERIF_TESTE is called before ATIVA_EM_TS is read, so whatever it leaves in that box
            ' decides cloning on this same tick.
            VERIF_TESTE()
            If ATIVA_EM_TS.Text = 1 Then ativ_cloner.Checked = False
        Else
            ATIVA_EM_TS.Text = 0
        End If

        ' SALVA_SPRED keeps the last non-blank maximum spread so a cleared box can be refilled
        ' from it.
        If Spready_max.Text <> "" Then SALVA_SPRED.Text = Spready_max.Text

        ' SALVA_SPRED only takes non-blank values, so once any spread has been entered, a cleared
        ' box is refilled with that last value. The "0,20" default further down then only applies
        ' before a value was ever entered.
        If Spready_max.Text = "" Then
            If SALVA_SPRED.Text <> "" Then Spready_max.Text = SALVA_SPRED.Text
        End If



        ' passo_ciclo cycles through 0 to 10, so blocks keyed to one of its values run once every
        ' 11 ticks.
        passo_ciclo += 1
        ' The blocks keyed to passo_ciclo use its values as follows. At 2 the terminal folder is
        ' looked up. At 3 the profit mode of a closed side is reset. At 4 RSK_REC and codigo_moeda
        ' are computed. At 5 the pair is checked against the known list. At 6 the index code is
        ' checked. At 9 the stop steps are mapped to numbers.
        If passo_ciclo > 10 Then passo_ciclo = 0

        If society = 1 Then

            ' While society is 1, key_chv is disabled again on every tick. This also undoes the
            ' MUAIK countdown's re-enable further down on the very next tick.
            key_chv.Enabled = False

        End If
        '-----------informações de segurança-------------
        If lotss.Text = "." Then
            ' Moving focus to focusado takes the cursor out of the lots box, so the user is not
            ' left typing after the replaced default.
            lotss.Text = "0.01"
            focusado.Focus()
        End If
        If lotss.Text = "" Then
            ' An empty lots box gets the same default as a bare dot. This also means the numeric
            ' comparisons with lotss further down always have text to convert.
            lotss.Text = "0.01"
            focusado.Focus()
        End If

        ' Leading-dot lots text such as ".5" is replaced with "0.01" and focus is moved away. Lots
        ' use a period as decimal separator, while the spread below uses a comma.
        If Mid(lotss.Text, 1, 1) = "." Then
            lotss.Text = "0.01"
            focusado.Focus()
        End If

        If STOPLOSS.Text = "" Then
            ' An empty stop loss becomes 6, the same minimum that is enforced below for values
            ' between 0 and 6.
            STOPLOSS.Text = 6
        End If



        ' An empty spread, or a bare separator, becomes "0,20". Text starting with a comma becomes
        ' "0,23".
        If Spready_max.Text = "," Then
            Spready_max.Text = "0,20"
        End If
        If Spready_max.Text = "." Then
            Spready_max.Text = "0,20"
        End If

        If Spready_max.Text = "" Then
            Spready_max.Text = "0,20"
        End If
        If Mid(Spready_max.Text, 1, 1) = "," Then
            Spready_max.Text = "0,23"
        End If

        ' These repairs run only while focusado holds focus. A value the user is still typing in
        ' lots or stop loss is therefore not rewritten mid-edit. VB's Or evaluates both sides, so
        ' non-numeric lots text raises the error jump and ends the tick here.
        If focusado.Focused = True Then
            ' Empty text was already replaced above, so the comparison with 0 only sees text that
            ' was actually entered. Zero lots become 0.01.
            If lotss.Text = "" Or lotss.Text = 0 Then lotss.Text = 0.01
            ' Negative lots, or a single space, also fall back to 0.01.
            If lotss.Text = " " Or lotss.Text < 0 Then lotss.Text = 0.01

            ' A positive stop loss below 6 is raised to 6. For example, 3 becomes 6, while 0 is
            ' left alone because calk_01 and caukula_risko treat a zero stop loss as the 100% risk
            ' setting.
            If STOPLOSS.Text < 6 And STOPLOSS.Text > 0 Then STOPLOSS.Text = 6

        End If
        ' Each focus counter counts consecutive ticks on one control and resets as soon as focus
        ' leaves it. When the limit is passed, focus moves to focusado. Buttons allow 20 ticks, so
        ' a buy button focused for 21 ticks loses focus on the 21st.
        If BT_COMPRAR.Focused = True Then
            comp_foc_cc += 1
            If comp_foc_cc > 20 Then focusado.Focus()
        Else
            comp_foc_cc = 0
        End If

        If BT_VENDER.Focused = True Then
            vend_foc_cc += 1
            If vend_foc_cc > 20 Then focusado.Focus()
        Else
            vend_foc_cc = 0
        End If

        If FECH_COMPRA.Focused = True Then
            comp_foc_cc1 += 1
            If comp_foc_cc1 > 20 Then focusado.Focus()
        Else
            comp_foc_cc1 = 0
        End If

        If FECH_VENDA.Focused = True Then
            vend_foc_cc1 += 1
            If vend_foc_cc1 > 20 Then focusado.Focus()
        Else
            vend_foc_cc1 = 0
        End If
        If Button2.Focused = True Then
            foc_cc1 += 1
            If foc_cc1 > 20 Then focusado.Focus()
        Else
            foc_cc1 = 0
        End If
        If Button3.Focused = True Then
            foc_cc2 += 1
            If foc_cc2 > 20 Then focusado.Focus()
        Else
            foc_cc2 = 0
        End If
        If Button1.Focused = True Then
            foc_cc3 += 1
            If foc_cc3 > 20 Then focusado.Focus()
        Else
            foc_cc3 = 0
        End If
        ' The profit-mode lists get a longer allowance of 300 ticks, leaving time to open and
        ' choose from the list.
        If Buscar_lucro_comp.Focused = True Then
            comp_foc_cc4 += 1
            If comp_foc_cc4 > 300 Then focusado.Focus()
        Else
            comp_foc_cc4 = 0
        End If
        If Buscar_lucro_vend.Focused = True Then
            comp_foc_cc5 += 1
            If comp_foc_cc5 > 300 Then focusado.Focus()
        Else
            comp_foc_cc5 = 0
        End If

        ' Settings boxes get longer limits still. Spread and speed allow 600 ticks, language 500,
        ' lots and stop loss 900, and the pair box 1200.
        If Spready_max.Focused = True Then
            conf_foc_cc1 += 1
            If conf_foc_cc1 > 600 Then focusado.Focus()
        Else
            conf_foc_cc1 = 0
        End If
        If linguagem.Focused = True Then
            conf_foc_cc2 += 1
            If conf_foc_cc2 > 500 Then focusado.Focus()
        Else
            conf_foc_cc2 = 0
        End If

        If lotss.Focused = True Then
            conf_foc_cc3 += 1
            If conf_foc_cc3 > 900 Then focusado.Focus()
        Else
            conf_foc_cc3 = 0
        End If
        If STOPLOSS.Focused = True Then
            conf_foc_cc4 += 1
            If conf_foc_cc4 > 900 Then focusado.Focus()
        Else
            conf_foc_cc4 = 0
        End If
        If MOEDA_CORRENT.Focused = True Then
            conf_foc_cc5 += 1
            If conf_foc_cc5 > 1200 Then focusado.Focus()
        Else
            conf_foc_cc5 = 0
        End If
        If velocit.Focused = True Then
            conf_foc_cc6 += 1
            If conf_foc_cc6 > 600 Then focusado.Focus()
        Else
            conf_foc_cc6 = 0
        End If

        ' Values 0 to 14 pick the panel color. Any other number leaves the colors unchanged, and
        ' non-numeric text raises an error.
        If cor_tela.Text = 0 Then
            p1a.BackColor = Color.DarkSlateGray
            p2a.BackColor = Color.DarkSlateGray
        End If
        If cor_tela.Text = 1 Then
            p1a.BackColor = Color.SlateGray
            p2a.BackColor = Color.SlateGray
        End If

        If cor_tela.Text = 2 Then
            p1a.BackColor = Color.SteelBlue
            p2a.BackColor = Color.SteelBlue
        End If

        If cor_tela.Text = 3 Then
            p1a.BackColor = Color.Black
            p2a.BackColor = Color.Black
        End If
        If cor_tela.Text = 4 Then
            p1a.BackColor = Color.Purple
            p2a.BackColor = Color.Purple
        End If
        If cor_tela.Text = 5 Then
            p1a.BackColor = Color.DarkViolet
            p2a.BackColor = Color.DarkViolet
        End If
        If cor_tela.Text = 6 Then
            p1a.BackColor = Color.CadetBlue
            p2a.BackColor = Color.CadetBlue
        End If
        If cor_tela.Text = 7 Then
            p1a.BackColor = Color.DarkCyan
            p2a.BackColor = Color.DarkCyan
        End If
        If cor_tela.Text = 8 Then
            p1a.BackColor = Color.SaddleBrown
            p2a.BackColor = Color.SaddleBrown
        End If
        If cor_tela.Text = 9 Then
            p1a.BackColor = Color.Maroon
            p2a.BackColor = Color.Maroon
        End If
        If cor_tela.Text = 10 Then
            p1a.BackColor = Color.DimGray
            p2a.BackColor = Color.DimGray
        End If
        If cor_tela.Text = 11 Then
            p1a.BackColor = Color.White
            p2a.BackColor = Color.White
        End If
        If cor_tela.Text = 12 Then
            p1a.BackColor = Color.Transparent
            p2a.BackColor = Color.Transparent
        End If
        If cor_tela.Text = 13 Then
            p1a.BackColor = Color.DarkBlue
            p2a.BackColor = Color.DarkBlue
        End If
        If cor_tela.Text = 14 Then
            p1a.BackColor = Color.Indigo
            p2a.BackColor = Color.Indigo
        End If


        ' After a language change the relabelling runs on two ticks in a row and then stops.
        ' Example: tr = trtr = "INGLES" and linguagem becomes "PORTUGUÊS". Tick 1: tr is set, trtr
        ' is not. Tick 2: trtr differs, tr now matches, so trtr is set too. Tick 3: both match and
        ' this block is skipped.
        If linguagem.Text <> linguagem_tr.Text Or linguagem.Text <> linguagem_trtr.Text Then

            If linguagem_tr.Text = linguagem.Text Then linguagem_trtr.Text = linguagem.Text
            linguagem_tr.Text = linguagem.Text


            ' Only the exact values "INGLES" and "PORTUGUÊS", in any case, relabel the form. Any
            ' other text leaves every caption as it was.
            If UCase(linguagem.Text) = "INGLES" Then


                Button1.Text = "E X I T"
                Button2.Text = "TRADING"
                Button3.Text = "SETTINGS"
                GroupBox1.Text = "Address of the MT4 / FILES:"
                GroupBox2.Text = "Language:"
                ' RSK_REC is read as it stands at relabelling time. Later ratio changes refresh
                ' this caption through the RSK_REC_TYU check near the end of the tick.
                GroupBox3.Text = "Calculation of risk for reward: " & "(1 to " & RSK_REC.Text & ")"
                GroupBox4.Text = "Stop Loss:"
                GroupBox5.Text = "Lots:"
                GroupBox6.Text = "Risk:"
                GroupBox7.Text = "Spread:"
                GroupBox8.Text = "Total will Risking:"
                GroupBox9.Text = "Total will Profiting:"
                GroupBox10.Text = "BUY:"
                GroupBox11.Text = "SELL:"
                BT_COMPRAR.Text = "B U Y"
                BT_VENDER.Text = "S E L L"
                COREZ.Text = "Screen Color"
                FECH_COMPRA.Text = "CLOSE TO BUY"
                FECH_VENDA.Text = "CLOSE TO SELL"
                GroupBox13.Text = "PURCHASED:"
                GroupBox12.Text = "SOLD:"
                OK_SERV.Text = "OK!"
                MD_teste.Text = "Test Mode!"
                ' Every "$ 0" check in this form is built from TEXT_EMABE. Changing this caption,
                ' including its trailing space, changes which status text counts as no open
                ' position.
                TEXT_EMABE.Text = "Opened "
                ' LER_EA_STS1 and LER_EA_STS1a put this prefix in front of the buy and sell prices
                ' they read, so the price labels follow the language too.
                TEXT_mda.Text = "Currency Now: "
                GroupBox14.Text = "Screen:"
                GroupBox15.Text = "System Delay:"
                GroupBox19.Text = "Auto select currency: "
                acompanahr_simb.Text = "Follow graphic content:"

                ' The list is rebuilt in English. The mappings that follow carry a Portuguese
                ' selection over to the English entry at the same place in the list.
                Buscar_lucro_comp.Items.Clear()
                Buscar_lucro_comp.Items.Add("Fixed Positions")
                Buscar_lucro_comp.Items.Add("Search Profit")
                Buscar_lucro_comp.Items.Add("Button up Stop +10")
                Buscar_lucro_comp.Items.Add("Button up Stop +20")
                Buscar_lucro_comp.Items.Add("Button up Stop +30")
                Buscar_lucro_comp.Items.Add("Button up Stop +40")
                Buscar_lucro_comp.Items.Add("Button up Stop +50")
                Buscar_lucro_comp.Items.Add("Button up Stop +60")
                Buscar_lucro_comp.Items.Add("Button up Stop +70")
                Buscar_lucro_comp.Items.Add("Button up Stop +80")
                Buscar_lucro_comp.Items.Add("Button up Stop +90")
                Buscar_lucro_comp.Items.Add("Button up Stop +100")

                ' The fixed and profit entries are matched in any case. The stop-step entries
                ' below are matched with exact case only.
                If UCase(Buscar_lucro_comp.Text) = UCase("Posições Fixas") Then Buscar_lucro_comp.Text = "Fixed Positions"
                If UCase(Buscar_lucro_comp.Text) = UCase("Buscar Lucro") Then Buscar_lucro_comp.Text = "Search Profit"
                ' A blank selection falls back to fixed positions.
                If Buscar_lucro_comp.Text = "" Then Buscar_lucro_comp.Text = "Fixed Positions"

                Buscar_lucro_vend.Items.Clear()
                Buscar_lucro_vend.Items.Add("Fixed Positions")
                Buscar_lucro_vend.Items.Add("Search Profit")
                Buscar_lucro_vend.Items.Add("Button down Stop -10")
                Buscar_lucro_vend.Items.Add("Button down Stop -20")
                Buscar_lucro_vend.Items.Add("Button down Stop -30")
                Buscar_lucro_vend.Items.Add("Button down Stop -40")
                Buscar_lucro_vend.Items.Add("Button down Stop -50")
                Buscar_lucro_vend.Items.Add("Button down Stop -60")
                Buscar_lucro_vend.Items.Add("Button down Stop -70")
                Buscar_lucro_vend.Items.Add("Button down Stop -80")
                Buscar_lucro_vend.Items.Add("Button down Stop -90")
                Buscar_lucro_vend.Items.Add("Button down Stop -100")
                '--atualizar ponteiros------------------
                If Buscar_lucro_comp.Text = "Botão subir Stop +10" Then Buscar_lucro_comp.Text = "Button up Stop +10"
                If Buscar_lucro_comp.Text = "Botão subir Stop +20" Then Buscar_lucro_comp.Text = "Button up Stop +20"
                If Buscar_lucro_comp.Text = "Botão subir Stop +30" Then Buscar_lucro_comp.Text = "Button up Stop +30"
                If Buscar_lucro_comp.Text = "Botão subir Stop +40" Then Buscar_lucro_comp.Text = "Button up Stop +40"
                If Buscar_lucro_comp.Text = "Botão subir Stop +50" Then Buscar_lucro_comp.Text = "Button up Stop +50"
                If Buscar_lucro_comp.Text = "Botão subir Stop +60" Then Buscar_lucro_comp.Text = "Button up Stop +60"
                If Buscar_lucro_comp.Text = "Botão subir Stop +70" Then Buscar_lucro_comp.Text = "Button up Stop +70"
                If Buscar_lucro_comp.Text = "Botão subir Stop +80" Then Buscar_lucro_comp.Text = "Button up Stop +80"
                If Buscar_lucro_comp.Text = "Botão subir Stop +90" Then Buscar_lucro_comp.Text = "Button up Stop +90"
                If Buscar_lucro_comp.Text = "Botão subir Stop +100" Then Buscar_lucro_comp.Text = "Button up Stop +100"

                If Buscar_lucro_vend.Text = "Botão descer Stop -10" Then Buscar_lucro_vend.Text = "Button down Stop -10"
                If Buscar_lucro_vend.Text = "Botão descer Stop -20" Then Buscar_lucro_vend.Text = "Button down Stop -20"
                If Buscar_lucro_vend.Text = "Botão descer Stop -30" Then Buscar_lucro_vend.Text = "Button down Stop -30"
                If Buscar_lucro_vend.Text = "Botão descer Stop -40" Then Buscar_lucro_vend.Text = "Button down Stop -40"
                If Buscar_lucro_vend.Text = "Botão descer Stop -50" Then Buscar_lucro_vend.Text = "Button down Stop -50"
                If Buscar_lucro_vend.Text = "Botão descer Stop -60" Then Buscar_lucro_vend.Text = "Button down Stop -60"
                If Buscar_lucro_vend.Text = "Botão descer Stop -70" Then Buscar_lucro_vend.Text = "Button down Stop -70"
                If Buscar_lucro_vend.Text = "Botão descer Stop -80" Then Buscar_lucro_vend.Text = "Button down Stop -80"
                If Buscar_lucro_vend.Text = "Botão descer Stop -90" Then Buscar_lucro_vend.Text = "Button down Stop -90"
                If Buscar_lucro_vend.Text = "Botão descer Stop -100" Then Buscar_lucro_vend.Text = "Button down Stop -100"


                If UCase(Buscar_lucro_vend.Text) = UCase("Posições Fixas") Then Buscar_lucro_vend.Text = "Fixed Positions"
                If UCase(Buscar_lucro_vend.Text) = UCase("Buscar Lucro") Then Buscar_lucro_vend.Text = "Search Profit"
                If Buscar_lucro_vend.Text = "" Then Buscar_lucro_vend.Text = "Fixed Positions"
                GroupBox17.Text = "Maximum spread by Lot:"

                ' The items are cleared before the text check and added back after it. The reset
                ' to 1 to 3 therefore depends only on the current text, not on the old list.
                If Risco_Recomp.Items.Count > 0 Then Risco_Recomp.Items.Clear()

                GroupBox18.Text = "Risk for Reward"

                ' Only the six English entries are kept, in any case. A Portuguese entry left over
                ' from before is not in this list, so switching to English resets the choice to 1
                ' to 3.
                If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 1") Then

                    If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 2") Then

                        If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 3") Then

                            If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 4") Then

                                If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 5") Then

                                    If UCase(Risco_Recomp.Text) <> UCase("Risking 1 to Gain 6") Then

                                        Risco_Recomp.Text = "Risking 1 to Gain 3"

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

                ' Both languages add the six entries in the same order, so position n in either
                ' list is the ratio 1 to n+1.
                Risco_Recomp.Items.Add("Risking 1 to Gain 1")
                Risco_Recomp.Items.Add("Risking 1 to Gain 2")
                Risco_Recomp.Items.Add("Risking 1 to Gain 3")
                Risco_Recomp.Items.Add("Risking 1 to Gain 4")
                Risco_Recomp.Items.Add("Risking 1 to Gain 5")
                Risco_Recomp.Items.Add("Risking 1 to Gain 6")


                SOBRE_SIS.Text = "About ?..."
                GroupBox16.Text = " CLONE operations in other slaves metatraders: "
                Label4.Text = "Addresses of slaves:"
                ativ_cloner.Text = "Turn! - Cloning."
                Label8.Text = "Link:"
                Test_clonet.Text = "Test address?"
                clonet_add.Text = "add"
                clonet_remov.Text = "Remove"


                ' TEXT_EMABE ends with a space, so TEXT_EMABE + "$ 0" is exactly "Opened $ 0".
                ' That exact text is what the later checks treat as no open position on a side.
                COMP_STS.Text = "Opened $ 0"
                VEND_STS.Text = "Opened $ 0"

            End If

            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                Button1.Text = "S A I R"
                Button2.Text = "NEGOCIAÇÃO"
                Button3.Text = "CONFIGURAR"
                GroupBox1.Text = "Endereço do MT4/FILES:"
                GroupBox2.Text = "Idioma:"
                GroupBox3.Text = "Cálculo de risco por recompensa: " & " (1 para " & RSK_REC.Text & ")"
                GroupBox4.Text = "Parar Prejuízo:"
                GroupBox5.Text = "Lots:"
                GroupBox6.Text = "Risco:"
                GroupBox7.Text = "Spread:"
                GroupBox8.Text = "Total á Arriscar:"
                GroupBox9.Text = "Total á Lucrar:"
                GroupBox10.Text = "COMPRAR:"
                GroupBox11.Text = "VENDER:"
                BT_COMPRAR.Text = "C O M P R A R"
                BT_VENDER.Text = "V E N D E R"
                COREZ.Text = "Cor da Tela"
                FECH_COMPRA.Text = "FECHAR A COMPRA"
                FECH_VENDA.Text = "FECHAR A VENDA"
                GroupBox13.Text = "COMPRADO:"
                GroupBox12.Text = "VENDIDO:"
                OK_SERV.Text = "OK!"
                MD_teste.Text = "Modo Teste!"
                TEXT_EMABE.Text = "Aberto "
                TEXT_mda.Text = "Moeda Agora: "
                GroupBox14.Text = "Tela:"
                acompanahr_simb.Text = "Acompanhar gráfico do índice:"
                GroupBox15.Text = "Atraso no Sistema:"

                Buscar_lucro_comp.Items.Clear()
                Buscar_lucro_comp.Items.Add("Posições Fixas")
                Buscar_lucro_comp.Items.Add("Buscar Lucro")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +10")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +20")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +30")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +40")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +50")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +60")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +70")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +80")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +90")
                Buscar_lucro_comp.Items.Add("Botão subir Stop +100")

                ' Unlike the English branch, the buy side's fixed and profit entries are
                ' translated here with exact case. The sell side's equivalents further down ignore
                ' case.
                If Buscar_lucro_comp.Text = "Fixed Positions" Then Buscar_lucro_comp.Text = "Posições Fixas"
                If Buscar_lucro_comp.Text = "Search Profit" Then Buscar_lucro_comp.Text = "Buscar Lucro"
                If Buscar_lucro_comp.Text = "" Then Buscar_lucro_comp.Text = "Posições Fixas"

                Buscar_lucro_vend.Items.Clear()
                Buscar_lucro_vend.Items.Add("Posições Fixas")
                Buscar_lucro_vend.Items.Add("Buscar Lucro")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -10")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -20")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -30")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -40")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -50")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -60")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -70")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -80")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -90")
                Buscar_lucro_vend.Items.Add("Botão descer Stop -100")

                '---------------Anglês-----> português--------------
                If Buscar_lucro_comp.Text = "Button up Stop +10" Then Buscar_lucro_comp.Text = "Botão subir Stop +10"
                If Buscar_lucro_comp.Text = "Button up Stop +20" Then Buscar_lucro_comp.Text = "Botão subir Stop +20"
                If Buscar_lucro_comp.Text = "Button up Stop +30" Then Buscar_lucro_comp.Text = "Botão subir Stop +30"
                If Buscar_lucro_comp.Text = "Button up Stop +40" Then Buscar_lucro_comp.Text = "Botão subir Stop +40"
                If Buscar_lucro_comp.Text = "Button up Stop +50" Then Buscar_lucro_comp.Text = "Botão subir Stop +50"
                If Buscar_lucro_comp.Text = "Button up Stop +60" Then Buscar_lucro_comp.Text = "Botão subir Stop +60"
                If Buscar_lucro_comp.Text = "Button up Stop +70" Then Buscar_lucro_comp.Text = "Botão subir Stop +70"
                If Buscar_lucro_comp.Text = "Button up Stop +80" Then Buscar_lucro_comp.Text = "Botão subir Stop +80"
                If Buscar_lucro_comp.Text = "Button up Stop +90" Then Buscar_lucro_comp.Text = "Botão subir Stop +90"
                If Buscar_lucro_comp.Text = "Button up Stop +100" Then Buscar_lucro_comp.Text = "Botão subir Stop +100"

                If Buscar_lucro_vend.Text = "Button down Stop -10" Then Buscar_lucro_vend.Text = "Botão descer Stop -10"
                If Buscar_lucro_vend.Text = "Button down Stop -20" Then Buscar_lucro_vend.Text = "Botão descer Stop -20"
                If Buscar_lucro_vend.Text = "Button down Stop -30" Then Buscar_lucro_vend.Text = "Botão descer Stop -30"
                If Buscar_lucro_vend.Text = "Button down Stop -40" Then Buscar_lucro_vend.Text = "Botão descer Stop -40"
                If Buscar_lucro_vend.Text = "Button down Stop -50" Then Buscar_lucro_vend.Text = "Botão descer Stop -50"
                If Buscar_lucro_vend.Text = "Button down Stop -60" Then Buscar_lucro_vend.Text = "Botão descer Stop -60"
                If Buscar_lucro_vend.Text = "Button down Stop -70" Then Buscar_lucro_vend.Text = "Botão descer Stop -70"
                If Buscar_lucro_vend.Text = "Button down Stop -80" Then Buscar_lucro_vend.Text = "Botão descer Stop -80"
                If Buscar_lucro_vend.Text = "Button down Stop -90" Then Buscar_lucro_vend.Text = "Botão descer Stop -90"
                If Buscar_lucro_vend.Text = "Button down Stop -100" Then Buscar_lucro_vend.Text = "Botão descer Stop -100"

                GroupBox19.Text = "Auto selecionar moeda: "


                If UCase(Buscar_lucro_vend.Text) = UCase("Fixed Positions") Then Buscar_lucro_vend.Text = "Posições Fixas"
                If UCase(Buscar_lucro_vend.Text) = UCase("Search Profit") Then Buscar_lucro_vend.Text = "Buscar Lucro"
                If Buscar_lucro_vend.Text = "" Then Buscar_lucro_vend.Text = "Posições Fixas"
                GroupBox17.Text = "Spread  Máximo por LOT:"


                If Risco_Recomp.Items.Count > 0 Then Risco_Recomp.Items.Clear()

                GroupBox18.Text = "Risco por Pecompensa:"

                ' Same rule in Portuguese: an English entry left over from before resets the
                ' choice to 1 to 3.
                If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 1") Then

                    If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 2") Then

                        If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 3") Then

                            If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 4") Then

                                If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 5") Then

                                    If UCase(Risco_Recomp.Text) <> UCase("Arriscar 1 para ganhar 6") Then

                                        ' After this reset, the passo_ciclo 4 block maps the text
                                        ' to RSK_REC 3.
                                        Risco_Recomp.Text = "Arriscar 1 para ganhar 3"

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 1")
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 2")
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 3")
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 4")
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 5")
                Risco_Recomp.Items.Add("Arriscar 1 para ganhar 6")


                SOBRE_SIS.Text = "Sobre ?..."
                GroupBox16.Text = " CLONAR Operações em outros metatraders escravos: "
                Label4.Text = "Endereços dos escravos:"
                ativ_cloner.Text = "Ativar! - Clonagem."
                Label8.Text = "Link:"
                Test_clonet.Text = "Testar endereço?"
                clonet_add.Text = "Adicionar"
                clonet_remov.Text = "Remover"

                ' Here TEXT_EMABE + "$ 0" gives "Aberto $ 0", the no-position text the later
                ' checks look for in Portuguese.
                COMP_STS.Text = "Aberto $ 0"
                VEND_STS.Text = "Aberto $ 0"

            End If

        End If


        ' Each setting is compared with its *_TR shadow copy. If any one differs, all shadows but
        ' the pair's are refreshed and SALVAR_TUDO runs once, not once per changed field; the pair's
        ' shadow is left to the pair reset further down. Booleans and the slider value are stored
        ' in the shadows as text.
        If STOPLOSS.Text <> STOPLOSS_TR.Text Or lotss_TR.Text <> lotss.Text Or MT4_ENDE_TR.Text <> MT4_ENDE.Text Or _
        linguagem_TRR.Text <> linguagem.Text Or cor_tela_TRR.Text <> cor_tela.Text Or MD_teste_TR.Text <> MD_teste.Checked _
        Or velocidade_loads.Text <> velocit.Value Or Spready_max_TR.Text <> Spready_max.Text Or MOEDA_CORRENT_TR.Text <> _
        MOEDA_CORRENT.Text Or auto_index_moed_tr.Text <> auto_index_moed.Text Or UCase(acompanahr_simb_tr.Text) <> _
        UCase(acompanahr_simb.Checked) Then

            STOPLOSS_TR.Text = STOPLOSS.Text
            lotss_TR.Text = lotss.Text
            MT4_ENDE_TR.Text = MT4_ENDE.Text
            linguagem_TRR.Text = linguagem.Text
            cor_tela_TRR.Text = cor_tela.Text
            MD_teste_TR.Text = MD_teste.Checked
            ' velocidade_loads serves both as this shadow and as the divisor for the reader steps.
            ' It is also refreshed from velocit on every tick below, so here it only differs when
            ' the slider has moved since the previous tick.
            velocidade_loads.Text = velocit.Value
            Spready_max_TR.Text = Spready_max.Text
            auto_index_moed_tr.Text = auto_index_moed.Text
            ' The checkbox state is stored as "True" or "False". The change test upper-cases both
            ' sides, so case differences in the stored text never count as a change.
            acompanahr_simb_tr.Text = acompanahr_simb.Checked

            ' SALVAR_TUDO runs once for any number of changed fields, because all shadows are
            ' refreshed before it is called.
            SALVAR_TUDO()

        End If

        ' The risk-to-reward choice has its own shadow and is saved by SALVAR_TUDO2, separate from
        ' the other settings.
        If Risco_Recomp_tr.Text <> Risco_Recomp.Text Then
            Risco_Recomp_tr.Text = Risco_Recomp.Text
            SALVAR_TUDO2()
        End If

        ' Once per 11-tick passo_ciclo cycle, the terminal folder is looked up with and without a
        ' trailing backslash. Example: "C:\T" finds "C:\T\terminal.exe" on the second try, so
        ' LOCAL_SERV becomes "C:\T\MQL4\Files\", or "C:\T\tester\files\" in test mode.
        If passo_ciclo = 2 Then
            ' acc_SERV_OK is cleared before each lookup and set to 1 only on success. A terminal
            ' that disappears is noticed within one 11-tick cycle.
            acc_SERV_OK.Text = 0

            ' With an empty address, this looks for terminal.exe in the current directory.
            If File.Exists(MT4_ENDE.Text & "terminal.exe") Then
                LOCAL_SERV.Text = MT4_ENDE.Text
                ' Test mode reads and writes the tester files folder instead of the live one.
                ' Every file path built from LOCAL_SERV therefore switches folder with the
                ' test-mode box.
                If MD_teste.Checked = True Then LOCAL_SERV.Text = LOCAL_SERV.Text & "tester\files\"
                If MD_teste.Checked = False Then LOCAL_SERV.Text = LOCAL_SERV.Text & "MQL4\Files\"
                acc_SERV_OK.Text = 1
            Else

                If File.Exists(MT4_ENDE.Text & "\terminal.exe") Then
                    LOCAL_SERV.Text = MT4_ENDE.Text & "\"
                    If MD_teste.Checked = True Then LOCAL_SERV.Text = LOCAL_SERV.Text & "tester\files\"
                    If MD_teste.Checked = False Then LOCAL_SERV.Text = LOCAL_SERV.Text & "MQL4\Files\"
                    acc_SERV_OK.Text = 1
                Else


                End If

            End If
50:
        End If


        ' acc_SERV_OK keeps the last lookup result between checks. LOCAL_SERV is blanked whenever
        ' the terminal was not found, so the file checks below then look in the current directory.
        If acc_SERV_OK.Text = 0 Then LOCAL_SERV.Text = ""


        ' OK_SERV is visible exactly while the last lookup found the terminal.
        If acc_SERV_OK.Text = 1 Then OK_SERV.Visible = True Else OK_SERV.Visible = False


        ' calk_01 rebuilds vl_risk and riscol from the stop loss and lots. The four calculation
        ' routines run on every tick, in this fixed order, before the buttons are adjusted.
        calk_01()
        calk_02()
        calk_03()
        calk_04()

        ' LER_EA_STS4 works from COMP_STS, VEND_STS, cc_cont and vv_cont as last written by
        ' LER_EA_STS3. That reader runs only at ciclop step 2, so the button decisions can use
        ' readings up to one full reader round old.
        LER_EA_STS4()

        If acompanahr_simb.Checked = True Then

            ' Called only while following. indexar_symbol's own counter advances only on these
            ' calls, so it scans on one followed tick in thirty.
            indexar_symbol()

        End If

        ' The divisor is refreshed from the slider on every tick, before it is compared with
        ' ciclop_max.
        velocidade_loads.Text = velocit.Value

        ciclop_max += 1

        ' ciclop advances one step every velocidade_loads ticks and runs one reader at steps 1, 2,
        ' 4, 6, 8 and 9. Example: a speed of 3 gives a step every 3 ticks and a full round of 10
        ' steps in 30 ticks. A speed of 0 gives a step on every tick.
        If ciclop_max >= (velocidade_loads.Text) Then

            ciclop_max = 0


            ciclop += 1

            If ciclop = 1 Then

                ' Step 1 of each reader round calls PROTETOR.
                PROTETOR()

            End If
            If ciclop = 2 Then
                ' Steps 3, 5 and 7 run no reader, so each round has three idle steps between the
                ' file reads.
                LER_EA_STS3()
            End If
            If ciclop = 4 Then
                LER_EA_STS1()
            End If
            If ciclop = 6 Then
                LER_EA_STS2()
            End If
            If ciclop = 8 Then
                LER_EA_STS1a()
            End If
            If ciclop = 9 Then
                ' GRAVA_autoPOSI_ writes the profit-mode files only when a choice has changed. A
                ' new choice reaches the files at most one reader round after it is made.
                GRAVA_autoPOSI_()
            End If

            If ciclop >= 10 Then
                ' Step 10 ends the round and lights sts_centr_sis green. The status-light code
                ' further down turns it back to blue after 11 ticks, so each finished round shows
                ' as a green flash.
                ciclop = 0
                sts_centr_sis.BackColor = Color.ForestGreen
            End If

        End If
        ' RSK_REC is worked out from the ratio text in either language, trimmed and in any case.
        ' Text matching none of the twelve entries is reset to 1 to 3 in the current language and
        ' RSK_REC to 3. With a language other than the two known ones, the text stays and RSK_REC
        ' is still 3.
        If passo_ciclo = 4 Then

            ' RSK_REC is written as a number and stored as its text, "1" to "6". The same ratio
            ' gives the same value in either language.
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 1"))) Then RSK_REC.Text = 1
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 2"))) Then RSK_REC.Text = 2
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 3"))) Then RSK_REC.Text = 3
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 4"))) Then RSK_REC.Text = 4
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 5"))) Then RSK_REC.Text = 5
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Arriscar 1 para ganhar 6"))) Then RSK_REC.Text = 6

            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 1"))) Then RSK_REC.Text = 1
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 2"))) Then RSK_REC.Text = 2
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 3"))) Then RSK_REC.Text = 3
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 4"))) Then RSK_REC.Text = 4
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 5"))) Then RSK_REC.Text = 5
            If LTrim(RTrim(UCase(Risco_Recomp.Text))) = LTrim(RTrim(UCase("Risking 1 to Gain 6"))) Then RSK_REC.Text = 6

            If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 1"))) Then

                If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 2"))) Then

                    If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 3"))) Then

                        If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 4"))) Then

                            If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 5"))) Then

                                If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Arriscar 1 para ganhar 6"))) Then

                                    If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 1"))) Then

                                        If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 2"))) Then

                                            If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 3"))) Then

                                                If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 4"))) Then

                                                    If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 5"))) Then

                                                        If LTrim(RTrim(UCase(Risco_Recomp.Text))) <> LTrim(RTrim(UCase("Risking 1 to Gain 6"))) Then

                                                            If UCase(linguagem.Text) = "INGLES" Then Risco_Recomp.Text = "Risking 1 to Gain 3"

                                                            If UCase(linguagem.Text) = "PORTUGUÊS" Then Risco_Recomp.Text = "Arriscar 1 para ganhar 3"

                                                            RSK_REC.Text = 3


                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If
        ' inicializado_agora only counts while above 1, so this countdown starts only after the
        ' pair-change block sets it to 3. For example, if it is set to 3 on tick T, it reaches 21
        ' on tick T+18, is cleared, and the check below runs once.
        If inicializado_agora > 1 Then

            inicializado_agora += 1

            If inicializado_agora > 20 Then
                inicializado_agora = 0

                ' A side counts as flat when its status is "0", empty, or exactly the no-position
                ' text. remover_reentrada is called only when both sides are flat.
                If VEND_STS.Text = "0" Or VEND_STS.Text = "" Or _
                VEND_STS.Text = TEXT_EMABE.Text + "$ 0" Then

                    If COMP_STS.Text = "0" Or COMP_STS.Text = "" Or _
                COMP_STS.Text = TEXT_EMABE.Text + "$ 0" Then


                        remover_reentrada()

                    End If

                End If

            End If

        End If
        ' A side whose close button is disabled has no position to manage, so its profit mode goes
        ' back to fixed positions.
        If passo_ciclo = 3 Then
            If FECH_COMPRA.Enabled = False Then

                If UCase(linguagem.Text) = "PORTUGUÊS" Then Buscar_lucro_comp.Text = "Posições Fixas"
                If UCase(linguagem.Text) = "INGLES" Then Buscar_lucro_comp.Text = "Fixed Positions"

            End If

            If FECH_VENDA.Enabled = False Then

                If UCase(linguagem.Text) = "PORTUGUÊS" Then Buscar_lucro_vend.Text = "Posições Fixas"
                If UCase(linguagem.Text) = "INGLES" Then Buscar_lucro_vend.Text = "Fixed Positions"

            End If

        End If

        ' A maximum spread below spredy_ja turns both trade buttons pink as a warning. Otherwise
        ' they take COREZ's color.
        If Spready_max.Text >= spredy_ja Then
            BT_COMPRAR.BackColor = COREZ.BackColor
            BT_VENDER.BackColor = COREZ.BackColor
            Painel_spredy.BackColor = Color.Transparent
        End If
        If Spready_max.Text < spredy_ja Then
            BT_COMPRAR.BackColor = Color.Pink
            BT_VENDER.BackColor = Color.Pink
            Painel_spredy.BackColor = Color.RosyBrown
        End If

        ' A pair change clears every per-pair counter and value. Resetting ciclop restarts the
        ' reader round at step 1 and the focus counters start again. The settings are then
        ' reloaded and saved, and the delayed remover_reentrada check is armed.
        If MOEDA_CORRENT.Text <> MOEDA_CORRENT_TR.Text Then
            MOEDA_CORRENT_TR.Text = MOEDA_CORRENT.Text

            Spreads_reajust = 0
            spredy_ja = ""
            spready = 0
            riscol = 0
            ciclop = 0
            ciclop_max = 0
            comp_foc_cc = 0
            vend_foc_cc = 0
            comp_foc_cc1 = 0
            vend_foc_cc1 = 0
            foc_cc1 = 0
            foc_cc2 = 0
            foc_cc3 = 0
            comp_foc_cc4 = 0
            comp_foc_cc5 = 0
            conf_foc_cc1 = 0
            conf_foc_cc2 = 0
            conf_foc_cc3 = 0
            conf_foc_cc4 = 0
            conf_foc_cc5 = 0
            conf_foc_cc6 = 0
            inicializado_agora = 0
            spready = 0
            spread_ag.Text = 0

            CARGA_INI_A()
            AJUSTAR_TUDO()


            Ler_tudo()
            SALVAR_TUDO()
            ' The value 3 is above 1, so the countdown further up starts on the next tick.
            inicializado_agora = 3
            spredyx.Text = "0"
            spready = 0
            ' Setting "$ 0" makes calk_01 recompute vl_risk on the next tick even if the risk
            ' value has not changed, because calk_01 also reruns whenever the label shows "$ 0".
            vl_risk.Text = "$ " & 0

        End If

        ' A red or green cloning light returns to the panel color after more than 20 ticks.
        If LED_STS_LAN_CLONER.BackColor = Color.Red Or LED_STS_LAN_CLONER.BackColor = Color.Green Then
            CONT_LED_RESST += 1
            If CONT_LED_RESST > 20 Then
                CONT_LED_RESST = 0
                LED_STS_LAN_CLONER.BackColor = p2a.BackColor
            End If
        End If

        ' The secondary-terminal timer runs 500 ms slower per speed step, from 500 ms at 0 to 2500
        ' ms at 4 and above. Negative values leave the interval unchanged.
        If velocit.Value = 0 Then LER_REDE_SCRAVA.Interval = 500
        If velocit.Value = 1 Then LER_REDE_SCRAVA.Interval = 1000
        If velocit.Value = 2 Then LER_REDE_SCRAVA.Interval = 1500
        If velocit.Value = 3 Then LER_REDE_SCRAVA.Interval = 2000
        If velocit.Value >= 4 Then LER_REDE_SCRAVA.Interval = 2500
        ' The countdown runs only while MUAIK is positive and key_chv is disabled. Starting from
        ' 1, MUAIK passes 500 after 500 ticks; key_chv is then enabled and MUAIK goes back to 0,
        ' which stops the count.
        If MUAIK > 0 Then
            If key_chv.Enabled = False Then
                MUAIK += 1
                If MUAIK > 500 Then
                    MUAIK = 0
                    key_chv.Enabled = True
                End If
            End If
        End If

        ' codigo_moeda is recomputed only when the pair changes, tracked through MOEDA_CORRENT_GH.
        ' Pairs not listed get "??".
        If passo_ciclo = 4 Then
            If MOEDA_CORRENT.Text <> MOEDA_CORRENT_GH.Text Then
                MOEDA_CORRENT_GH.Text = MOEDA_CORRENT.Text
                ' "??" is set first, so any pair not listed below keeps it.
                codigo_moeda = "??"

                If MOEDA_CORRENT.Text = "EURUSD" Then codigo_moeda = "1"
                If MOEDA_CORRENT.Text = "GBPUSD" Then codigo_moeda = "2"
                If MOEDA_CORRENT.Text = "USDCAD" Then codigo_moeda = "3"
                If MOEDA_CORRENT.Text = "GBPJPY" Then codigo_moeda = "4"
                If MOEDA_CORRENT.Text = "USDJPY" Then codigo_moeda = "5"
                If MOEDA_CORRENT.Text = "EURAUD" Then codigo_moeda = "6"
                If MOEDA_CORRENT.Text = "GBPCAD" Then codigo_moeda = "7"
                If MOEDA_CORRENT.Text = "AUDCAD" Then codigo_moeda = "8"
                If MOEDA_CORRENT.Text = "AUDCHF" Then codigo_moeda = "9"
                If MOEDA_CORRENT.Text = "AUDJPY" Then codigo_moeda = "11"
                If MOEDA_CORRENT.Text = "AUDNZD" Then codigo_moeda = "12"
                If MOEDA_CORRENT.Text = "AUDUSD" Then codigo_moeda = "13"
                If MOEDA_CORRENT.Text = "CADCHF" Then codigo_moeda = "14"
                If MOEDA_CORRENT.Text = "CADJPY" Then codigo_moeda = "15"
                If MOEDA_CORRENT.Text = "CHFJPY" Then codigo_moeda = "16"
                If MOEDA_CORRENT.Text = "EURCAD" Then codigo_moeda = "17"
                If MOEDA_CORRENT.Text = "EURCHF" Then codigo_moeda = "18"
                If MOEDA_CORRENT.Text = "EURGBP" Then codigo_moeda = "19"
                If MOEDA_CORRENT.Text = "EURJPY" Then codigo_moeda = "20"
                If MOEDA_CORRENT.Text = "EURNZD" Then codigo_moeda = "21"
                If MOEDA_CORRENT.Text = "GBPAUD" Then codigo_moeda = "22"
                If MOEDA_CORRENT.Text = "GBPCHF" Then codigo_moeda = "23"
                If MOEDA_CORRENT.Text = "GBPNZD" Then codigo_moeda = "24"
                If MOEDA_CORRENT.Text = "NZDAUD" Then codigo_moeda = "25"
                If MOEDA_CORRENT.Text = "NZDCAD" Then codigo_moeda = "26"
                If MOEDA_CORRENT.Text = "NZDCHF" Then codigo_moeda = "27"
                If MOEDA_CORRENT.Text = "NZDGBP" Then codigo_moeda = "28"
                If MOEDA_CORRENT.Text = "NZDJPY" Then codigo_moeda = "29"
                If MOEDA_CORRENT.Text = "NZDUSD" Then codigo_moeda = "30"
                If MOEDA_CORRENT.Text = "USDAUD" Then codigo_moeda = "31"
                If MOEDA_CORRENT.Text = "USDCHF" Then codigo_moeda = "32"
                If MOEDA_CORRENT.Text = "USDNZD" Then codigo_moeda = "33"


            End If
        End If

        ' A pair missing from this list, compared with exact case, is reset to EURUSD. This list
        ' has to stay in step with the pair list above.
        If passo_ciclo = 5 Then

            If MOEDA_CORRENT.Text <> "EURUSD" Then

                If MOEDA_CORRENT.Text <> "GBPUSD" Then

                    If MOEDA_CORRENT.Text <> "USDCAD" Then

                        If MOEDA_CORRENT.Text <> "GBPJPY" Then

                            If MOEDA_CORRENT.Text <> "USDJPY" Then

                                If MOEDA_CORRENT.Text <> "EURAUD" Then

                                    If MOEDA_CORRENT.Text <> "GBPCAD" Then

                                        If MOEDA_CORRENT.Text <> "AUDCAD" Then

                                            If MOEDA_CORRENT.Text <> "AUDCHF" Then

                                                If MOEDA_CORRENT.Text <> "AUDJPY" Then

                                                    If MOEDA_CORRENT.Text <> "AUDNZD" Then

                                                        If MOEDA_CORRENT.Text <> "AUDUSD" Then

                                                            If MOEDA_CORRENT.Text <> "CADCHF" Then

                                                                If MOEDA_CORRENT.Text <> "CADJPY" Then

                                                                    If MOEDA_CORRENT.Text <> "CHFJPY" Then

                                                                        If MOEDA_CORRENT.Text <> "EURCAD" Then

                                                                            If MOEDA_CORRENT.Text <> "EURCHF" Then

                                                                                If MOEDA_CORRENT.Text <> "EURGBP" Then

                                                                                    If MOEDA_CORRENT.Text <> "EURJPY" Then

                                                                                        If MOEDA_CORRENT.Text <> "EURNZD" Then

                                                                                            If MOEDA_CORRENT.Text <> "GBPAUD" Then

                                                                                                If MOEDA_CORRENT.Text <> "GBPCHF" Then

                                                                                                    If MOEDA_CORRENT.Text <> "GBPNZD" Then

                                                                                                        If MOEDA_CORRENT.Text <> "NZDAUD" Then

                                                                                                            If MOEDA_CORRENT.Text <> "NZDCAD" Then

                                                                                                                If MOEDA_CORRENT.Text <> "NZDCHF" Then

                                                                                                                    If MOEDA_CORRENT.Text <> "NZDGBP" Then

                                                                                                                        If MOEDA_CORRENT.Text <> "NZDJPY" Then

                                                                                                                            If MOEDA_CORRENT.Text <> "NZDUSD" Then

                                                                                                                                If MOEDA_CORRENT.Text <> "USDAUD" Then

                                                                                                                                    If MOEDA_CORRENT.Text <> "USDCHF" Then

                                                                                                                                        If MOEDA_CORRENT.Text <> "USDNZD" Then

                                                                                                                                            ' The pair-change test earlier in the tick has
                                                                                                                                            ' already run. The reset to EURUSD therefore
                                                                                                                                            ' triggers the pair-change block on the next tick.
                                                                                                                                            MOEDA_CORRENT.Text = "EURUSD"

                                                                                                                                        End If

                                                                                                                                    End If

                                                                                                                                End If

                                                                                                                            End If

                                                                                                                        End If

                                                                                                                    End If

                                                                                                                End If

                                                                                                            End If

                                                                                                        End If

                                                                                                    End If

                                                                                                End If

                                                                                            End If

                                                                                        End If

                                                                                    End If

                                                                                End If

                                                                            End If

                                                                        End If

                                                                    End If

                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If
        ' Only two-digit codes from "01" to "40" are kept. A single digit such as "1" is cleared.
        If passo_ciclo = 6 Then
            ' An accepted code becomes part of the index file name read by indexar_symbol:
            ' LOCAL_SERV, then the code, then ".MODLE_DX". Blank text fails every comparison and
            ' is set to blank again, so it stays blank and no index file is read.
            If auto_index_moed.Text <> "01" And auto_index_moed.Text <> "02" And auto_index_moed.Text <> "03" And _
     auto_index_moed.Text <> "04" And auto_index_moed.Text <> "05" And auto_index_moed.Text <> "06" And _
      auto_index_moed.Text <> "07" And auto_index_moed.Text <> "08" And auto_index_moed.Text <> "09" And _
       auto_index_moed.Text <> "10" And auto_index_moed.Text <> "11" And auto_index_moed.Text <> "12" And _
        auto_index_moed.Text <> "13" And auto_index_moed.Text <> "14" And auto_index_moed.Text <> "15" And _
         auto_index_moed.Text <> "16" And auto_index_moed.Text <> "17" And auto_index_moed.Text <> "18" And _
          auto_index_moed.Text <> "19" And auto_index_moed.Text <> "20" And auto_index_moed.Text <> "21" And _
           auto_index_moed.Text <> "22" And auto_index_moed.Text <> "23" And auto_index_moed.Text <> "24" And _
            auto_index_moed.Text <> "25" And auto_index_moed.Text <> "26" And auto_index_moed.Text <> "27" And _
             auto_index_moed.Text <> "28" And auto_index_moed.Text <> "29" And auto_index_moed.Text <> "30" And _
              auto_index_moed.Text <> "31" And auto_index_moed.Text <> "32" And auto_index_moed.Text <> "33" And _
               auto_index_moed.Text <> "34" And auto_index_moed.Text <> "35" And auto_index_moed.Text <> "36" And _
                auto_index_moed.Text <> "37" And auto_index_moed.Text <> "38" And auto_index_moed.Text <> "39" And _
                 auto_index_moed.Text <> "40" Then auto_index_moed.Text = ""

        End If



        ' The counter stops at 10, so REMOV_INI runs only once, on the tick the counter reaches 8.
        If cont_inicio < 10 Then cont_inicio += 1

        If cont_inicio = 8 Then REMOV_INI()


        ' Each status light returns to blue after more than 10 ticks on any other color.
        If sts_sisty.BackColor <> Color.Blue Then
            ' LER_EA_STS1 turns this light red when the buy price changes. Each change therefore
            ' shows as an 11-tick red flash. A further change during a flash does not lengthen it,
            ' because the counter is not reset.
            cont_sts_let_sis += 1
            If cont_sts_let_sis > 10 Then
                cont_sts_let_sis = 0
                sts_sisty.BackColor = Color.Blue
            End If

        End If
        ' This light is turned green at the end of each reader round and returns to blue 11 ticks
        ' later.
        If sts_centr_sis.BackColor <> Color.Blue Then
            cont_sts_let_sis1 += 1
            If cont_sts_let_sis1 > 10 Then
                cont_sts_let_sis1 = 0
                sts_centr_sis.BackColor = Color.Blue
            End If
        End If
        ' Opening grows the window by 10 x 6 per tick up to 576 x 317. Width needs 58 ticks and
        ' height 53. liberado is cleared only once the full width is reached.
        If sair_sys <> 1 Then

            If largura_tela < 576 Then largura_tela += 10

            If altura_tela < 317 Then altura_tela += 6

            If altura_tela >= 317 Then altura_tela = 317
            If largura_tela >= 576 Then
                largura_tela = 576
                ' Clearing liberado unblocks indexar_symbol and caukula_risko, which both exit
                ' early while liberado is 1. Risk and symbol updates therefore start only once the
                ' window has reached full width.
                liberado = 0


            End If

            Size = New Point(largura_tela, altura_tela)

            ' A borderless form gets a fixed single border on its first opening tick and keeps it
            ' from then on.
            If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        End If

        ' Closing shrinks the window by 10 x 6 per tick. End then stops the process at once,
        ' without FormClosing or FormClosed events.
        If sair_sys = 1 Then


            ' From full size, the width reaches 0 after 58 ticks (576 to 6, then -4, clamped to
            ' 0). The height reaches 0 after 53 ticks (317 to 5, then -1, clamped to 0).
            If largura_tela > 0 Then largura_tela -= 10

            If altura_tela > 0 Then altura_tela -= 6

            If altura_tela <= 0 Then altura_tela = 0
            If largura_tela <= 0 Then largura_tela = 0

            Size = New Point(largura_tela, altura_tela)

            ' Both sizes must be 0, so the wider dimension decides. From full size the process
            ' ends on the 58th closing tick.
            If largura_tela = 0 And altura_tela = 0 Then End

        End If


        ' A change in spredyx lights both spread lights orange, and they return to blue after more
        ' than 10 ticks.
        If spredyx.Text <> spredyx_sty.Text Then

            spredyx_sty.Text = spredyx.Text
            sts_spresd1.BackColor = Color.Orange
            sts_spresd2.BackColor = Color.Orange
        End If

        If sts_spresd1.BackColor <> Color.Blue Then
            sts_led_sprid += 1
            If sts_led_sprid > 10 Then
                sts_led_sprid = 0
                sts_spresd1.BackColor = Color.Blue
                sts_spresd2.BackColor = Color.Blue
            End If

        Else

            ' The counter is cleared while the lights are blue, so each new orange flash counts
            ' from 0 and lasts the full 11 ticks.
            sts_led_sprid = 0

        End If


        ' The control-state rules in this block apply only while the terminal is found. Otherwise
        ' the lock further down takes over about every 101 ticks.
        If acc_SERV_OK.Text = 1 Then

            ' Lots and stop loss cannot be edited while the spread display shows "$ 0".
            If spredyx.Text = "$ 0" Then
                STOPLOSS.Enabled = False
                lotss.Enabled = False
            Else
                STOPLOSS.Enabled = True
                lotss.Enabled = True
            End If


            ' And binds tighter than Or, so this reads as A Or (B And C And D). An exact mismatch
            ' with TEXT_EMABE + "$ 0" is enough to enable the close button whatever cc_cont holds.
            ' The Else path only disables it when cc_cont is "0" or blank; otherwise the current
            ' state is kept.
            If COMP_STS.Text <> TEXT_EMABE.Text + "$ 0" Or _
            UCase(LTrim(RTrim(COMP_STS.Text))) <> UCase(LTrim(RTrim(TEXT_EMABE.Text + "$ 0"))) And _
            cc_cont.Text <> "0" And cc_cont.Text <> "" Then
                FECH_COMPRA.Enabled = True
                GroupBox13.Enabled = True
            Else

                If cc_cont.Text = "0" Or cc_cont.Text = "" Then
                    FECH_COMPRA.Enabled = False
                    GroupBox13.Enabled = False
                End If
            End If

            ' Same precedence as the buy side: an exact mismatch on VEND_STS enables the sell
            ' close button by itself, and only a vv_cont of "0" or blank disables it.
            If VEND_STS.Text <> TEXT_EMABE.Text + "$ 0" Or _
           UCase(LTrim(RTrim(VEND_STS.Text))) <> UCase(LTrim(RTrim(TEXT_EMABE.Text + "$ 0"))) And _
           vv_cont.Text <> "0" And vv_cont.Text <> "" Then
                FECH_VENDA.Enabled = True
                GroupBox12.Enabled = True
            Else
                If vv_cont.Text = "0" Or vv_cont.Text = "" Then
                    FECH_VENDA.Enabled = False
                    GroupBox12.Enabled = False
                End If
            End If

            ' With a stop loss of 0, each trade button depends only on its marker file in
            ' LOCAL_SERV. Example: "EURUSD.MODLE_01D" present disables buy, and "EURUSD.MODLE_02D"
            ' present disables sell.
            If STOPLOSS.Text = 0 Or STOPLOSS.Text = "0" Then
                ' acc_SERV_OK is 1 here, so LOCAL_SERV holds the terminal's files folder and not
                ' the current directory.
                If File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_01D") Then
                    BT_COMPRAR.Enabled = False
                Else
                    BT_COMPRAR.Enabled = True
                End If

                If File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_02D") Then
                    BT_VENDER.Enabled = False
                Else
                    BT_VENDER.Enabled = True
                End If
            End If
            ' Without cloning, an exactly flat side also disables its closed-position group box.
            ' The close button itself is left as the block above set it.
            If ativ_cloner.Checked = False Then
                If COMP_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                    If cc_cont.Text = "0" Or cc_cont.Text = "" Then
                        GroupBox13.Enabled = False
                    End If
                End If

                If VEND_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                    If vv_cont.Text = "0" Or vv_cont.Text = "" Then
                        GroupBox12.Enabled = False
                    End If
                End If
                ' With a stop loss above 1 and no cloning, buy is re-enabled only when the side is
                ' flat and no marker file exists. With a position open, buy is disabled only if
                ' the marker exists.
                If STOPLOSS.Text > 1 Then
                    If COMP_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                        If cc_cont.Text = "0" Or cc_cont.Text = "" Then
                            If Not File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_01D") Then
                                BT_COMPRAR.Enabled = True
                            End If
                        End If
                    Else
                        If File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_01D") Then
                            BT_COMPRAR.Enabled = False

                        End If
                    End If
                    If VEND_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                        If vv_cont.Text = "0" Or vv_cont.Text = "" Then
                            If Not File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_02D") Then
                                BT_VENDER.Enabled = True
                            End If
                        End If
                    Else
                        If File.Exists(LOCAL_SERV.Text + (MOEDA_CORRENT.Text) & ".MODLE_02D") Then
                            BT_VENDER.Enabled = False

                        End If
                    End If
                End If

            End If

            ' Testing a secondary address needs an address to test.
            If end_clonn.Text = "" Then
                Test_clonet.Enabled = False
            Else
                Test_clonet.Enabled = True
            End If
            ' A blank address hides the test result, which also keeps the add button disabled.
            If end_clonn.Text = "" Then ok_clonne.Visible = False

            If ok_clonne.Visible = True Then
                clonet_add.Enabled = True
            Else
                clonet_add.Enabled = False
            End If

            ' Remove needs both a selected text and at least one entry in the list.
            If LISTAR_SERV_CLONER.Text <> "" And LISTAR_SERV_CLONER.Items.Count > 0 Then
                clonet_remov.Enabled = True
            Else
                clonet_remov.Enabled = False
            End If


            ' With entries and following off, the cloning box becomes usable. With no entries and
            ' following on, it is disabled. Other combinations keep its current state, and the
            ' follow rule further down disables it again whenever following is on.
            If LISTAR_SERV_CLONER.Items.Count > 0 Then
                If acompanahr_simb.Checked = False Then ativ_cloner.Enabled = True
            Else
                If acompanahr_simb.Checked = True Then ativ_cloner.Enabled = False
            End If


            ' The secondary-terminal timer runs only while cloning is checked. Turning cloning off
            ' also resets its light and the light's counter.
            If ativ_cloner.Checked = True Then
                LER_REDE_SCRAVA.Enabled = True
            Else
                LER_REDE_SCRAVA.Enabled = False
                LED_STS_LAN_CLONER.BackColor = p2a.BackColor
                CONT_LED_RESST = 0
            End If

        End If
        ' Roughly every 101 ticks, while the terminal is not found, trading, cloning and settings
        ' controls are locked, cloning and test mode are unchecked, and biiliy is set to "1" to
        ' record the lock.
        cont_off_tela += 1
        If cont_off_tela > 100 Then
            cont_off_tela = 0
            If acc_SERV_OK.Text = 0 Then
                FECH_COMPRA.Enabled = False
                ' Only these two trade controls are locked. The unlock further down re-enables the
                ' same pair.
                BT_VENDER.Enabled = False

                GroupBox10.Enabled = False
                GroupBox11.Enabled = False

                GroupBox13.Enabled = False
                GroupBox12.Enabled = False

                ativ_cloner.Enabled = False

                clonet_add.Enabled = False

                clonet_remov.Enabled = False

                LER_REDE_SCRAVA.Enabled = False
                GroupBox12.Enabled = False
                Test_clonet.Enabled = False
                end_clonn.Enabled = False
                LISTAR_SERV_CLONER.Enabled = False

                MD_teste.Enabled = False
                Spready_max.Enabled = False
                Risco_Recomp.Enabled = False
                velocit.Enabled = False

                LED_STS_LAN_CLONER.Visible = False
                ok_clonne.Visible = False

                lotss.Enabled = False
                STOPLOSS.Enabled = False
                ativ_cloner.Checked = False
                MD_teste.Checked = False
                ' biiliy records that the lock ran. The unlock checks it, so controls are
                ' re-enabled only after a lock.
                biiliy.Text = "1"
                acompanahr_simb.Enabled = False
                auto_index_moed.Enabled = False


            End If

        End If

        ' The unlock runs when the counter passes 50 and only if biiliy shows an earlier lock. So
        ' after the terminal reappears, controls come back within about 100 ticks, and a form that
        ' was never locked is not touched.
        If cont_off_tela = 50 Then

            If acc_SERV_OK.Text = 1 Then

                If biiliy.Text = "1" Then

                    FECH_COMPRA.Enabled = True
                    BT_VENDER.Enabled = True
                    GroupBox10.Enabled = True
                    GroupBox11.Enabled = True
                    GroupBox13.Enabled = True
                    GroupBox12.Enabled = True
                    ativ_cloner.Enabled = True
                    LER_REDE_SCRAVA.Enabled = True
                    GroupBox12.Enabled = True
                    end_clonn.Enabled = True
                    LISTAR_SERV_CLONER.Enabled = True
                    MD_teste.Enabled = True
                    Spready_max.Enabled = True
                    Risco_Recomp.Enabled = True
                    velocit.Enabled = True
                    LED_STS_LAN_CLONER.Visible = True

                    ok_clonne.Visible = True

                    lotss.Enabled = True
                    STOPLOSS.Enabled = True
                    acompanahr_simb.Enabled = True
                    auto_index_moed.Enabled = True

                    biiliy.Text = "0"
                End If
            End If
        End If
        ' louli is not changed anywhere else in this method. It is only wrapped to 0 here once it
        ' passes 80.
        If louli > 80 Then louli = 0
        ' While cloning, these four blocks make each trade button follow its status text, provided
        ' the stop loss is above 0 and the side's counter is "0" or blank. The button is enabled
        ' on the exact no-position text and disabled otherwise.
        If ativ_cloner.Checked = True Then


            ' These run after the non-cloning rules. While cloning, they alone decide the trade
            ' buttons for a side whose counter is "0" or blank.
            If STOPLOSS.Text > 0 Then
                If cc_cont.Text = "0" Or cc_cont.Text = "" Then
                    If COMP_STS.Text <> TEXT_EMABE.Text + "$ 0" Then
                        BT_COMPRAR.Enabled = False
                    End If
                End If
            End If

        End If
        If ativ_cloner.Checked = True Then

            If STOPLOSS.Text > 0 Then
                If cc_cont.Text = "0" Or cc_cont.Text = "" Then

                    If COMP_STS.Text = TEXT_EMABE.Text + "$ 0" Then
                        BT_COMPRAR.Enabled = True

                    End If
                End If
            End If
        End If

        If ativ_cloner.Checked = True Then

            If STOPLOSS.Text > 0 Then
                If vv_cont.Text = "0" Or vv_cont.Text = "" Then
                    If VEND_STS.Text <> TEXT_EMABE.Text + "$ 0" Then
                        BT_VENDER.Enabled = False
                    End If
                End If
            End If
        End If
        If ativ_cloner.Checked = True Then

            If STOPLOSS.Text > 0 Then
                If vv_cont.Text = "0" Or vv_cont.Text = "" Then

                    If VEND_STS.Text = TEXT_EMABE.Text + "$ 0" Then BT_VENDER.Enabled = True

                End If
            End If

        End If
        ' The pair box is locked while it is being followed from a symbol index. ac_revert1 makes
        ' the unlock happen once, so any other code that disables the box is not overridden every
        ' tick.
        If acompanahr_simb.Checked = True And auto_index_moed.Text <> "" Then
            ' The box is locked only when following has an index code to follow. Following with a
            ' blank code leaves the pair editable.
            MOEDA_CORRENT.Enabled = False
            ac_revert1 = 1
        Else
            If ac_revert1 <> 0 Then
                ac_revert1 = 0
                MOEDA_CORRENT.Enabled = True
            End If
        End If

        ' Symbol following and cloning cannot both be on. Following is checked first, so when both
        ' are set, cloning is the one turned off.
        If acompanahr_simb.Checked = True Then
            ' This runs every tick, so the cloning box stays unchecked and disabled for as long as
            ' following is on.
            ativ_cloner.Checked = False
            ativ_cloner.Enabled = False
        End If
        ' ac_revert2 re-enables the follow option only once, when cloning is turned off.
        If ativ_cloner.Checked = True Then
            acompanahr_simb.Checked = False
            acompanahr_simb.Enabled = False
            ac_revert2 = 1
        Else

            If ac_revert2 <> 0 Then
                ac_revert2 = 0
                acompanahr_simb.Enabled = True

            End If
        End If
        ' caukula_risko runs after all control updates. It recomputes the risk percentage from the
        ' balance file and tot_risc_zx and rewrites the window title. It skips both while sair_sys
        ' or liberado is 1, so neither changes during the opening animation or while closing.
        caukula_risko()
        ' Each stop step maps to "1" to "10", for +10 to +100 or -10 to -100, in either language.
        ' Fixed and profit modes clear the value.
        If passo_ciclo = 9 Then
            ' The Portuguese line treats an empty text as fixed mode, and the English line treats
            ' a single space as fixed mode. Both clear the stop-step value.
            If UCase(Buscar_lucro_vend.Text) = UCase("Posições Fixas") Or UCase(Buscar_lucro_vend.Text) = UCase("Buscar Lucro") Or UCase(Buscar_lucro_vend.Text) = "" Then sub_som_stplv.Text = ""
            If UCase(Buscar_lucro_vend.Text) = UCase("Fixed Positions") Or UCase(Buscar_lucro_vend.Text) = UCase("Search Profit") Or UCase(Buscar_lucro_vend.Text) = " " Then sub_som_stplv.Text = ""
            If UCase(Buscar_lucro_comp.Text) = UCase("Posições Fixas") Or UCase(Buscar_lucro_comp.Text) = UCase("Buscar Lucro") Or UCase(Buscar_lucro_comp.Text) = "" Then sub_som_stplc.Text = ""
            If UCase(Buscar_lucro_comp.Text) = UCase("Fixed Positions") Or UCase(Buscar_lucro_comp.Text) = UCase("Search Profit") Or UCase(Buscar_lucro_comp.Text) = " " Then sub_som_stplc.Text = ""
            ' The stop-step value is set only at passo_ciclo 9. A new choice is therefore
            ' reflected in sub_som_stplc or sub_som_stplv within 11 ticks.
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +10") Then sub_som_stplc.Text = "1"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +20") Then sub_som_stplc.Text = "2"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +30") Then sub_som_stplc.Text = "3"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +40") Then sub_som_stplc.Text = "4"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +50") Then sub_som_stplc.Text = "5"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +60") Then sub_som_stplc.Text = "6"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +70") Then sub_som_stplc.Text = "7"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +80") Then sub_som_stplc.Text = "8"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +90") Then sub_som_stplc.Text = "9"
            If UCase(Buscar_lucro_comp.Text) = UCase("Button up Stop +100") Then sub_som_stplc.Text = "10"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +10") Then sub_som_stplc.Text = "1"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +20") Then sub_som_stplc.Text = "2"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +30") Then sub_som_stplc.Text = "3"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +40") Then sub_som_stplc.Text = "4"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +50") Then sub_som_stplc.Text = "5"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +60") Then sub_som_stplc.Text = "6"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +70") Then sub_som_stplc.Text = "7"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +80") Then sub_som_stplc.Text = "8"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +90") Then sub_som_stplc.Text = "9"
            If UCase(Buscar_lucro_comp.Text) = UCase("Botão subir Stop +100") Then sub_som_stplc.Text = "10"

            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -10") Then sub_som_stplv.Text = "1"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -20") Then sub_som_stplv.Text = "2"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -30") Then sub_som_stplv.Text = "3"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -40") Then sub_som_stplv.Text = "4"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -50") Then sub_som_stplv.Text = "5"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -60") Then sub_som_stplv.Text = "6"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -70") Then sub_som_stplv.Text = "7"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -80") Then sub_som_stplv.Text = "8"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -90") Then sub_som_stplv.Text = "9"
            If UCase(Buscar_lucro_vend.Text) = UCase("Botão descer Stop -100") Then sub_som_stplv.Text = "10"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -10") Then sub_som_stplv.Text = "1"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -20") Then sub_som_stplv.Text = "2"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -30") Then sub_som_stplv.Text = "3"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -40") Then sub_som_stplv.Text = "4"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -50") Then sub_som_stplv.Text = "5"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -60") Then sub_som_stplv.Text = "6"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -70") Then sub_som_stplv.Text = "7"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -80") Then sub_som_stplv.Text = "8"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -90") Then sub_som_stplv.Text = "9"
            If UCase(Buscar_lucro_vend.Text) = UCase("Button down Stop -100") Then sub_som_stplv.Text = "10"
        End If

        ' In fixed or profit mode the move-stop button is disabled. Otherwise it is enabled only
        ' while a position can be closed, and is left unchanged when it cannot.
        If UCase(Buscar_lucro_vend.Text) = UCase("Posições Fixas") Or UCase(Buscar_lucro_vend.Text) = UCase("Buscar Lucro") Or UCase(Buscar_lucro_vend.Text) = UCase("Fixed Positions") Or _
         UCase(Buscar_lucro_vend.Text) = UCase("Search Profit") Then VENDER_SOB_STOP.Enabled = False Else If FECH_VENDA.Enabled = True Then VENDER_SOB_STOP.Enabled = True

        If UCase(Buscar_lucro_comp.Text) = UCase("Posições Fixas") Or UCase(Buscar_lucro_comp.Text) = UCase("Buscar Lucro") Or _
         UCase(Buscar_lucro_comp.Text) = UCase("Fixed Positions") Or UCase(Buscar_lucro_comp.Text) = UCase("Search Profit") Or UCase(Buscar_lucro_comp.Text) = " " Then COMPRAR_SOB_STOP.Enabled = False Else If FECH_COMPRA.Enabled = True Then COMPRAR_SOB_STOP.Enabled = True


        ' The relabelling block runs only after a language change. This shadow check is what
        ' refreshes the risk caption when only the ratio changes.
        If RSK_REC.Text <> RSK_REC_TYU.Text Then

            RSK_REC_TYU.Text = RSK_REC.Text

            ' With a language other than the two known ones, the shadow is still updated but the
            ' caption is left as it was.
            If UCase(linguagem.Text) = "INGLES" Then GroupBox3.Text = "Calculation of risk for reward: " & "(1 to " & RSK_REC.Text & ")"
            If UCase(linguagem.Text) = "PORTUGUÊS" Then GroupBox3.Text = "Cálculo de risco por recompensa: " & " (1 para " & RSK_REC.Text & ")"

        End If

        ' SPREDY_ENVRY runs only when the maximum spread or the pair changes.
        If Spready_max.Text <> Spready_max_TRENV.Text Or MOEDA_CORRENT.Text <> MOEDA_CORRENT_TRENY.Text Then

            Spready_max_TRENV.Text = Spready_max.Text
            MOEDA_CORRENT_TRENY.Text = MOEDA_CORRENT.Text

            SPREDY_ENVRY()

        End If


        ' Reaching this line means the tick ran without error, so the failure count starts over.
        erro_cc = 0

        ' A tick that gets here without error skips the failure handler and goes straight to the
        ' final mode checks.
        GoTo ta_notooou
sair_finall:
        ' erro_cc counts consecutive failed ticks. It is reset to 0 only by a tick that runs to
        ' the end.
        erro_cc += 1

        ' On the 31st failure in a row, the window is snapped to full size and liberado is
        ' cleared. This skips the opening animation and lets the risk and symbol routines run. The
        ' count is held at 31 so it cannot keep growing.
        If erro_cc > 30 Then
            erro_cc = 31
            Size = New Point(576, 317)
            liberado = 0

        End If

        Exit Sub

ta_notooou:

        ' Symbol following and test mode are exclusive. If both are found on, neither wins and
        ' both are cleared. This block is skipped on ticks that ended in an error.
        If acompanahr_simb.Checked = True And MD_teste.Checked = True Then

            MD_teste.Checked = False
            acompanahr_simb.Checked = False

        End If

        ' Cloning wins over following here, just as it does earlier in the tick.
        If ativ_cloner.Checked = True Then acompanahr_simb.Checked = False

        ' Test mode wins over following when only those two are involved, because both were
        ' already cleared above if both had been on.
        If MD_teste.Checked Then acompanahr_simb.Checked = False

        If acompanahr_simb.Checked = True Then MD_teste.Checked = False

        ' The test-mode rule from the start of the tick is applied again after the exclusions, so
        ' the state set during this tick is enforced before the next one.
        If MD_teste.Checked = True Then
            If ATIVA_EM_TS.Text = 1 Then ativ_cloner.Checked = False
        Else
            ATIVA_EM_TS.Text = 0
        End If

    End Sub
End Class
