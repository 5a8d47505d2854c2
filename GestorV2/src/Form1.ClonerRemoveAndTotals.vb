' Keeps a cloner server list in sync with a text file, polls two text files for totals on a timer,
' and builds a status message from a key file. The list box LISTAR_SERV_CLONER is shared: the
' click handler rewrites it and MODLE_04.DLL, and the timer only reads totals while it holds
' items. Each routine uses On Error GoTo, so any failure ends it quietly; the timer and PROTETOR
' then reset their output fields.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Swaps the selected entry for the uppercased CLONER_REAJUSTS1 text, then drops blank items by
    ''' copying them to RESERV1 and back. It then rewrites MODLE_04.DLL with one uppercased item per
    ''' line. FileMode.Create truncates the file each time, so the file matches the list.
    ''' </summary>
    Private Sub clonet_remov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clonet_remov.Click
        On Error GoTo 10
        Dim CONTADOR As Long = 0
        Dim CONTADOR1 As Long
        ' With nothing selected, neither the list nor the file changes.
        If LISTAR_SERV_CLONER.Text <> "" Then
            LISTAR_SERV_CLONER.Items.Remove(LISTAR_SERV_CLONER.Text)
            LISTAR_SERV_CLONER.Items.Add(UCase(CLONER_REAJUSTS1.Text))
            LISTAR_SERV_CLONER.Refresh()
            RESERV1.Items.Clear()
            For CONTADOR = 0 To LISTAR_SERV_CLONER.Items.Count - 1
                If RTrim(LTrim(LISTAR_SERV_CLONER.Items.Item(CONTADOR))) <> "" Then
                    RESERV1.Items.Add(LISTAR_SERV_CLONER.Items.Item(CONTADOR))
                End If
            Next
            CONTADOR = 0
            LISTAR_SERV_CLONER.Items.Clear()
            For CONTADOR = 0 To RESERV1.Items.Count - 1
                If RTrim(LTrim(RESERV1.Items.Item(CONTADOR))) <> "" Then
                    LISTAR_SERV_CLONER.Items.Add(RESERV1.Items.Item(CONTADOR))
                End If
            Next
            CONTADOR1 = 0
            Dim meuarquivo As New FileStream("MODLE_04.DLL", FileMode.Create)
            Dim escritorAC As New StreamWriter(meuarquivo)
            CONTADOR1 = 0
            For CONTADOR1 = 0 To LISTAR_SERV_CLONER.Items.Count - 1
                If (UCase(LISTAR_SERV_CLONER.Items.Item(CONTADOR1)) <> "") And (UCase(LISTAR_SERV_CLONER.Items.Item(CONTADOR1)) <> " ") And (UCase(LISTAR_SERV_CLONER.Items.Item(CONTADOR1)) <> "   ") Then
                    escritorAC.WriteLine(UCase(LISTAR_SERV_CLONER.Items.Item(CONTADOR1)))
                End If
            Next
            escritorAC.Close()
        End If
10:
    End Sub


    ''' <summary>
    ''' Turns the LED green, then red while cloning is active and the list is not empty. It then
    ''' copies the first line of MODLE_14.DLL and MODLE_15.DLL into the two total fields. If a file
    ''' is missing, that field keeps its previous value.
    ''' </summary>
    Private Sub LER_REDE_SCRAVA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LER_REDE_SCRAVA.Tick
        On Error GoTo 10
        LED_STS_LAN_CLONER.BackColor = Color.Green
        If ativ_cloner.Checked = True Then
            If LISTAR_SERV_CLONER.Items.Count > 0 Then
                LED_STS_LAN_CLONER.BackColor = Color.Red
                Dim meuarquivo1001 As FileStream
                Dim leitorAC1001 As StreamReader
                If (File.Exists("MODLE_14.DLL")) Then
                    meuarquivo1001 = New FileStream("MODLE_14.DLL", FileMode.Open)
                    leitorAC1001 = New StreamReader(meuarquivo1001)
                    VALOR_COMP_LAN.Text = leitorAC1001.ReadLine
                    leitorAC1001.Close()
                End If
                If (File.Exists("MODLE_15.DLL")) Then
                    meuarquivo1001 = New FileStream("MODLE_15.DLL", FileMode.Open)
                    leitorAC1001 = New StreamReader(meuarquivo1001)
                    VALOR_VEND_LAN.Text = leitorAC1001.ReadLine
                    leitorAC1001.Close()
                End If
                If (File.Exists("MODL_01.EXE")) Then
                    ' Wait is False, so the tick returns at once, and each tick starts the program
                    ' again while the file exists.
                    Shell("MODL_01.EXE", AppWinStyle.MinimizedFocus, False)
                End If
            Else
                VALOR_COMP_LAN.Text = 0
                VALOR_VEND_LAN.Text = 0
            End If
        Else
            VALOR_COMP_LAN.Text = 0
            VALOR_VEND_LAN.Text = 0
        End If
        ' Jumps past the error label so values read on success are not overwritten with 0.
        GoTo 20
10:
        VALOR_COMP_LAN.Text = 0
        VALOR_VEND_LAN.Text = 0
20:
    End Sub
    ''' <summary>
    ''' Does nothing once _NON_ holds text. Unless MD_teste is checked, it hides PROTECT.KEY in the
    ''' LOCAL_SERV folder and loads the file's first line into _NON_.
    ''' </summary>
    Private Sub PROTETOR()
        On Error GoTo 10
        Dim contador As Long = 0
        If _NON_.Text = "" Then
            Dim contador1 As Long = 0
            If MD_teste.Checked = False Then
                If (File.Exists(LOCAL_SERV.Text & "PROTECT.KEY")) Then
                    SetAttr(LOCAL_SERV.Text & "PROTECT.KEY", FileAttribute.Hidden)
                    Dim meuarquivo As New FileStream(LOCAL_SERV.Text & "PROTECT.KEY", FileMode.Open)
                    Dim escritorAC As New StreamReader(meuarquivo)
                    _NON_.Text = escritorAC.ReadLine
                    escritorAC.Close()
                End If
            End If
            TIP_ACT.Text = "R"
            ' Mid returns an empty string past the end of the text, so 300 start positions cover
            ' any key up to 303 characters. A match anywhere changes TIP_ACT from R to D.
            For contador = 1 To 300
                If UCase(Mid(_NON_.Text, contador, 4)) = UCase("IKZS") Then
                    TIP_ACT.Text = "D"
                End If
            Next
            contador = 0
            For contador = 1 To 300
                If UCase(Mid(_NON_.Text, 4, contador)) = UCase("IKZS") Then
                    TIP_ACT.Text = "D"
                End If
            Next
            contador1 = 0
            MSG_SERV.Text = ""
            contador = 0
            For contador = 1 To 300
                If Mid(_NON_.Text, contador, 1) = "#" Then
                    contador1 = contador1 + 1
                End If
                If contador1 < 2 Then
                    MSG_SERV.Text = MSG_SERV.Text & Mid(_NON_.Text, contador, 1)
                End If
            Next
            MSG_SERV.Text = MSG_SERV.Text & "#"
            MSG_SERV.Text = MSG_SERV.Text & TIP_ACT.Text
        End If
        GoTo 20
10:
        ' Clearing _NON_ makes the next call read the key file again.
        _NON_.Text = ""
        TIP_ACT.Text = ""
        MSG_SERV.Text = ""
20:
    End Sub

End Class
