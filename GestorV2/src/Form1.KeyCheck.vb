' Runs a one-time integrity check when the key_chv timer fires. It compares the text of several
' form controls with fixed expected values, and it checks that six module executables exist. Each
' failed check shows a "file is corrupt" message in the language chosen in linguagem and sets the
' shared flag society to 1. After all checks, a nonzero society shows one information box and sets
' sair_sys to 1. Any runtime error during the checks jumps to a handler that reports a corrupt
' SUPERVISOR.EXE and sets sair_sys unconditionally.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub key_chv_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key_chv.Tick
        ' Any runtime error raised by the checks below goes to label 10, where it is handled like
        ' a failed check. Without this, the error would propagate out of the Tick event.
        On Error GoTo 10
        ' The timer is switched off before anything else, so the checks run once each time key_chv
        ' is enabled. MsgBox keeps pumping window messages, so a timer left enabled could fire
        ' this handler again while a box is open.
        key_chv.Enabled = False

        ' society is cleared so it reflects only this run. Every failed check sets it to exactly 1
        ' and nothing lowers it again, which is why the final test is society > 0.
        society = 0

        ' code is the base for the three values TRUKSTARFul may hold further down: code - 1, code
        ' and code + 1.
        Dim code As Long = 432640
        ' MUAIK is cleared here and not read again in this method.
        MUAIK = 0


        ' Each check follows the same pattern: a failing condition shows one message, chosen by an
        ' upper-cased comparison of linguagem with "PORTUGUÊS" or "INGLES". If linguagem holds any
        ' other text, no message appears and society is not set for that check, so the failure
        ' goes unnoticed.
        If keipreid1.Text <> "" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#04.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#04.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If


        ' keipreid2, like keipreid1, passes only when its text is empty.
        If keipreid2.Text <> "" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#04.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#04.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If


        ' VB's Or evaluates both sides, and either one alone fails the check. MDM4 is compared as
        ' text with no trimming, so "26624 " with a trailing space fails just like a different
        ' number.
        If keipreid3.Text <> "" Or MDM4.Text <> "26624" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#04.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#04.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If



        ' A nonempty keipreid4 is reported against the same module name as the keipreid5 check
        ' that follows.
        If keipreid4.Text <> "" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#03.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#03.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' keipreid5 must match exactly a string concatenated from literals and Chr control
        ' characters. MDM3 must read "27648". A mismatch in either part reports the module.
        If keipreid5.Text <> "(5++++(" & Chr(3) & "+" & Chr(8) & "+" & Chr(5) & "+" & Chr(1) & "�" & Chr(5) & "(" & Chr(4) & "~:+�" & Chr(11) & "(W" & Chr(6) & "(" & Chr(6) & "O" & Chr(8) & Chr(6) & "," & Chr(12) & Chr(2) & "{" & Chr(12) & "}" & Chr(12) & "O3O5O7O9O;" Or MDM3.Text <> "27648" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#03.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#03.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' keipreid6 passes only when empty, matching the empty-text rule of keipreid1, keipreid2
        ' and keipreid4.
        If keipreid6.Text <> "" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#02.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#02.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' The expected text for keipreid7 is the keipreid5 sequence followed by two more
        ' characters. MDM2 must read "39936".
        If keipreid7.Text <> "(5++++(" & Chr(3) & "+" & Chr(8) & "+" & Chr(5) & "+" & Chr(1) & "�" & Chr(5) & "(" & Chr(4) & "~:+�" & Chr(11) & "(W" & Chr(6) & "(" & Chr(6) & "O" & Chr(8) & Chr(6) & "," & Chr(12) & Chr(2) & "{" & Chr(12) & "}" & Chr(12) & "O3O5O7O9O;O=" Or MDM2.Text <> "39936" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#02.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#02.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If


        ' keipreid8 passes only when empty.
        If keipreid8.Text <> "" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#01.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#01.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' keipreid9 is compared with the same sequence as keipreid7, while MDM1 must read "29696".
        If keipreid9.Text <> "(5++++(" & Chr(3) & "+" & Chr(8) & "+" & Chr(5) & "+" & Chr(1) & "�" & Chr(5) & "(" & Chr(4) & "~:+�" & Chr(11) & "(W" & Chr(6) & "(" & Chr(6) & "O" & Chr(8) & Chr(6) & "," & Chr(12) & Chr(2) & "{" & Chr(12) & "}" & Chr(12) & "O3O5O7O9O;O=" Or MDM1.Text <> "29696" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#01.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#01.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If


        ' MDM5 must read "28160" and keipreid10 must be empty.
        If keipreid10.Text <> "" Or MDM5.Text <> "28160" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#05.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#05.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' keipreid10 is tested again here, this time together with MDM6, which must also read
        ' "28160". An emptiness failure of keipreid10 therefore produces two separate messages.
        If keipreid10.Text <> "" Or MDM6.Text <> "28160" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#06.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#06.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' keipreid12 must be empty and MDM7 must read "27648", the same value required of MDM3.
        If keipreid12.Text <> "" Or MDM7.Text <> "27648" Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#07.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#07.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' Both sides are trimmed at each end before comparing. NEME_OKL must equal the fixed text
        ' exactly, including case, while ASTY is upper-cased on both sides first. Writing "=
        ' False" makes each half true on a mismatch, so either mismatch fails the check.
        If (LTrim(RTrim((NEME_OKL.Text))) = LTrim(RTrim("SUPERVISOR EXPERT V4Contoso software smartCopyright © Microsoft 2015Supervisor forex tradingSUPERVISOR EXPERT V4SUPERVISOR EXPERT V4contato@contoso.example")) = False) Or (UCase(LTrim(RTrim(ASTY))) = UCase(LTrim(RTrim("451524870341"))) = False) Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("SUPERVISOR.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("SUPERVISOR.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' These locals hold the three accepted values for TRUKSTARFul as strings.
        Dim keipreid As String
        Dim keipreid11 As String
        Dim keipreid13 As String

        ' Assigning a Long to a String converts it implicitly, giving "432641", "432640" and
        ' "432639".
        keipreid = code + 1
        keipreid11 = code
        keipreid13 = code - 1

        ' The check fails only when TRUKSTARFul differs from all three values, because the three
        ' inequalities are joined with And. For example, "432640" passes and "432642" fails. The
        ' comparison is plain text, so "0432640" also fails.
        If TRUKSTARFul.Text <> keipreid And TRUKSTARFul.Text <> keipreid11 And TRUKSTARFul.Text <> keipreid13 Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("SUPERVISOR.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("SUPERVISOR.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If


        ' File.Exists with a bare file name looks in the process's current directory, not
        ' necessarily the folder holding the executable. It also returns False for a path it
        ' cannot check. The names on disk use an underscore, while the messages show "#".
        If IO.File.Exists("MODL_06.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#06.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#06.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        If IO.File.Exists("MODL_05.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#05.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#05.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        If IO.File.Exists("MODL_04.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#04.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#04.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        If IO.File.Exists("MODL_03.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#03.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#03.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        If IO.File.Exists("MODL_02.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#02.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#02.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1

            End If
        End If

        ' This is the last of the six existence checks. They run from MODL_06 down to MODL_01 and
        ' each one reports separately, so several missing files give several messages.
        If IO.File.Exists("MODL_01.EXE") = False Then
            If UCase(linguagem.Text) = "PORTUGUÊS" Then

                MsgBox("MODL#01.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
                society = 1

            End If


            If UCase(linguagem.Text) = "INGLES" Then

                MsgBox("MODL#01.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
                society = 1
                key_chv.Enabled = False
            End If
        End If


        ' Only one information box appears, however many checks failed. Its style 64 shows the
        ' information icon, while the earlier boxes use 16 for the critical icon.
        If society > 0 Then
            MsgBox("E-mail: contato@contoso.example" + "   " + "*** By Paulo Contoso ***" + "   " + "SOFTWARE FREE ", 64, " Contoso " + " - " + " Supervisor " + " Expert  V4 ")

        End If
        ' sair_sys is only ever raised here, never reset to 0. A value it already held stays in
        ' place when every check passes.
        If society > 0 Then
            sair_sys = 1
        End If
        ' Exit Sub keeps a normal run from falling through into the error handler below.
        Exit Sub
10:
        ' The handler restores the form caption and reports a corrupt SUPERVISOR.EXE whatever
        ' check raised the error. Unlike the normal path, it sets sair_sys without consulting
        ' society and skips the summary information box.
        Me.Text = " Supervisor  Expert  V4"

        If UCase(linguagem.Text) = "PORTUGUÊS" Then

            MsgBox("SUPERVISOR.EXE está corrompido!, reinstale os arquivos de instalação, ou substitua este arquivo por um novo.", 16, "Erro nos modulos de informações!...")
            society = 1

        End If


        If UCase(linguagem.Text) = "INGLES" Then

            MsgBox("SUPERVISOR.EXE It is corrupt!, reinstall the installation files, or replace this file by a new one.", 16, "Error in modules of information!...")
            society = 1

        End If
        sair_sys = 1
        Exit Sub
20:
    End Sub
End Class
