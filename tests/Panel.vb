Imports System.IO
Imports System.Reflection
Imports System.Globalization
Imports System.Threading
Imports System.Diagnostics
Imports System.Windows.Forms

''' <summary>
''' A Gestor_V2.Form1 as the program joins it: shown in the current working folder, so its Load
''' runs, then driven through its own handlers and Timer1 ticks, called directly. Its timers are
''' stopped, so nothing fires behind the test's back; key_chv is never run.
''' </summary>
Public Class PanelDriver

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Public ReadOnly Form As New Gestor_V2.Form1()

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Form.Show()
        StopTimers()
    End Sub

    Public Sub StopTimers()
        For Each name In {"Timer1", "key_chv", "LER_REDE_SCRAVA"}
            Ctl(Of System.Windows.Forms.Timer)(name).Enabled = False
        Next
    End Sub

    Public Function Ctl(Of T)(name As String) As T
        Return CType(GetType(Gestor_V2.Form1).GetProperty(name, Members).GetValue(Form), T)
    End Function

    Default Public Property Text(name As String) As String
        Get
            Return Ctl(Of Control)(name).Text
        End Get
        Set(value As String)
            Ctl(Of Control)(name).Text = value
        End Set
    End Property

    Public Property Checked(name As String) As Boolean
        Get
            Return Ctl(Of CheckBox)(name).Checked
        End Get
        Set(value As Boolean)
            Ctl(Of CheckBox)(name).Checked = value
        End Set
    End Property

    Public Function Field(name As String) As Object
        Return GetType(Gestor_V2.Form1).GetField(name, Members).GetValue(Form)
    End Function

    ''' <summary>
    ''' Calls a handler (sender Nothing, given or empty arguments) or a Sub without parameters,
    ''' closing each message box it shows; returns their texts.
    ''' </summary>
    Public Function Invoke(name As String, Optional e As EventArgs = Nothing) As List(Of String)
        Dim m = GetType(Gestor_V2.Form1).GetMethod(name, Members)
        Dim args = If(m.GetParameters().Length = 0, Nothing, New Object() {Nothing, If(e, EventArgs.Empty)})
        Dim texts As New List(Of String)
        StopTimers()
        Using closer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler closer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms
                        If f.GetType().Name = "MessageBoxForm" Then
                            texts.Add(CStr(f.GetType().GetField("msgbox_text", Members).GetValue(f)))
                            f.Close()
                            Exit For
                        End If
                    Next
                End Sub
            closer.Start()
            m.Invoke(Form, args)
        End Using
        Return texts
    End Function

    Public Sub Tick(Optional count As Integer = 1)
        For i = 1 To count
            Invoke("Timer1_Tick")
        Next
    End Sub

    Public Sub Close()
        Form.Dispose()
    End Sub

End Class

''' <summary>
''' A trading terminal folder as the panel looks for it: terminal.exe, MQL4\Files\ and
''' tester\files\, with the expert advisor's files written by the test itself.
''' </summary>
Public Class Terminal

    Public ReadOnly Root As String

    Public Sub New(folder As String, name As String)
        Root = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.Combine(Root, "MQL4", "Files"))
        Directory.CreateDirectory(Path.Combine(Root, "tester", "files"))
        File.WriteAllText(Path.Combine(Root, "terminal.exe"), "")
    End Sub

    Public Function Live(name As String) As String
        Return Path.Combine(Root, "MQL4", "Files", name)
    End Function

    Public Sub Write(name As String, ParamArray lines As String())
        File.WriteAllLines(Live(name), lines)
    End Sub

    ''' <summary>Buy and sell prices, spread points and the open values of both sides.</summary>
    Public Sub Quote(symbol As String, buy As String, sell As String, spread As String, buyValue As String, sellValue As String)
        Write(symbol & ".MODLE_03D", buy)
        Write(symbol & ".MODLE_04D", sell)
        Write(symbol & ".MODLE_05D", spread)
        Write(symbol & ".MODLE_06D", If(buyValue = "0", "0", "1"), buyValue, If(sellValue = "0", "0", "1"), sellValue)
    End Sub

End Class

Public Module Launches

    ''' <summary>
    ''' Puts a script under each helper name in the folder, with its run bit, that logs its own
    ''' name to started.log when the panel starts it.
    ''' </summary>
    Public Sub PlaceHelpers(folder As String, ParamArray names As String())
        For Each name In names
            File.WriteAllText(Path.Combine(folder, name), "#!/bin/sh" & vbLf & "echo " & name & " >> started.log" & vbLf)
            Process.Start("chmod", "+x """ & Path.Combine(folder, name) & """").WaitForExit()
        Next
    End Sub

    ''' <summary>The helpers started so far, waiting up to 5 s for the expected count.</summary>
    Public Function Started(folder As String, expected As Integer) As String()
        Dim log = Path.Combine(folder, "started.log")
        Dim names As String() = {}
        For i = 1 To 50
            If File.Exists(log) Then names = File.ReadAllLines(log)
            If names.Length >= expected Then Exit For
            Thread.Sleep(100)
        Next
        Thread.Sleep(200)
        Return If(File.Exists(log), File.ReadAllLines(log), names)
    End Function

End Module
