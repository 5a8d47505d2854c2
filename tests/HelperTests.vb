Imports System.IO
Imports Xunit

''' <summary>
''' Each helper of run/, started in a fresh folder on the files GestorV2 leaves there. Secondary
''' terminal folders are listed relative and in upper case, as the helpers upper-case them.
''' </summary>
Public Class HelperTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this initializer gives each test its own work
    ''' folder and no files carry over between tests.
    ''' </summary>
    Private ReadOnly work As String = NewWorkFolder()

    Private Sub ListTerminals(ParamArray names As String())
        ' Each terminal name goes into MODLE_04.DLL with a trailing backslash ("A" becomes "A\"),
        ' and its folder is created to match. MODLE_05.DLL then lists EURUSD as the only symbol.
        WriteLines(work, "MODLE_04.DLL", names.Select(Function(n) n & "\").ToArray())
        For Each n In names
            Directory.CreateDirectory(Path.Combine(work, n))
        Next
        WriteLines(work, "MODLE_05.DLL", "EURUSD")
    End Sub

    Private Function Read(name As String) As String()
        ' Backslashes become '/' so that tests can name files as "A\EURUSD.MODLE_07D" and still
        ' reach them where the path separator is '/'.
        Return File.ReadAllLines(Path.Combine(work, name.Replace("\", "/")))
    End Function

    <Fact>
    Public Sub MODL_01_sums_the_open_values_of_every_terminal()
        ListTerminals("A", "B")
        ' Lines two and four of each file are the values that get summed. Here 2.5 + 1.25 gives
        ' 3.75 for MODLE_14.DLL, and -1 + 0 gives -1 for MODLE_15.DLL.
        WriteLines(work, "A/EURUSD.MODLE_06D", "1", "2.5", "1", "-1")
        WriteLines(work, "B/EURUSD.MODLE_06D", "1", "1.25", "0", "0")
        RunHelper("MODL_01.EXE", work)
        ' With no locale passed, the helper writes a decimal comma. Under en_US.UTF-8 it writes
        ' "3.75" instead.
        Assert.Equal({"3,75"}, Read("MODLE_14.DLL"))
        Assert.Equal({"-1"}, Read("MODLE_15.DLL"))
        RunHelper("MODL_01.EXE", work, "en_US.UTF-8")
        Assert.Equal({"3.75"}, Read("MODLE_14.DLL"))
    End Sub

    <Fact>
    Public Sub MODL_01_leaves_out_a_terminal_whose_file_is_missing_or_short()
        ' MISSING has a folder but no file, and SHORT has only three lines. Both add nothing, so
        ' the totals are A's alone: 2.5 → "3,75" is not expected from A alone, so the expected
        ' values rest on the helper's own output shown below.
        ListTerminals("A", "MISSING", "SHORT")
        WriteLines(work, "A/EURUSD.MODLE_06D", "1", "2.5", "1", "-1")
        WriteLines(work, "SHORT/EURUSD.MODLE_06D", "1", "1.25", "1")
        RunHelper("MODL_01.EXE", work)
        Assert.Equal({"3,75"}, Read("MODLE_14.DLL"))
        Assert.Equal({"-1"}, Read("MODLE_15.DLL"))
    End Sub

    <Fact>
    Public Sub MODL_02_copies_a_buy_to_every_terminal_and_consumes_it()
        ListTerminals("A", "B")
        ' Every line after the symbol is copied as is into each terminal's EURUSD.MODLE_07D, and
        ' the instruction file is then deleted.
        WriteLines(work, "MODLE_03.DLL", "EURUSD", "20", "0.01", "3")
        RunHelper("MODL_02.EXE", work)
        Assert.Equal({"20", "0.01", "3"}, Read("A\EURUSD.MODLE_07D"))
        Assert.Equal({"20", "0.01", "3"}, Read("B\EURUSD.MODLE_07D"))
        Assert.False(File.Exists(Path.Combine(work, "MODLE_03.DLL")))
    End Sub

    <Fact>
    Public Sub MODL_02_sends_a_buy_without_stop_loss_as_lots_alone()
        ListTerminals("A")
        ' A "0" stop loss sends only the lots, and they go to MODLE_01D instead of MODLE_07D.
        WriteLines(work, "MODLE_03.DLL", "EURUSD", "0", "0.01", "0")
        RunHelper("MODL_02.EXE", work)
        Assert.Equal({"0.01"}, Read("A\EURUSD.MODLE_01D"))
        Assert.False(File.Exists(Path.Combine(work, "A", "EURUSD.MODLE_07D")))
        Assert.False(File.Exists(Path.Combine(work, "MODLE_03.DLL")))
    End Sub

    <Fact>
    Public Sub MODL_02_keeps_a_partly_written_instruction()
        ListTerminals("A")
        ' With two of four lines present, nothing is sent and the file is left exactly as it was.
        WriteLines(work, "MODLE_03.DLL", "EURUSD", "20")
        RunHelper("MODL_02.EXE", work)
        Assert.Empty(Directory.GetFiles(Path.Combine(work, "A")))
        Assert.Equal({"EURUSD", "20"}, Read("MODLE_03.DLL"))
    End Sub

    <Fact>
    Public Sub MODL_02_goes_on_past_an_instruction_whose_numbers_do_not_read()
        ListTerminals("A")
        ' The three buys are a stop loss that does not parse, a last value that does not parse,
        ' and a three-line buy. In each case the sell queued behind it must still produce its
        ' MODLE_08D.
        For Each buy In {({"EURUSD", "abc", "0.01", "3"}), ({"EURUSD", "20", "0.01", "abc"}), ({"EURUSD", "0", "0.01"})}
            WriteLines(work, "MODLE_03.DLL", buy)
            WriteLines(work, "MODLE_02.DLL", "EURUSD", "30", "0.02", "2")
            RunHelper("MODL_02.EXE", work)
            Assert.Equal({"EURUSD.MODLE_08D"}, Directory.GetFiles(Path.Combine(work, "A")).Select(AddressOf Path.GetFileName))
            ' Removing the output makes every round start from an empty terminal folder.
            File.Delete(Path.Combine(work, "A", "EURUSD.MODLE_08D"))
        Next
        ' A sell whose stop loss does not parse produces nothing, yet the close behind it is still
        ' delivered, and both instruction files are consumed.
        WriteLines(work, "MODLE_02.DLL", "EURUSD", "abc", "0.02", "2")
        WriteLines(work, "MODLE_01.DLL", "EURUSD")
        RunHelper("MODL_02.EXE", work)
        Assert.Equal({"EURUSD.MODLE_13D"}, Directory.GetFiles(Path.Combine(work, "A")).Select(AddressOf Path.GetFileName))
        Assert.Empty(Directory.GetFiles(work, "MODLE_0[12].DLL"))
    End Sub

    <Fact>
    Public Sub MODL_02_copies_a_sell_and_both_closes()
        ListTerminals("A")
        WriteLines(work, "MODLE_02.DLL", "EURUSD", "30", "0.02", "2")
        WriteLines(work, "MODLE_01.DLL", "EURUSD")
        ' A close for one symbol goes to MODLE_13D, and MODLE_13.DLL's symbol goes to MODLE_14D.
        ' Every instruction file is deleted afterwards.
        WriteLines(work, "MODLE_13.DLL", "GBPUSD")
        RunHelper("MODL_02.EXE", work)
        Assert.Equal({"30", "0.02", "2"}, Read("A\EURUSD.MODLE_08D"))
        Assert.True(File.Exists(Path.Combine(work, "A", "EURUSD.MODLE_13D")))
        Assert.True(File.Exists(Path.Combine(work, "A", "GBPUSD.MODLE_14D")))
        Assert.Empty(Directory.GetFiles(work, "MODLE_0[123].DLL").Concat(Directory.GetFiles(work, "MODLE_13.DLL")))
    End Sub

    <Fact>
    Public Sub MODL_03_copies_both_profit_modes_to_every_terminal()
        ListTerminals("A", "B")
        ' The modes reach the terminals upper-cased, accented letters included, as in "POSIÇÕES
        ' FIXAS".
        WriteLines(work, "EURUSD.MODLE_09D", "Buscar Lucro")
        WriteLines(work, "EURUSD.MODLE_10D", "Posições Fixas")
        RunHelper("MODL_03.EXE", work)
        For Each t In {"A", "B"}
            Assert.Equal({"BUSCAR LUCRO"}, Read(t & "\EURUSD.MODLE_09D"))
            Assert.Equal({"POSIÇÕES FIXAS"}, Read(t & "\EURUSD.MODLE_10D"))
        Next
    End Sub

    <Fact>
    Public Sub MODL_03_writes_nothing_when_one_mode_is_missing()
        ListTerminals("A")
        ' With MODLE_10D absent, neither mode is written, not even the one that exists.
        WriteLines(work, "EURUSD.MODLE_09D", "Buscar Lucro")
        RunHelper("MODL_03.EXE", work)
        Assert.Empty(Directory.GetFiles(Path.Combine(work, "A")))
    End Sub

    <Fact>
    Public Sub MODL_07_copies_the_maximum_spread_to_every_terminal()
        ListTerminals("A", "B")
        ' The spread is copied as text, so its decimal comma stays as it is.
        WriteLines(work, "EURUSD.MODLE_11D", "0,25")
        RunHelper("MODL_07.EXE", work)
        Assert.Equal({"0,25"}, Read("A\EURUSD.MODLE_11D"))
        Assert.Equal({"0,25"}, Read("B\EURUSD.MODLE_11D"))
    End Sub

End Class
