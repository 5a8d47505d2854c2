Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every control through InitializeComponent. Each WithEvents field below stays Nothing
    ''' until that call assigns it, so no other code may touch the controls before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base Dispose run even if disposing the component container
        ' throws, so the form's own window and child controls are still released.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects must
            ' not be touched then. components is Nothing when the designer added no
            ' container-owned components, and the check covers that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Must run last and on every path. The base Form releases its window handle and
            ' disposes the child controls it hosts.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A method with a Handles clause naming one of these WithEvents fields follows the field.
    ''' Assigning a new control to the field detaches the handler from the old control and attaches
    ''' it to the new one.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents p1a As System.Windows.Forms.Panel
    Friend WithEvents Painel_spredy As System.Windows.Forms.Panel
    Friend WithEvents p2a As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox's Text can hold typed text that matches none of its items when the drop-down
    ''' style allows editing. Code that reads Text cannot assume the value is one of the listed
    ''' entries.
    ''' </summary>
    Friend WithEvents linguagem As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer1, LER_REDE_SCRAVA and key_chv are System.Windows.Forms timers, so their Tick events
    ''' run on the UI thread. Handlers may update controls directly, but a slow handler freezes the
    ''' whole panel and delays the other timers. Ticks do not pile up while the thread is busy;
    ''' missed intervals are simply lost.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextBox.Text is always a String. Any number kept in these boxes must be parsed before
    ''' arithmetic, and parsing follows the current culture's decimal separator. For example, "1,5"
    ''' and "1.5" parse differently depending on the culture.
    ''' </summary>
    Friend WithEvents MT4_ENDE As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents STOPLOSS As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lotss As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents vl_risk As System.Windows.Forms.Label
    Friend WithEvents trava1 As System.Windows.Forms.TextBox
    Friend WithEvents calks1 As System.Windows.Forms.TextBox
    Friend WithEvents linguagem_tr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents spredyx As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tot_risc As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tot_lucro As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_COMPRAR As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_VENDER As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents COREZ As System.Windows.Forms.Button
    Friend WithEvents calkz1 As System.Windows.Forms.TextBox
    Friend WithEvents tot_lucro_tr As System.Windows.Forms.TextBox
    Friend WithEvents cor_tela As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents FECH_VENDA As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents FECH_COMPRA As System.Windows.Forms.Button
    Friend WithEvents STOPLOSS_TR As System.Windows.Forms.TextBox
    Friend WithEvents lotss_TR As System.Windows.Forms.TextBox
    Friend WithEvents MT4_ENDE_TR As System.Windows.Forms.TextBox
    Friend WithEvents linguagem_TRR As System.Windows.Forms.TextBox
    Friend WithEvents cor_tela_TRR As System.Windows.Forms.TextBox
    Friend WithEvents LOCAL_SERV As System.Windows.Forms.TextBox
    Friend WithEvents acc_SERV_OK As System.Windows.Forms.TextBox
    Friend WithEvents OK_SERV As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox exposes its state through Checked, a Boolean. Reading Text gives the caption, not
    ''' the state.
    ''' </summary>
    Friend WithEvents MD_teste As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MD_teste_TR As System.Windows.Forms.TextBox
    Friend WithEvents Prec_agora1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Prec_agora2 As System.Windows.Forms.Label
    Friend WithEvents spread_ag As System.Windows.Forms.TextBox
    Friend WithEvents vv_valoab As System.Windows.Forms.TextBox
    Friend WithEvents vv_cont As System.Windows.Forms.TextBox
    Friend WithEvents cc_valoab As System.Windows.Forms.TextBox
    Friend WithEvents cc_cont As System.Windows.Forms.TextBox
    Friend WithEvents vv_valoab_TR As System.Windows.Forms.TextBox
    Friend WithEvents vv_cont_TR As System.Windows.Forms.TextBox
    Friend WithEvents cc_valoab_TR As System.Windows.Forms.TextBox
    Friend WithEvents cc_cont_TR As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents VEND_STS As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents keipreid9 As System.Windows.Forms.TextBox
    Friend WithEvents keipreid8 As System.Windows.Forms.TextBox
    Friend WithEvents VENDER_SOB_STOP As System.Windows.Forms.Button
    Friend WithEvents COMPRAR_SOB_STOP As System.Windows.Forms.Button
    Friend WithEvents SALVA_SPRED As System.Windows.Forms.TextBox
    Friend WithEvents sub_som_stplc As System.Windows.Forms.TextBox
    Friend WithEvents sub_som_stplv As System.Windows.Forms.TextBox
    Friend WithEvents ATIVA_EM_TS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ListBox.Items stores Object values. Reading Items(i) back gives an Object, and comparing or
    ''' converting it goes through Visual Basic late binding.
    ''' </summary>
    Friend WithEvents RESERV1 As System.Windows.Forms.ListBox
    Friend WithEvents MOEDA_SALV As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA_ATUAR As System.Windows.Forms.TextBox
    Friend WithEvents keipreid10 As System.Windows.Forms.TextBox
    Friend WithEvents keipreid11 As System.Windows.Forms.TextBox
    Friend WithEvents TRUKSTAR As System.Windows.Forms.TextBox
    Friend WithEvents NEME_OKL As System.Windows.Forms.TextBox
    Friend WithEvents TRUKSTARFul As System.Windows.Forms.TextBox
    Friend WithEvents MDM1 As System.Windows.Forms.TextBox
    Friend WithEvents MDM6 As System.Windows.Forms.TextBox
    Friend WithEvents MDM5 As System.Windows.Forms.TextBox
    Friend WithEvents MDM4 As System.Windows.Forms.TextBox
    Friend WithEvents MDM3 As System.Windows.Forms.TextBox
    Friend WithEvents MDM2 As System.Windows.Forms.TextBox
    Friend WithEvents MDM10 As System.Windows.Forms.TextBox
    Friend WithEvents MDM9 As System.Windows.Forms.TextBox
    Friend WithEvents MDM8 As System.Windows.Forms.TextBox
    Friend WithEvents MDM7 As System.Windows.Forms.TextBox
    Friend WithEvents Spready_max_TRENV As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA_CORRENT_TRENY As System.Windows.Forms.TextBox
    Friend WithEvents keipreid12 As System.Windows.Forms.TextBox
    Friend WithEvents REG1_COMP As System.Windows.Forms.TextBox
    Friend WithEvents REG1_VEND As System.Windows.Forms.TextBox
    Friend WithEvents RSK_REC_TYU As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim fields at class level are Private to this form instance and shared by all of its
    ''' methods. Each numeric field starts at 0, so any counter or flag below begins cleared when
    ''' the form is created.
    ''' </summary>
    Dim liberado As Long
    Dim largura_tela As Long
    Dim altura_tela As Long
    Dim sair_sys As Long
    ''' <summary>
    ''' Integer is 32-bit while most neighbouring counters are 64-bit Long. Arithmetic that mixes
    ''' them widens to Long, and assigning the result back to an Integer overflows above
    ''' 2,147,483,647.
    ''' </summary>
    Dim Spreads_reajust As Integer
    ''' <summary>
    ''' A String field starts as Nothing, not "". Visual Basic's = and &lt;&gt; operators treat
    ''' Nothing as equal to "", but calling a method such as Length or Replace on it throws.
    ''' </summary>
    Dim spredy_ja As String
    ''' <summary>
    ''' Double arithmetic is binary floating point. A sum such as 0.1 + 0.2 is not exactly 0.3, so
    ''' equality tests on these values can fail where a person would expect a match.
    ''' </summary>
    Dim spready As Double
    Dim riscol As Double
    Dim ciclop As Long
    Dim ciclop_max As Long
    Dim comp_foc_cc As Long
    Dim vend_foc_cc As Long
    Dim comp_foc_cc1 As Long
    Dim vend_foc_cc1 As Long
    Dim foc_cc1 As Long
    Dim foc_cc2 As Long
    Dim foc_cc3 As Long
    Dim comp_foc_cc4 As Long
    Dim comp_foc_cc5 As Long
    Dim conf_foc_cc1 As Long
    Dim conf_foc_cc2 As Long
    Dim conf_foc_cc3 As Long
    Dim conf_foc_cc4 As Long
    Dim conf_foc_cc5 As Long
    Dim conf_foc_cc6 As Long
    Dim inicializado_agora As Long
    Dim CONT_LED_RESST As Long
    Dim cont_sts_let_sis As Long
    Dim cont_sts_let_sis1 As Long
    ''' <summary>
    ''' codigo_moeda also starts as Nothing, with the same comparison rules as the other String
    ''' fields.
    ''' </summary>
    Dim codigo_moeda As String
    Dim cont_inicio As Long
    Dim sts_led_sprid As Long
    Dim society As Integer
    Dim erro_cc As Long
    Dim louli As Long
    Dim ler_balanc As Long
    Dim cont_scan1 As Long
    Dim ac_revert1 As Long
    Dim ac_revert2 As Long
    Dim cont_off_tela As Long
    Dim MUAIK As Long

    Dim JUJUK As Integer
    ''' <summary>
    ''' ASTY and ASTY2 also start as Nothing, with the same comparison rules as the other String
    ''' fields.
    ''' </summary>
    Dim ASTY As String
    Dim ASTY2 As String
    Dim passo_ciclo As Long

End Class
