' Copies two per-symbol values into a matching pair of files for every prefix listed in
' MODLE_04.DLL, then ends the program. On load the form is hidden and Timer1 is started. The four
' readers then fill LISTAR_SERV_CLONER, MOEDA_CORRENT, COMP_PROFIT and VEND_PROFIT, and these
' controls are the only state shared with the copy loop. The readers must run in this order,
' because the last two build their file names from MOEDA_CORRENT.Text.
Imports System.IO

Public Class Form1

#Region " LER ULTIMO SERVIDOR CONFIGURADO "
    ''' <summary>
    ''' Rebuilds the prefix list from MODLE_04.DLL, upper-casing each line; any error leaves
    ''' whatever was added so far.
    ''' </summary>
    Private Sub LER_SERVES()
        On Error GoTo ERRO

        LISTAR_SERV_CLONER.Items.Clear()

        If File.Exists("MODLE_04.DLL") = True Then
            Dim ARQUIVO2 As New FileStream("MODLE_04.DLL", FileMode.Open, FileAccess.Read)
            Dim LER2 As New StreamReader(ARQUIVO2)
            Dim TEXT2 As String
            ' At most 100 lines are read, so entries past the hundredth are ignored, and reads
            ' past end of file add nothing.
            Dim TIC2 As Long = 1
            Do
                TEXT2 = ""
                TEXT2 = UCase(LER2.ReadLine)
                ' Only empty, one-space and two-space lines are skipped; a line of three spaces
                ' would still become an entry.
                If TEXT2 <> "" And TEXT2 <> " " And TEXT2 <> "  " Then
                    LISTAR_SERV_CLONER.Items.Add(TEXT2)
                End If
                TEXT2 = ""
                TIC2 = TIC2 + 1
            Loop Until TIC2 > 100
            LER2.Close()
        End If

ERRO:
    End Sub
#End Region

#Region " LER ULTIMO SYMBOL CONFIGURADO "
    ''' <summary>
    ''' Takes just the first line of MODLE_05.DLL as the symbol, upper-cased, or leaves the box
    ''' empty.
    ''' </summary>
    Private Sub LER_SYMBOL()
        On Error GoTo ERRO
        MOEDA_CORRENT.Text = ""
        If File.Exists("MODLE_05.DLL") = True Then
            Dim ARQUIVO2 As New FileStream("MODLE_05.DLL", FileMode.Open, FileAccess.Read)
            Dim LER2 As New StreamReader(ARQUIVO2)
            Dim TEXT2 As String = ""
            TEXT2 = UCase(LER2.ReadLine)
            If TEXT2 <> "" And TEXT2 <> " " And TEXT2 <> "  " Then
                MOEDA_CORRENT.Text = TEXT2
            End If
            TEXT2 = ""
            LER2.Close()
        End If
ERRO:
    End Sub
#End Region

#Region " LER ULTIMA CONFIGURACAO DE FECHAMENTO AUTOMATICO "
    Private Sub LER_AUTO_POSI_COMP()
        On Error GoTo ERRO

        COMP_PROFIT.Text = ""

        ' For symbol EURUSD this opens EURUSD.MODLE_09D in the working directory.
        If File.Exists(MOEDA_CORRENT.Text & ".MODLE_09D") = True Then
            Dim ARQUIVO2 As New FileStream(MOEDA_CORRENT.Text & ".MODLE_09D", FileMode.Open, FileAccess.Read)
            Dim LER2 As New StreamReader(ARQUIVO2)
            Dim TEXT2 As String = ""
            TEXT2 = UCase(LER2.ReadLine)
            If TEXT2 <> "" And TEXT2 <> " " And TEXT2 <> "  " Then
                COMP_PROFIT.Text = TEXT2
            End If
            TEXT2 = ""
            LER2.Close()
        End If

ERRO:
    End Sub
#End Region

#Region " LER ULTIMA CONFIGURACAO DE FECHAMENTO AUTOMATICO "
    ''' <summary>
    ''' Same as the reader above, but for the .MODLE_10D file feeding VEND_PROFIT.
    ''' </summary>
    Private Sub LER_AUTO_POSI_VEND()
        On Error GoTo ERRO

        VEND_PROFIT.Text = ""

        If File.Exists(MOEDA_CORRENT.Text & ".MODLE_10D") = True Then
            Dim ARQUIVO2 As New FileStream(MOEDA_CORRENT.Text & ".MODLE_10D", FileMode.Open, FileAccess.Read)
            Dim LER2 As New StreamReader(ARQUIVO2)
            Dim TEXT2 As String = ""
            TEXT2 = UCase(LER2.ReadLine)
            If TEXT2 <> "" And TEXT2 <> " " And TEXT2 <> "  " Then
                VEND_PROFIT.Text = TEXT2
            End If
            TEXT2 = ""
            LER2.Close()
        End If

ERRO:
    End Sub
#End Region

#Region " FORM LOAD "
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERRO
        '****************************************************
        Me.Visible = False

        '****************************************************
        Timer1.Enabled = True
        '****************************************************
        LER_SERVES()
        LER_SYMBOL()
        LER_AUTO_POSI_COMP()
        LER_AUTO_POSI_VEND()
        '****************************************************
        If MOEDA_CORRENT.Text <> "" Then

            ' Copying happens only when all four values were found; otherwise nothing is written.
            If LISTAR_SERV_CLONER.Items.Count > 0 Then

                If COMP_PROFIT.Text <> "" Then

                    If VEND_PROFIT.Text <> "" Then

                        For TICK As Long = 0 To LISTAR_SERV_CLONER.Items.Count() - 1
                            ' Prefix and symbol are joined with no separator, so prefix C:\A\ with
                            ' symbol EURUSD gives C:\A\EURUSD.MODLE_09D; FileMode.Create
                            ' overwrites an existing file.
                            Dim ARQUIVO As New FileStream(LISTAR_SERV_CLONER.Items.Item(TICK) & MOEDA_CORRENT.Text & ".MODLE_09D", FileMode.Create)
                            Dim GRAVAR As New StreamWriter(ARQUIVO)
                            GRAVAR.WriteLine(COMP_PROFIT.Text)
                            GRAVAR.Close()

                            Dim ARQUIVO2 As New FileStream(LISTAR_SERV_CLONER.Items.Item(TICK) & MOEDA_CORRENT.Text & ".MODLE_10D", FileMode.Create)
                            Dim GRAVAR2 As New StreamWriter(ARQUIVO2)
                            GRAVAR2.WriteLine(VEND_PROFIT.Text)
                            GRAVAR2.Close()
                        Next

                    End If

                End If

            End If

        End If
        '***************************************************
        Exit Sub
' Any error during load terminates the whole application instead of showing the form.
ERRO:
        End

    End Sub
#End Region

    ''' <summary>
    ''' The handler falls straight through to End, so the first tick closes the program once loading
    ''' has finished.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo ERRO

ERRO:
        End
    End Sub

End Class
