' Handles the form's sell and close-position buttons by creating small text request files, named
' after the current symbol, in the folder held in LOCAL_SERV, and it also filters keys typed into
' several input boxes. Each request file is created only when no file of that name exists, so the
' button writes nothing new while an earlier request file is still there. After a request file is
' written, helper programs are started with their own parameter files: MODL_04.EXE unless MD_teste
' is checked, and MODL_02.EXE when ativ_cloner is checked. Errors in the button handlers are
' swallowed through On Error jumps to the aqui label.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus to focusado and, since it is not a digit, Backspace or comma, it is also
    ''' marked handled, so the box never receives it; only digits, Backspace and a comma get
    ''' through.
    ''' </summary>
    Private Sub Spready_max_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Spready_max.KeyPress

        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()

        'permitir apenas numeros
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.Handled = True
        End If

    End Sub

    Private Sub Risco_Recomp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Risco_Recomp.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()
    End Sub

    ''' <summary>
    ''' Sell request: the typed stop loss picks one of two request files, and each needs Spready_max
    ''' at or above spredy_ja, acc_SERV_OK equal to 1 and spredyx not showing "$ 0".
    ''' </summary>
    Private Sub BT_VENDER_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_VENDER.Click

        ' Any runtime error, such as an empty STOPLOSS text failing the late-bound numeric
        ' comparison below, jumps straight to aqui, so MODL_03.EXE may still be started.
        On Error GoTo aqui:
        Dim Str_Busc As FileStream
        Dim Str_Escr As StreamWriter
        ' STOPLOSS.Text is compared as a number: for example "30" takes this branch and writes a
        ' three-line .MODLE_08D request, while "0" falls to the zero branch further down.
        If STOPLOSS.Text > 0 Then

            'OPERAÇOES NOVAS
            If Spready_max.Text >= spredy_ja Then
                If acc_SERV_OK.Text = 1 Then
                    If spredyx.Text <> "$ 0" Then

                        ' While this symbol's .MODLE_08D still exists, the click writes nothing,
                        ' starts no helper and does not beep.
                        If Not File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_08D") Then

                            Str_Busc = New FileStream(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_08D", FileMode.Create)
                            Str_Escr = New StreamWriter(Str_Busc)
                            ' The file layout is stop loss, lot and risk, each on its own line.
                            Str_Escr.WriteLine(STOPLOSS.Text)
                            Str_Escr.WriteLine(lotss.Text)
                            Str_Escr.WriteLine(RSK_REC.Text)
                            Str_Escr.Close()


                            Beep()

                            'ENVIAR EMAIL DE ABERTURA DE POSIÇÃO NOVA
                            If MD_teste.Checked = False Then
                                ' The record is one #-separated line holding the S tag,
                                ' codigo_moeda, stop loss, risk and the MSG_SERV text, ending in
                                ' "# ". FileMode.Create overwrites MODL_04.CFG on every request.
                                Str_Busc = New FileStream("MODL_04.CFG", FileMode.Create)
                                Str_Escr = New StreamWriter(Str_Busc)
                                Str_Escr.WriteLine("*#S#" + codigo_moeda + "#" + STOPLOSS.Text + "#" + RSK_REC.Text + "#" + MSG_SERV.Text + "# ")
                                Str_Escr.Close()
                                ' Shell style 2 starts the program minimized with focus; if the
                                ' exe is absent, the record stays only in the config file.
                                If File.Exists("MODL_04.EXE") Then Call Shell("MODL_04.EXE", 2)
                            End If

                            'ATIVAR CLONER
                            If ativ_cloner.Checked Then
                                If File.Exists("MODL_02.EXE") Then 'CASO EXISTA FAZ A COMPRA
                                    ' MODLE_02.DLL is written as plain text with four lines: the
                                    ' upper-cased symbol, stop loss, lot and risk. It is written
                                    ' before MODL_02.EXE is started.
                                    Str_Busc = New FileStream("MODLE_02.DLL", FileMode.Create)
                                    Str_Escr = New StreamWriter(Str_Busc)
                                    Str_Escr.WriteLine(UCase(MOEDA_CORRENT.Text))
                                    Str_Escr.WriteLine(STOPLOSS.Text)
                                    Str_Escr.WriteLine(lotss.Text)
                                    Str_Escr.WriteLine(RSK_REC.Text)
                                    Str_Escr.Close()
                                    Call Shell("MODL_02.EXE", 2)
                                End If
                            End If


                        End If
                    End If
                End If
            End If
        End If

        'STOPLOSS APENAS COM DADOS 0 MONETARIOS
        If STOPLOSS.Text = 0 Then
            'OPERAÇOES NOVAS
            If Spready_max.Text >= spredy_ja Then
                If acc_SERV_OK.Text = 1 Then
                    If spredyx.Text <> "$ 0" Then

                        ' Zero stop-loss requests use .MODLE_02D, which holds only the lot, and
                        ' this branch writes no MODL_04.CFG record.
                        If Not File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_02D") Then
                            Str_Busc = New FileStream(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_02D", FileMode.Create)
                            Str_Escr = New StreamWriter(Str_Busc)
                            Str_Escr.WriteLine(lotss.Text)
                            Str_Escr.Close()
                            Beep()

                            'ATIVAR CLONER
                            If ativ_cloner.Checked Then
                                If File.Exists("MODL_02.EXE") Then 'CASO EXISTA FAZ A COMPRA
                                    Str_Busc = New FileStream("MODLE_02.DLL", FileMode.Create)
                                    Str_Escr = New StreamWriter(Str_Busc)
                                    Str_Escr.WriteLine(UCase(MOEDA_CORRENT.Text))
                                    ' Stop loss and risk are sent as "0" so that the cloner file
                                    ' keeps the same four-line layout as the positive branch.
                                    Str_Escr.WriteLine("0")
                                    Str_Escr.WriteLine(lotss.Text)
                                    Str_Escr.WriteLine("0")
                                    Str_Escr.Close()
                                    Call Shell("MODL_02.EXE", 2)
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' These checks run after either branch, so a click with acc_SERV_OK at 0 writes no request
        ' and only explains why. Style 64 is the information icon, and a language other than the
        ' two spellings checked shows no message.
        If acc_SERV_OK.Text = 0 Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then
                MsgBox("Endereço do MT4/FILES errado!...", 64, " Belvora  -  Supervisor  Expert  V4 ")
            End If
            If UCase(linguagem.Text) = "INGLES" Then
                MsgBox("Address of the MT4 / FILES wrong!...", 64, " Belvora  -  Supervisor  Expert  V4 ")
            End If
        End If

        If spredyx.Text = "$ 0" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then
                MsgBox("Sistema desconectado!...", 64, " Belvora  -  Supervisor  Expert  V4 ")
            End If
            If UCase(linguagem.Text) = "INGLES" Then
                MsgBox("Disconnected system!...", 64, " Belvora  -  Supervisor  Expert  V4 ")
            End If
        End If
aqui:

        ' This point is reached both after normal flow and after any error, so with ativ_cloner
        ' checked MODL_03.EXE starts on every click, even when no request was written.
        Select Case True
            Case ativ_cloner.Checked = True
                If File.Exists("MODL_03.EXE") Then Call Shell("MODL_03.EXE", 2)
        End Select

    End Sub

    ''' <summary>
    ''' Deletes the current symbol's .MODLE_07D and .MODLE_08D files; removing .MODLE_08D lets
    ''' BT_VENDER_Click write a fresh positive-stop request. If the first delete fails, the error
    ''' ends the method and the second file stays.
    ''' </summary>
    Private Sub remover_reentrada()
        On Error GoTo aqui:
        If File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_07D") Then FileSystem.Kill(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_07D")
        If File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_08D") Then FileSystem.Kill(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_08D")
aqui:
    End Sub

    ''' <summary>
    ''' Close-buy request: unlike selling, it makes no stop-loss, spread or connection checks. The
    ''' .MODLE_13D file holds only an empty line, so its presence alone is the signal.
    ''' </summary>
    Private Sub FECH_COMPRA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FECH_COMPRA.Click
        On Error GoTo aqui:
        Dim Str_Busc As FileStream
        Dim Str_Escr As StreamWriter
        If Not File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_13D") Then

            Str_Busc = New FileStream(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_13D", FileMode.Create)
            Str_Escr = New StreamWriter(Str_Busc)
            Str_Escr.WriteLine("")
            Str_Escr.Close()
            Beep()

            If MD_teste.Checked = False Then
                'ENVIAR EMAIL DE FECH DE POSIÇÃO 
                Str_Busc = New FileStream("MODL_04.CFG", FileMode.Create)
                Str_Escr = New StreamWriter(Str_Busc)
                ' The CB tag marks a buy close, and the stop loss and risk are sent as currently
                ' typed.
                Str_Escr.WriteLine("*#CB#" + codigo_moeda + "#" + STOPLOSS.Text + "#" + RSK_REC.Text + "#" + MSG_SERV.Text + "# ")
                Str_Escr.Close()
                If File.Exists("MODL_04.EXE") Then Call Shell("MODL_04.EXE", 2)
            End If

            'ATIVAR CLONER
            If ativ_cloner.Checked Then
                If File.Exists("MODL_02.EXE") Then 'CASO EXISTA FAZ A COMPRA
                    ' The cloner gets MODLE_01.DLL holding only the upper-cased symbol, not the
                    ' four-line MODLE_02.DLL used when selling.
                    Str_Busc = New FileStream("MODLE_01.DLL", FileMode.Create)
                    Str_Escr = New StreamWriter(Str_Busc)
                    Str_Escr.WriteLine(UCase(MOEDA_CORRENT.Text))
                    Str_Escr.Close()

                    Call Shell("MODL_02.EXE", 2)
                End If

            End If

        End If
aqui:
    End Sub

    ''' <summary>
    ''' Mirrors FECH_COMPRA_Click for sells, using .MODLE_14D, the CS tag and the cloner file
    ''' MODLE_13.DLL.
    ''' </summary>
    Private Sub FECH_VENDA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FECH_VENDA.Click
        On Error GoTo aqui:
        Dim Str_Busc As FileStream
        Dim Str_Escr As StreamWriter
        If Not File.Exists(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_14D") Then

            Str_Busc = New FileStream(LOCAL_SERV.Text & MOEDA_CORRENT.Text & ".MODLE_14D", FileMode.Create)
            Str_Escr = New StreamWriter(Str_Busc)
            Str_Escr.WriteLine("")
            Str_Escr.Close()
            Beep()

            If MD_teste.Checked = False Then
                'ENVIAR EMAIL DE FECH DE POSIÇÃO 
                Str_Busc = New FileStream("MODL_04.CFG", FileMode.Create)
                Str_Escr = New StreamWriter(Str_Busc)
                Str_Escr.WriteLine("*#CS#" + codigo_moeda + "#" + STOPLOSS.Text + "#" + RSK_REC.Text + "#" + MSG_SERV.Text + "# ")
                Str_Escr.Close()
                If File.Exists("MODL_04.EXE") Then Call Shell("MODL_04.EXE", 2)
            End If
            'ATIVAR CLONER
            If ativ_cloner.Checked Then
                If File.Exists("MODL_02.EXE") Then 'CASO EXISTA FAZ A COMPRA
                    Str_Busc = New FileStream("MODLE_13.DLL", FileMode.Create)
                    Str_Escr = New StreamWriter(Str_Busc)
                    Str_Escr.WriteLine(UCase(MOEDA_CORRENT.Text))
                    Str_Escr.Close()
                    Call Shell("MODL_02.EXE", 2)
                End If

            End If

        End If
aqui:
    End Sub

    Private Sub btn_envier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Empty; focusado serves as the control that the key handlers move focus to when Enter is
    ''' pressed.
    ''' </summary>
    Private Sub focusado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles focusado.Click
    End Sub

    Private Sub Risco_Recomp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Risco_Recomp.SelectedIndexChanged
        ' Any change of risk selection blanks linguagem_tr.
        linguagem_tr.Text = ""
    End Sub

    Private Sub MT4_ENDE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MT4_ENDE.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()
    End Sub


    ''' <summary>
    ''' Lots take a point as the decimal separator, while Spready_max takes a comma.
    ''' </summary>
    Private Sub lotss_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lotss.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack And e.KeyChar <> "." Then
            e.Handled = True
        End If
        ' This runs before the pressed key is applied, so it tests the text as it was before this
        ' keystroke. A digit typed into an empty box becomes the lot by itself.
        If (lotss.Text = "" Or lotss.Text = " ") And Not Char.IsNumber(e.KeyChar) Then lotss.Text = "0.01"
    End Sub

    Private Sub STOPLOSS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles STOPLOSS.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()
        ' Only digits and Backspace get through here, so a typed stop loss is always a whole number.
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub linguagem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles linguagem.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then focusado.Focus()
    End Sub

    Private Sub SOBRE_SIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOBRE_SIS.Click
        ' ASTY2 and ASTY are inserted into the about-box text as they stand.
        MsgBox("SOFTWARE FREE USER...   *** By Raltatro Belvora ***        Contact: E-mail: " + ASTY2 + "                                      |||> Donatives: Neteller acont nº " + ASTY + " <||| ", 64, " BELVORA  -  Supervisor  Expert  V4 ")
    End Sub

End Class
