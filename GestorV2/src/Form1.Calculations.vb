' Computes three money figures from the shared fields spready, Spreads_reajust and riscol and from
' the lot and ratio text boxes, and writes each into a label as a "$ " string whose comma decimal
' part is padded to two digits. calk_02 shows the adjusted spread alone, calk_03 adds riscol to it
' as a total risk, and calk_04 derives profit figures from riscol, the lots and RSK_REC. Each
' method converts text box contents to numbers implicitly, and on any runtime error jumps to label
' 10 at its end, keeping whatever it had already written. The methods read the same fields but do
' not call or depend on each other, so they can run in any order; calk_02 also stores a per-lot
' spread in spredy_ja.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "CALK_02 SPREADSVALOR"

    ''' <summary>
    ''' Shows spready divided by Spreads_reajust in spredyx; for a negative spread the label keeps
    ''' its previous text and the decimal padding below is skipped.
    ''' </summary>
    Private Sub calk_02()

        ' A failed conversion, such as a non-numeric lotss.Text, jumps straight to the end and
        ' leaves spredy_ja and spredyx as they were.
        On Error GoTo 10

        Dim zz2 As Integer = 0

        ' Per-lot spread: with spready 30, Spreads_reajust 10 and lotss "2" this stores 1.5.
        spredy_ja = spready / Spreads_reajust / lotss.Text

        If spready > 0 Then
            spredyx.Text = "$ " & spready / Spreads_reajust
        End If

        If spready = 0 Then
            spredyx.Text = "$ 0"
        End If

        ' Positions 1 to 20 are checked for a comma, the decimal separator the number gets when
        ' turned into text under a comma culture; zz2 becomes 1 if any is found. Mid past the end
        ' of the text matches nothing, so short texts scan without error.
        If Mid(spredyx.Text, 1, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 2, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 3, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 4, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 5, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 6, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 7, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 8, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 9, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 10, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 11, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 12, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 13, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 14, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 15, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 16, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 17, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 18, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 19, 1) = "," Then
            zz2 = 1
        End If

        If Mid(spredyx.Text, 20, 1) = "," Then
            zz2 = 1
        End If

        If spready > 0 Then

            ' A whole amount has no comma, so "$ 7" gets ",00" appended and becomes "$ 7,00".
            If zz2 = 0 Then
                spredyx.Text = spredyx.Text & ",00"
            End If

            Dim z3 As Long = 1

            ' zz1 counts digits in characters 1 to 10 and resets at each comma, so after the loop
            ' it holds the digits after the last comma within that range; digits past position 10
            ' are not counted.
            Dim zz1 As Long = 0

1:          If Mid(spredyx.Text, z3, 1) = "0" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "1" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "2" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "3" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "4" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "5" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "6" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "7" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "8" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "9" Then
                zz1 = zz1 + 1
            End If

            If Mid(spredyx.Text, z3, 1) = "," Then
                zz1 = 0

            End If

            ' Jumps back to label 1 until z3 passes 10, so exactly ten positions are examined.
            z3 = z3 + 1

            If z3 > 10 Then
            Else
                GoTo 1
            End If

            ' One decimal digit gets a trailing zero: "$ 12,5" scans 1 and 2 (zz1 is 2), then the
            ' comma (0), then 5 (1), so it becomes "$ 12,50". Two or more decimals are left
            ' unchanged.
            If zz1 = 1 Then
                spredyx.Text = spredyx.Text & "0"
            End If

        End If
10:

    End Sub

#End Region

#Region "CALK_03 RISCTOTALVALOR"

    ''' <summary>
    ''' Shows the total risk, riscol plus the adjusted spread, in tot_risc with the same padding,
    ''' and puts the unformatted sum in tot_risc_zx.
    ''' </summary>
    Private Sub calk_03()

        On Error GoTo 10

        Dim zz2 As Integer = 0

        ' Both labels are reset first, so when spready is zero or negative they read "$ 0" and 0
        ' instead of a stale value.
        tot_risc.Text = "$ 0"
        tot_risc_zx.Text = 0


        If spready > 0 Then
            ' With riscol 20, spready 30 and Spreads_reajust 10 the label becomes "$ 23" and later
            ' "$ 23,00", while tot_risc_zx gets 23.
            tot_risc.Text = "$ " & (riscol + (spready / Spreads_reajust))
            tot_risc_zx.Text = riscol + (spready / Spreads_reajust)
        End If

        ' This scan runs even when spready is not positive, but zz2 is used only in the positive
        ' branch below.
        If Mid(tot_risc.Text, 1, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 2, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 3, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 4, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 5, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 6, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 7, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 8, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 9, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 10, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 11, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 12, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 13, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 14, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 15, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 16, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 17, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 18, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 19, 1) = "," Then
            zz2 = 1
        End If

        If Mid(tot_risc.Text, 20, 1) = "," Then
            zz2 = 1
        End If

        If spready > 0 Then

            If zz2 = 0 Then
                tot_risc.Text = tot_risc.Text & ",00"
            End If

            Dim z3 As Long = 1

            Dim zz1 As Long = 0

1:          If Mid(tot_risc.Text, z3, 1) = "0" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "1" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "2" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "3" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "4" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "5" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "6" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "7" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "8" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "9" Then
                zz1 = zz1 + 1
            End If

            If Mid(tot_risc.Text, z3, 1) = "," Then
                zz1 = 0

            End If

            z3 = z3 + 1

            If z3 > 10 Then
            Else
                GoTo 1
            End If

            If zz1 = 1 Then
                tot_risc.Text = tot_risc.Text & "0"
            End If

            ' A stop loss of 0 replaces the amount with a 100% marker; this happens only for a
            ' positive spread, and a non-numeric STOPLOSS.Text jumps to the end, leaving the
            ' padded amount.
            If STOPLOSS.Text = 0 Then
                tot_risc.Text = "$  100%"
            End If
        End If


10:

    End Sub

#End Region

#Region "LUCRO CALCULADOR"

    ''' <summary>
    ''' Computes the profit figures: calkz1 gets riscol times lots times RSK_REC, tot_lucro_tr gets
    ''' riscol times lots, and tot_lucro shows riscol times RSK_REC in the padded money format.
    ''' </summary>
    Private Sub calk_04()

        On Error GoTo 10

        Dim z3 As Long = 0

        Dim zp As Double = 0

        Dim zz2 As Integer = 0

        ' Example: riscol 10, lotss "3" and RSK_REC "2" give zp 60, tot_lucro_tr "30" and
        ' tot_lucro "$ 20,00".
        zp = (riscol * lotss.Text) * RSK_REC.Text

        calkz1.Text = zp

        ' Because "$ 0" is set before the test below, that test's second half holds only when
        ' riscol times RSK_REC is 0.
        tot_lucro.Text = "$ 0"

        ' When tot_lucro_tr already holds riscol times lots and the profit is zero, the whole
        ' update is skipped and tot_lucro keeps "$ 0". Each string comparison yields a Boolean
        ' that is then compared to True, and And evaluates both sides.
        If tot_lucro_tr.Text = (riscol * lotss.Text).ToString = True And tot_lucro.Text = "$ " & riscol * RSK_REC.Text = True Then

        Else

            ' Records riscol times lots, which the test above compares against on the next call.
            tot_lucro_tr.Text = (riscol * lotss.Text).ToString

            ' For a spread of zero or less, tot_lucro stays "$ 0" and no padding is applied.
            If spready > 0 Then
                tot_lucro.Text = "$ " & riscol * RSK_REC.Text
            End If

            If Mid(tot_lucro.Text, 1, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 2, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 3, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 4, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 5, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 6, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 7, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 8, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 9, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 10, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 11, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 12, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 13, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 14, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 15, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 16, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 17, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 18, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 19, 1) = "," Then
                zz2 = 1
            End If

            If Mid(tot_lucro.Text, 20, 1) = "," Then
                zz2 = 1
            End If

            If spready > 0 Then

                If zz2 = 0 Then
                    tot_lucro.Text = tot_lucro.Text & ",00"
                End If

                ' Same scan as in calk_02 with the names swapped: z31 walks positions 1 to 10
                ' while z3, set to 0 at the top, counts the digits after the last comma.
                Dim z31 As Long = 1

1:              If Mid(tot_lucro.Text, z31, 1) = "0" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "1" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "2" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "3" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "4" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "5" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "6" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "7" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "8" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "9" Then
                    z3 = z3 + 1
                End If

                If Mid(tot_lucro.Text, z31, 1) = "," Then
                    z3 = 0

                End If

                z31 = z31 + 1

                If z31 > 10 Then
                Else
                    GoTo 1
                End If

                ' A single decimal digit is padded, so "$ 7,5" becomes "$ 7,50".
                If z3 = 1 Then
                    tot_lucro.Text = tot_lucro.Text & "0"
                End If

            End If

        End If

10:

    End Sub

#End Region

End Class
