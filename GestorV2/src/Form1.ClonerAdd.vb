' Two button handlers work as a pair: the test handler and the add handler. The test handler looks
' for a file named after MOEDA_CORRENT.Text with the extension .MODLE_03D, trying four folder
' layouts under the path typed in end_clonn. When it finds one, it shows ok_clonne, stores the
' matching folder in LOCAL_SERVERS_CLONE and a copy with doubled backslashes collapsed in
' CLONER_REAJUSTS1. It then blanks end_clonn when that folder matches LOCAL_SERV in one of several
' TESTER layouts. The add handler depends on the test running first: it reads ok_clonne and
' CLONER_REAJUSTS1, appends the folder in uppercase to LISTAR_SERV_CLONER, and rewrites
' MODLE_04.DLL with the whole list.
Imports System.IO
Imports System.Threading.Thread
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TreeView
Imports System.Net.Mail
Imports System.Net.WebClient
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Test_clonet_Click(sender As Object, e As EventArgs) Handles Test_clonet.Click
        ' Any runtime error jumps straight to the end, leaving the labels and text boxes as far as
        ' they had been set.
        On Error GoTo 10

        ' Resetting first means a failed search leaves ok_clonne hidden and both path boxes empty,
        ' which the add handler then refuses.
        ok_clonne.Visible = False

        LOCAL_SERVERS_CLONE.Text = ""
        CLONER_REAJUSTS1.Text = ""
        Dim i As Long = 0


        ' This first candidate has no separator, so it only matches when end_clonn already ends in
        ' a backslash: "C:\MT4\" with "EURUSD" gives "C:\MT4\EURUSD.MODLE_03D".
        If File.Exists(end_clonn.Text & MOEDA_CORRENT.Text & ".MODLE_03D") = True Then

            ok_clonne.Visible = True
            LOCAL_SERVERS_CLONE.Text = end_clonn.Text

        ElseIf File.Exists(end_clonn.Text & "\" & MOEDA_CORRENT.Text & ".MODLE_03D") = True Then

            ok_clonne.Visible = True
            LOCAL_SERVERS_CLONE.Text = end_clonn.Text & "\"

        ElseIf File.Exists(end_clonn.Text & "\Files\" & MOEDA_CORRENT.Text & ".MODLE_03D") = True Then

            ok_clonne.Visible = True
            LOCAL_SERVERS_CLONE.Text = end_clonn.Text & "\Files\"

        ElseIf File.Exists(end_clonn.Text & "\MQL4\Files\" & MOEDA_CORRENT.Text & ".MODLE_03D") = True Then

            ok_clonne.Visible = True
            LOCAL_SERVERS_CLONE.Text = end_clonn.Text & "\MQL4\Files\"

        Else
            ' With no match, LOCAL_SERVERS_CLONE stays empty, so the loop below builds nothing and
            ' CLONER_REAJUSTS1 stays empty.
            GoTo 666


        End If

666:


        i = 0

        ' Copies the found folder one character at a time, dropping the first backslash of each
        ' adjacent pair, so "C:\MT4\\Files\" becomes "C:\MT4\Files\".
        For i = 1 To Len(LOCAL_SERVERS_CLONE.Text)

            ' The i > 1 test keeps a pair that starts at position 1, so a leading "\\" network
            ' prefix survives. Mid past the end returns an empty string, so the last character is
            ' always copied without error.
            If i > 1 And Mid(LOCAL_SERVERS_CLONE.Text, i, 1) = "\" And Mid(LOCAL_SERVERS_CLONE.Text, i + 1, 1) = "\" Then

            Else


                CLONER_REAJUSTS1.Text = CLONER_REAJUSTS1.Text & Mid(LOCAL_SERVERS_CLONE.Text, i, 1)

            End If


        Next i


        ' AQUI VAI APENAS VERIFICAR SE SE TRATA DA RAÌZ , SE É , PARA CRIAR A PASTA É MELHOR NESTE CASO USAR A PASTA PRINCIPAL.


        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            ' Every check below trims both sides and compares in uppercase. A match only blanks
            ' end_clonn; ok_clonne and CLONER_REAJUSTS1 keep their values, so adding still works.
            end_clonn.Text = ""
        End If

        ' Variants with and without a leading or trailing backslash are needed because
        ' CLONER_REAJUSTS1 ends in a backslash for the last three candidates but only sometimes
        ' for the first.
        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If


        ' These repeat the TESTER comparisons on the raw typed path, which has not had doubled
        ' backslashes collapsed.
        If UCase(LTrim(RTrim(end_clonn.Text & "\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        '-------------------------------------------------------------

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        ' Same pattern, for LOCAL_SERV pointing at an MQL4\TESTER folder.
        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\MQL4\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\MQL4\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "MQL4\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "MQL4\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If


        If UCase(LTrim(RTrim(end_clonn.Text & "\MQL4\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "\MQL4\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "MQL4\TESTER"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "MQL4\TESTER\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If


        '------------------------------------------------

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            ' Same pattern, for LOCAL_SERV pointing at a TESTER\FILES folder.
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If


        If UCase(LTrim(RTrim(end_clonn.Text & "\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If
        '-------------------------------------------------------------

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        ' Same pattern, for LOCAL_SERV pointing at an MQL4\TESTER\FILES folder.
        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\MQL4\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "\MQL4\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "MQL4\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(CLONER_REAJUSTS1.Text & "MQL4\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If


        ' Once end_clonn has been blanked by an earlier check, these compare LOCAL_SERV with the
        ' bare suffix alone.
        If UCase(LTrim(RTrim(end_clonn.Text & "\MQL4\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "\MQL4\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "MQL4\TESTER\FILES"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

        If UCase(LTrim(RTrim(end_clonn.Text & "MQL4\TESTER\FILES\"))) = UCase(LTrim(RTrim(LOCAL_SERV.Text))) Then
            end_clonn.Text = ""
        End If

10:
    End Sub

    ''' <summary>
    ''' Adds the folder chosen by the last successful test to the list and saves the whole list to
    ''' disk.
    ''' </summary>
    Private Sub clonet_add_Click(sender As Object, e As EventArgs) Handles clonet_add.Click
        ' On an error, for example when the file cannot be opened, control skips the clearing at
        ' 667 and the boxes keep their values.
        On Error GoTo 10

        Dim i As Long = 0

        ' Entries are stored in uppercase and compared in uppercase, so "c:\mt4\" is treated as a
        ' duplicate of "C:\MT4\".
        For i = 0 To LISTAR_SERV_CLONER.Items.Count - 1

            If UCase(LISTAR_SERV_CLONER.Items(i)) = UCase(CLONER_REAJUSTS1.Text) Then


                ' A duplicate skips both the list update and the file write, but the boxes are
                ' still cleared.
                GoTo 667

            End If

        Next i

        ' ok_clonne is only shown by a test that found the .MODLE_03D file, so an unsuccessful
        ' test adds nothing.
        If ok_clonne.Visible = True Then

            LISTAR_SERV_CLONER.Items.Add(UCase(CLONER_REAJUSTS1.Text))
            LISTAR_SERV_CLONER.Refresh()
            ' FileMode.Create truncates any existing file, and the relative name resolves against
            ' the current working directory. The file is rebuilt from every list entry on each
            ' add.
            Dim aFile = New FileStream("MODLE_04.DLL", FileMode.Create)
            'Creates file 

            Dim aWriter = New StreamWriter(aFile)
            'Used to write data
            i = 0
            For i = 0 To LISTAR_SERV_CLONER.Items.Count - 1

                ' Only entries that are empty or made of one or two spaces are left out; an entry
                ' of three spaces would still be written.
                If UCase(LISTAR_SERV_CLONER.Items(i)) <> "" And UCase(LISTAR_SERV_CLONER.Items(i)) <> " " And UCase(LISTAR_SERV_CLONER.Items(i)) <> "  " Then

                    aWriter.WriteLine(UCase(LISTAR_SERV_CLONER.Items(i)))

                End If

            Next i


            ' Closing the writer also closes the FileStream it wraps and flushes the lines to
            ' disk.
            aWriter.Close() ' fecha  o documento

        End If 'ok  clonne

667:

        ' Clearing all three boxes and hiding the found label forces a new test before the next add.
        end_clonn.Text = ""
        CLONER_REAJUSTS1.Text = ""
        LOCAL_SERVERS_CLONE.Text = ""
        ok_clonne.Visible = False
10:


    End Sub

End Class
