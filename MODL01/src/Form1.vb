''' <summary>
''' Totals buy and sell values across several terminals and writes them to two files, doing all the
''' work in the form's Load event while the form stays hidden. LER_SERVES fills LISTAR_SERV_CLONER
''' with name prefixes and LER_SYMBOL puts a symbol into MOEDA_CORRENT. Both must run before the
''' sums, because each data file name is a prefix, then the symbol, then ".MODLE_06D". Each data
''' file is read twice into parallel list boxes, and a value is added only where both reads match.
''' The totals go to MODLE_14.DLL and MODLE_15.DLL, and then the process ends.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Makes exactly 100 ReadLine calls, so lines after the 100th are ignored. Past the end of the
    ''' file ReadLine returns Nothing, which VB compares equal to "", so those reads are skipped
    ''' along with blank, one-space and two-space lines. Kept lines are uppercased. An error jumps
    ''' to label 10 and keeps whatever was added so far.
    ''' </summary>
    Private Sub LER_SERVES()
        On Error GoTo 10

        LISTAR_SERV_CLONER.Items.Clear()
        If System.IO.File.Exists("MODLE_04.DLL") = True Then
            Dim t As System.IO.FileStream = New System.IO.FileStream("MODLE_04.DLL", System.IO.FileMode.Open)
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(t)
            Dim sx As String = ""
            Dim i As Long = 0
            i = 1
            Do
                sx = ""
                sx = UCase(sr.ReadLine)
                If sx <> "" And sx <> " " And sx <> "  " Then
                    LISTAR_SERV_CLONER.Items.Add(sx)
                End If
                sx = ""
                i = i + 1
            Loop Until i > 100
            sr.Close()
        End If

10:

    End Sub
    ''' <summary>
    ''' Only the first line of MODLE_05.DLL is used, uppercased. A missing file, a blank line or an
    ''' error leaves MOEDA_CORRENT empty, and Form1_Load then writes zero totals.
    ''' </summary>
    Private Sub LER_SYMBOL()
        On Error GoTo 10
        MOEDA_CORRENT.Text = ""
        If System.IO.File.Exists("MODLE_05.DLL") = True Then
            Dim t As System.IO.FileStream = New System.IO.FileStream("MODLE_05.DLL", System.IO.FileMode.Open)
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(t)
            Dim sx As String = ""
            sx = ""
            sx = UCase(sr.ReadLine)
            If sx <> "" And sx <> " " And sx <> "  " Then MOEDA_CORRENT.Text = sx
            sx = ""
            sr.Close()
        End If

10:
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo 10
        ' The form is hidden and the whole job runs in this handler. The End after the output
        ' files are written stops the process, so the form is never shown.
        Me.Visible = False


        VALOR_COMP_LAN.Text = 0
        VALOR_VEND_LAN.Text = 0
        SOMADOR_ORDS_VEND_ESCRAVY.Items.Clear()
        SOMADOR_ORDS_COMP_ESCRAVY.Items.Clear()
        SOMADOR_ORDS_VEND_ESCRAVY_X.Items.Clear()
        SOMADOR_ORDS_COMP_ESCRAVY_X.Items.Clear()

        LER_SERVES()
        LER_SYMBOL()


        ' With no prefix or with a blank symbol no data file can be named, so the Else branch sets
        ' both totals to 0.
        If LISTAR_SERV_CLONER.Items.Count > 0 And MOEDA_CORRENT.Text <> "" And MOEDA_CORRENT.Text <> " " Then


            SOMADOR_ORDS_COMP_ESCRAVY.Items.Clear()
            SOMADOR_ORDS_VEND_ESCRAVY.Items.Clear()
            SOMADOR_ORDS_COMP_ESCRAVY_X.Items.Clear()
            SOMADOR_ORDS_VEND_ESCRAVY_X.Items.Clear()


            Dim i_serv As Long

            For i_serv = 0 To (LISTAR_SERV_CLONER.Items.Count - 1)
                ' A terminal whose file is missing is left out of both lists and of the sums.
                If System.IO.File.Exists(LISTAR_SERV_CLONER.Items.Item(i_serv) & MOEDA_CORRENT.Text & ".MODLE_06D") = False Then Continue For

                ' For prefix ABC and symbol XYZ the file opened is ABCXYZ.MODLE_06D. The buy value
                ' comes from its second line and the sell value from its fourth.
                Dim t As System.IO.FileStream = New System.IO.FileStream(LISTAR_SERV_CLONER.Items.Item(i_serv) & MOEDA_CORRENT.Text & ".MODLE_06D", System.IO.FileMode.Open)
                Dim sr As System.IO.StreamReader = New System.IO.StreamReader(t)

                sr.ReadLine() ' buy count, not summed


                ' Appending "" turns Nothing from a short file into "", which the summing loop
                ' skips. Swapping the point for a comma makes "1.5" read as 1.5 under pt-BR.
                Dim SOMADOR_ORDS_COMP As String = sr.ReadLine & ""
                SOMADOR_ORDS_COMP = SOMADOR_ORDS_COMP.Replace(".", ",")
                SOMADOR_ORDS_COMP_ESCRAVY.Items.Add(SOMADOR_ORDS_COMP)

                sr.ReadLine() ' sell count, not summed

                Dim SOMADOR_ORDS_VEND As String = sr.ReadLine & ""
                SOMADOR_ORDS_VEND = SOMADOR_ORDS_VEND.Replace(".", ",")
                SOMADOR_ORDS_VEND_ESCRAVY.Items.Add(SOMADOR_ORDS_VEND)

                sr.Close()


            Next

            ' The second pass uses the same existence test as the first, so entry i of each _X
            ' list comes from the same file as entry i of the first lists.
            For i_serv = 0 To (LISTAR_SERV_CLONER.Items.Count - 1)
                If System.IO.File.Exists(LISTAR_SERV_CLONER.Items.Item(i_serv) & MOEDA_CORRENT.Text & ".MODLE_06D") = False Then Continue For

                Dim t As System.IO.FileStream = New System.IO.FileStream(LISTAR_SERV_CLONER.Items.Item(i_serv) & MOEDA_CORRENT.Text & ".MODLE_06D", System.IO.FileMode.Open)
                Dim sr As System.IO.StreamReader = New System.IO.StreamReader(t)
                sr.ReadLine()
                Dim SOMADOR_ORDS_COMP_X As String = ""
                SOMADOR_ORDS_COMP_X = sr.ReadLine & ""
                SOMADOR_ORDS_COMP_X = SOMADOR_ORDS_COMP_X.Replace(".", ",")
                SOMADOR_ORDS_COMP_ESCRAVY_X.Items.Add(SOMADOR_ORDS_COMP_X)
                sr.ReadLine()
                Dim SOMADOR_ORDS_VENDS_X As String = sr.ReadLine & ""
                SOMADOR_ORDS_VENDS_X = SOMADOR_ORDS_VENDS_X.Replace(".", ",")
                SOMADOR_ORDS_VEND_ESCRAVY_X.Items.Add(SOMADOR_ORDS_VENDS_X)
                sr.Close()
            Next


            Dim i_comp As Long
            Dim i_vend As Long

            VALOR_COMP_LAN.Text = "0"

            For i_comp = 0 To SOMADOR_ORDS_COMP_ESCRAVY.Items.Count - 1
                ' An account counts only if both reads agree. A file rewritten between the passes,
                ' or one too short to hold the value, is left out of the sum.
                If SOMADOR_ORDS_COMP_ESCRAVY.Items(i_comp) = SOMADOR_ORDS_COMP_ESCRAVY_X.Items(i_comp) And SOMADOR_ORDS_COMP_ESCRAVY.Items(i_comp) <> "" Then
                    ' Read with a decimal comma, whatever the machine's culture.
                    Dim COMPRAD_ESCRAV_FINAL As Double = Convert.ToDouble(SOMADOR_ORDS_COMP_ESCRAVY.Items(i_comp), New System.Globalization.CultureInfo("pt-BR"))
                    ' With a String and a Double, + adds numerically: the text is converted to a
                    ' number, the value is added, and the result is stored back as text. Values
                    ' 1.5 and 2.25 take the total from 0 to 1.5 and then to 3.75.
                    VALOR_COMP_LAN.Text = VALOR_COMP_LAN.Text + COMPRAD_ESCRAV_FINAL
                End If
            Next


            VALOR_VEND_LAN.Text = "0"

            For i_vend = 0 To SOMADOR_ORDS_VEND_ESCRAVY.Items.Count - 1
                If SOMADOR_ORDS_VEND_ESCRAVY.Items(i_vend) = SOMADOR_ORDS_VEND_ESCRAVY_X.Items(i_vend) And SOMADOR_ORDS_VEND_ESCRAVY.Items(i_vend) <> "" Then
                    Dim VEND_ESCRAV_FINAL As Double = Convert.ToDouble(SOMADOR_ORDS_VEND_ESCRAVY.Items(i_vend), New System.Globalization.CultureInfo("pt-BR"))
                    VALOR_VEND_LAN.Text = VALOR_VEND_LAN.Text + VEND_ESCRAV_FINAL
                End If
            Next
        Else
            VALOR_COMP_LAN.Text = 0
            VALOR_VEND_LAN.Text = 0
            If SOMADOR_ORDS_VEND_ESCRAVY.Items.Count > 0 Then SOMADOR_ORDS_VEND_ESCRAVY.Items.Clear()
            If SOMADOR_ORDS_COMP_ESCRAVY.Items.Count > 0 Then SOMADOR_ORDS_COMP_ESCRAVY.Items.Clear()
        End If


        GoTo 20

10:
        ' Any error raised above lands here. Both totals become 0, and the output files below are
        ' still written.
        VALOR_COMP_LAN.Text = 0
        VALOR_VEND_LAN.Text = 0

20:

        ' FileMode.Create replaces any earlier file, so each run leaves a single line holding the
        ' current total text in MODLE_14.DLL and in MODLE_15.DLL.
        Dim fs_comp As System.IO.FileStream = New System.IO.FileStream("MODLE_14.DLL", System.IO.FileMode.Create)
        Dim sw_comp As System.IO.StreamWriter = New System.IO.StreamWriter(fs_comp)
        sw_comp.WriteLine(VALOR_COMP_LAN.Text)
        sw_comp.Close()

        Dim fs_vend As System.IO.FileStream = New System.IO.FileStream("MODLE_15.DLL", System.IO.FileMode.Create)
        Dim sw_vend As System.IO.StreamWriter = New System.IO.StreamWriter(fs_vend)
        sw_vend.WriteLine(VALOR_VEND_LAN.Text)
        sw_vend.Close()

        End

    End Sub

    ''' <summary>
    ''' Ends the process as soon as it fires, and this handler writes neither output file.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        End

    End Sub

End Class
