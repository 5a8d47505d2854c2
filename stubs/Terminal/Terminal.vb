' Stand-in for the trading terminal and the expert advisor running in it (a host program: not
' rebuilt, only what lets the panel run). "mono TerminalStandIn.exe FOLDER" makes FOLDER a terminal
' folder as the panel looks for it: terminal.exe (an empty marker), MQL4\Files\ and tester\files\,
' with the upper-case spellings MQL4/FILES and TESTER/FILES leading to the same folders. Then, once
' a second until stopped, it reads FOLDER/quote.txt (symbol, buy price, sell price, spread in
' points, balance; '.' decimals), opens a position for each new order file the panel or MODL_02
' leaves in either files folder, closes a side on its close file, and writes the expert advisor's
' files of that symbol into both files folders.
Imports System.IO
Imports System.Globalization
Imports System.Threading

Module Terminal

    Private ReadOnly Dot As CultureInfo = CultureInfo.InvariantCulture

    ''' <summary>One open position: the order file that opened it, its price and its lots.</summary>
    Private Class Position
        Public Order As String
        Public Price As Double
        Public Lots As Double
    End Class

    Sub Main(args As String())
        Dim root = Path.GetFullPath(args(0))
        Dim folders = {Path.Combine(root, "MQL4", "Files"), Path.Combine(root, "tester", "files")}
        For Each folder In folders
            Directory.CreateDirectory(folder)
        Next
        Link(Path.Combine(root, "MQL4", "FILES"), "Files")
        Link(Path.Combine(root, "tester", "FILES"), "files")
        Link(Path.Combine(root, "TESTER"), "tester")
        If Not File.Exists(Path.Combine(root, "terminal.exe")) Then File.WriteAllText(Path.Combine(root, "terminal.exe"), "")
        Dim quote = Path.Combine(root, "quote.txt")
        If Not File.Exists(quote) Then File.WriteAllLines(quote, {"EURUSD", "1.10020", "1.10000", "20", "1000.00"})

        Dim buys As New List(Of Position)
        Dim sells As New List(Of Position)
        Do
            Dim q = File.ReadAllLines(quote)
            Dim symbol = q(0).Trim().ToUpperInvariant()
            Dim ask = Double.Parse(q(1), Dot)
            Dim bid = Double.Parse(q(2), Dot)
            For Each folder In folders
                Open(Path.Combine(folder, symbol & ".MODLE_07D"), 1, ask, buys)
                Open(Path.Combine(folder, symbol & ".MODLE_01D"), 0, ask, buys)
                Open(Path.Combine(folder, symbol & ".MODLE_08D"), 1, bid, sells)
                Open(Path.Combine(folder, symbol & ".MODLE_02D"), 0, bid, sells)
            Next
            For Each folder In folders
                Close(folder, symbol & ".MODLE_13D", {symbol & ".MODLE_07D", symbol & ".MODLE_01D"}, folders, buys)
                Close(folder, symbol & ".MODLE_14D", {symbol & ".MODLE_08D", symbol & ".MODLE_02D"}, folders, sells)
            Next
            ' A buy is worth what selling it now gives, a sell what buying it back costs, in
            ' dollars of 100000 units a lot.
            Dim buyValue = buys.Sum(Function(p) (bid - p.Price) * p.Lots * 100000)
            Dim sellValue = sells.Sum(Function(p) (p.Price - ask) * p.Lots * 100000)
            For Each folder In folders
                File.WriteAllLines(Path.Combine(folder, symbol & ".MODLE_03D"), {q(1).Trim()})
                File.WriteAllLines(Path.Combine(folder, symbol & ".MODLE_04D"), {q(2).Trim()})
                File.WriteAllLines(Path.Combine(folder, symbol & ".MODLE_05D"), {q(3).Trim()})
                File.WriteAllLines(Path.Combine(folder, symbol & ".MODLE_06D"),
                                   {CStr(buys.Count), buyValue.ToString("0.00", Dot), CStr(sells.Count), sellValue.ToString("0.00", Dot)})
                File.WriteAllLines(Path.Combine(folder, symbol & ".MODLE_15D"), {q(4).Trim()})
                File.WriteAllLines(Path.Combine(folder, "01.MODLE_DX"), {symbol})
            Next
            Thread.Sleep(1000)
        Loop
    End Sub

    ''' <summary>Opens a position at the price for an order file not yet taken, with its lots on the given line.</summary>
    Private Sub Open(order As String, lotsLine As Integer, price As Double, side As List(Of Position))
        If Not File.Exists(order) OrElse side.Any(Function(p) p.Order = order) Then Return
        Dim lines = File.ReadAllLines(order)
        side.Add(New Position With {.Order = order, .Price = price, .Lots = Double.Parse(lines(lotsLine), Dot)})
    End Sub

    ''' <summary>On a close file, closes the side and deletes the close file and that side's order files.</summary>
    Private Sub Close(folder As String, closeFile As String, orders As String(), folders As String(), side As List(Of Position))
        If Not File.Exists(Path.Combine(folder, closeFile)) Then Return
        side.Clear()
        File.Delete(Path.Combine(folder, closeFile))
        For Each f In folders
            For Each order In orders
                File.Delete(Path.Combine(f, order))
            Next
        Next
    End Sub

    Private Sub Link(name As String, target As String)
        If Not Directory.Exists(name) Then Process.Start("ln", "-s " & target & " """ & name & """").WaitForExit()
    End Sub

End Module
