Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.p1a = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.VENDER_SOB_STOP = New System.Windows.Forms.Button()
        Me.Buscar_lucro_vend = New System.Windows.Forms.ComboBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.VEND_STS = New System.Windows.Forms.Label()
        Me.FECH_VENDA = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.COMPRAR_SOB_STOP = New System.Windows.Forms.Button()
        Me.Buscar_lucro_comp = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.COMP_STS = New System.Windows.Forms.Label()
        Me.FECH_COMPRA = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Prec_agora2 = New System.Windows.Forms.Label()
        Me.BT_VENDER = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Prec_agora1 = New System.Windows.Forms.Label()
        Me.BT_COMPRAR = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.tot_lucro = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.tot_risc = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.spredyx = New System.Windows.Forms.Label()
        Me.Painel_spredy = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.vl_risk = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lotss = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.STOPLOSS = New System.Windows.Forms.ComboBox()
        Me.p2a = New System.Windows.Forms.Panel()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.auto_index_moed = New System.Windows.Forms.ComboBox()
        Me.acompanahr_simb = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.LED_STS_LAN_CLONER = New System.Windows.Forms.Panel()
        Me.ativ_cloner = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ok_clonne = New System.Windows.Forms.Label()
        Me.clonet_remov = New System.Windows.Forms.Button()
        Me.clonet_add = New System.Windows.Forms.Button()
        Me.Test_clonet = New System.Windows.Forms.Button()
        Me.end_clonn = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LISTAR_SERV_CLONER = New System.Windows.Forms.ListBox()
        Me.SOBRE_SIS = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Risco_Recomp = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Spready_max = New System.Windows.Forms.ComboBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.velocit = New System.Windows.Forms.TrackBar()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.COREZ = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.linguagem = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MD_teste = New System.Windows.Forms.CheckBox()
        Me.OK_SERV = New System.Windows.Forms.Label()
        Me.MT4_ENDE = New System.Windows.Forms.TextBox()
        Me.TRUKSTAR = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT = New System.Windows.Forms.ComboBox()
        Me.MSG_SERV = New System.Windows.Forms.TextBox()
        Me._NON_ = New System.Windows.Forms.TextBox()
        Me.cont_tmp_env = New System.Windows.Forms.TextBox()
        Me.velocidade_loads = New System.Windows.Forms.TextBox()
        Me.spread_ag = New System.Windows.Forms.TextBox()
        Me.acc_SERV_OK = New System.Windows.Forms.TextBox()
        Me.LOCAL_SERV = New System.Windows.Forms.TextBox()
        Me.cor_tela_TRR = New System.Windows.Forms.TextBox()
        Me.linguagem_TRR = New System.Windows.Forms.TextBox()
        Me.MT4_ENDE_TR = New System.Windows.Forms.TextBox()
        Me.lotss_TR = New System.Windows.Forms.TextBox()
        Me.STOPLOSS_TR = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.sts_centr_sis = New System.Windows.Forms.Panel()
        Me.sts_sisty = New System.Windows.Forms.Panel()
        Me.sts_spresd2 = New System.Windows.Forms.Panel()
        Me.sts_spresd1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.trava1 = New System.Windows.Forms.TextBox()
        Me.calks1 = New System.Windows.Forms.TextBox()
        Me.linguagem_tr = New System.Windows.Forms.TextBox()
        Me.calkz1 = New System.Windows.Forms.TextBox()
        Me.tot_lucro_tr = New System.Windows.Forms.TextBox()
        Me.cor_tela = New System.Windows.Forms.TextBox()
        Me.MD_teste_TR = New System.Windows.Forms.TextBox()
        Me.cc_cont = New System.Windows.Forms.TextBox()
        Me.cc_valoab = New System.Windows.Forms.TextBox()
        Me.vv_cont = New System.Windows.Forms.TextBox()
        Me.vv_valoab = New System.Windows.Forms.TextBox()
        Me.vv_valoab_TR = New System.Windows.Forms.TextBox()
        Me.vv_cont_TR = New System.Windows.Forms.TextBox()
        Me.cc_valoab_TR = New System.Windows.Forms.TextBox()
        Me.cc_cont_TR = New System.Windows.Forms.TextBox()
        Me.TEXT_EMABE = New System.Windows.Forms.TextBox()
        Me.prec_agr_comp = New System.Windows.Forms.TextBox()
        Me.TEXT_mda = New System.Windows.Forms.TextBox()
        Me.prec_agr_vend = New System.Windows.Forms.TextBox()
        Me.focusado = New System.Windows.Forms.Button()
        Me.Buscar_lucro_comp_tr = New System.Windows.Forms.TextBox()
        Me.Buscar_lucro_vend_tr = New System.Windows.Forms.TextBox()
        Me.Spready_max_TR = New System.Windows.Forms.TextBox()
        Me.RSK_REC = New System.Windows.Forms.TextBox()
        Me.Risco_Recomp_tr = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT_TR = New System.Windows.Forms.TextBox()
        Me.LOCAL_SERVERS_CLONE = New System.Windows.Forms.TextBox()
        Me.CLONER_REAJUSTS1 = New System.Windows.Forms.TextBox()
        Me.LER_REDE_SCRAVA = New System.Windows.Forms.Timer(Me.components)
        Me.VALOR_COMP_LAN = New System.Windows.Forms.TextBox()
        Me.VALOR_VEND_LAN = New System.Windows.Forms.TextBox()
        Me.linguagem_trtr = New System.Windows.Forms.TextBox()
        Me.TIP_ACT = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT_GH = New System.Windows.Forms.TextBox()
        Me.spredyx_sty = New System.Windows.Forms.TextBox()
        Me.keipreid1 = New System.Windows.Forms.TextBox()
        Me.keipreid2 = New System.Windows.Forms.TextBox()
        Me.key_chv = New System.Windows.Forms.Timer(Me.components)
        Me.biiliy = New System.Windows.Forms.TextBox()
        Me.mostrar_labt = New System.Windows.Forms.TextBox()
        Me.accont_balanc = New System.Windows.Forms.TextBox()
        Me.calk_porcent1 = New System.Windows.Forms.TextBox()
        Me.tot_risc_zx = New System.Windows.Forms.TextBox()
        Me.porcent_kal1 = New System.Windows.Forms.TextBox()
        Me.porcent_kal2 = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT_index = New System.Windows.Forms.TextBox()
        Me.acompanahr_simb_tr = New System.Windows.Forms.TextBox()
        Me.auto_index_moed_tr = New System.Windows.Forms.TextBox()
        Me.keipreid3 = New System.Windows.Forms.TextBox()
        Me.keipreid4 = New System.Windows.Forms.TextBox()
        Me.keipreid5 = New System.Windows.Forms.TextBox()
        Me.keipreid7 = New System.Windows.Forms.TextBox()
        Me.keipreid6 = New System.Windows.Forms.TextBox()
        Me.keipreid9 = New System.Windows.Forms.TextBox()
        Me.keipreid8 = New System.Windows.Forms.TextBox()
        Me.SALVA_SPRED = New System.Windows.Forms.TextBox()
        Me.sub_som_stplc = New System.Windows.Forms.TextBox()
        Me.sub_som_stplv = New System.Windows.Forms.TextBox()
        Me.ATIVA_EM_TS = New System.Windows.Forms.TextBox()
        Me.RESERV1 = New System.Windows.Forms.ListBox()
        Me.MOEDA_SALV = New System.Windows.Forms.TextBox()
        Me.MOEDA_ATUAR = New System.Windows.Forms.TextBox()
        Me.keipreid10 = New System.Windows.Forms.TextBox()
        Me.keipreid11 = New System.Windows.Forms.TextBox()
        Me.NEME_OKL = New System.Windows.Forms.TextBox()
        Me.TRUKSTARFul = New System.Windows.Forms.TextBox()
        Me.MDM1 = New System.Windows.Forms.TextBox()
        Me.MDM2 = New System.Windows.Forms.TextBox()
        Me.MDM3 = New System.Windows.Forms.TextBox()
        Me.MDM6 = New System.Windows.Forms.TextBox()
        Me.MDM5 = New System.Windows.Forms.TextBox()
        Me.MDM4 = New System.Windows.Forms.TextBox()
        Me.MDM9 = New System.Windows.Forms.TextBox()
        Me.MDM8 = New System.Windows.Forms.TextBox()
        Me.MDM7 = New System.Windows.Forms.TextBox()
        Me.MDM10 = New System.Windows.Forms.TextBox()
        Me.Spready_max_TRENV = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT_TRENY = New System.Windows.Forms.TextBox()
        Me.keipreid12 = New System.Windows.Forms.TextBox()
        Me.REG1_COMP = New System.Windows.Forms.TextBox()
        Me.REG1_VEND = New System.Windows.Forms.TextBox()
        Me.RSK_REC_TYU = New System.Windows.Forms.TextBox()
        Me.p1a.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.p2a.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.velocit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.sts_sisty.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button1.Location = New System.Drawing.Point(491, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Sair"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'p1a
        '
        Me.p1a.BackColor = System.Drawing.Color.SlateGray
        Me.p1a.Controls.Add(Me.GroupBox12)
        Me.p1a.Controls.Add(Me.GroupBox13)
        Me.p1a.Controls.Add(Me.GroupBox11)
        Me.p1a.Controls.Add(Me.GroupBox10)
        Me.p1a.Controls.Add(Me.GroupBox3)
        Me.p1a.Location = New System.Drawing.Point(1, 34)
        Me.p1a.Name = "p1a"
        Me.p1a.Size = New System.Drawing.Size(568, 257)
        Me.p1a.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.VENDER_SOB_STOP)
        Me.GroupBox12.Controls.Add(Me.Buscar_lucro_vend)
        Me.GroupBox12.Controls.Add(Me.Panel11)
        Me.GroupBox12.Controls.Add(Me.VEND_STS)
        Me.GroupBox12.Controls.Add(Me.FECH_VENDA)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Red
        Me.GroupBox12.Location = New System.Drawing.Point(289, 178)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(276, 76)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "VENDIDO:"
        '
        'VENDER_SOB_STOP
        '
        Me.VENDER_SOB_STOP.BackColor = System.Drawing.SystemColors.Control
        Me.VENDER_SOB_STOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VENDER_SOB_STOP.ForeColor = System.Drawing.Color.Red
        Me.VENDER_SOB_STOP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VENDER_SOB_STOP.Location = New System.Drawing.Point(108, 50)
        Me.VENDER_SOB_STOP.Name = "VENDER_SOB_STOP"
        Me.VENDER_SOB_STOP.Size = New System.Drawing.Size(18, 18)
        Me.VENDER_SOB_STOP.TabIndex = 11
        Me.VENDER_SOB_STOP.Text = "v"
        Me.VENDER_SOB_STOP.UseVisualStyleBackColor = False
        '
        'Buscar_lucro_vend
        '
        Me.Buscar_lucro_vend.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buscar_lucro_vend.FormattingEnabled = True
        Me.Buscar_lucro_vend.Location = New System.Drawing.Point(6, 49)
        Me.Buscar_lucro_vend.Name = "Buscar_lucro_vend"
        Me.Buscar_lucro_vend.Size = New System.Drawing.Size(100, 20)
        Me.Buscar_lucro_vend.TabIndex = 25
        Me.Buscar_lucro_vend.Text = "Posições Fixa"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.Location = New System.Drawing.Point(127, 66)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(142, 2)
        Me.Panel11.TabIndex = 11
        '
        'VEND_STS
        '
        Me.VEND_STS.AutoSize = True
        Me.VEND_STS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VEND_STS.Location = New System.Drawing.Point(125, 48)
        Me.VEND_STS.Name = "VEND_STS"
        Me.VEND_STS.Size = New System.Drawing.Size(16, 18)
        Me.VEND_STS.TabIndex = 10
        Me.VEND_STS.Text = "0"
        '
        'FECH_VENDA
        '
        Me.FECH_VENDA.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.FECH_VENDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECH_VENDA.Location = New System.Drawing.Point(7, 18)
        Me.FECH_VENDA.Name = "FECH_VENDA"
        Me.FECH_VENDA.Size = New System.Drawing.Size(264, 27)
        Me.FECH_VENDA.TabIndex = 2
        Me.FECH_VENDA.Text = "FECHAR A VENDA"
        Me.FECH_VENDA.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.COMPRAR_SOB_STOP)
        Me.GroupBox13.Controls.Add(Me.Buscar_lucro_comp)
        Me.GroupBox13.Controls.Add(Me.Panel10)
        Me.GroupBox13.Controls.Add(Me.COMP_STS)
        Me.GroupBox13.Controls.Add(Me.FECH_COMPRA)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.GroupBox13.Location = New System.Drawing.Point(2, 178)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(276, 76)
        Me.GroupBox13.TabIndex = 4
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "COMPRADO:"
        '
        'COMPRAR_SOB_STOP
        '
        Me.COMPRAR_SOB_STOP.BackColor = System.Drawing.SystemColors.Control
        Me.COMPRAR_SOB_STOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMPRAR_SOB_STOP.ForeColor = System.Drawing.Color.Red
        Me.COMPRAR_SOB_STOP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.COMPRAR_SOB_STOP.Location = New System.Drawing.Point(107, 51)
        Me.COMPRAR_SOB_STOP.Name = "COMPRAR_SOB_STOP"
        Me.COMPRAR_SOB_STOP.Size = New System.Drawing.Size(18, 18)
        Me.COMPRAR_SOB_STOP.TabIndex = 10
        Me.COMPRAR_SOB_STOP.Text = "^" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.COMPRAR_SOB_STOP.UseVisualStyleBackColor = False
        '
        'Buscar_lucro_comp
        '
        Me.Buscar_lucro_comp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buscar_lucro_comp.FormattingEnabled = True
        Me.Buscar_lucro_comp.Location = New System.Drawing.Point(6, 49)
        Me.Buscar_lucro_comp.Name = "Buscar_lucro_comp"
        Me.Buscar_lucro_comp.Size = New System.Drawing.Size(99, 20)
        Me.Buscar_lucro_comp.TabIndex = 8
        Me.Buscar_lucro_comp.Text = "Posições Fixa"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.Location = New System.Drawing.Point(127, 66)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(142, 2)
        Me.Panel10.TabIndex = 9
        '
        'COMP_STS
        '
        Me.COMP_STS.AutoSize = True
        Me.COMP_STS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_STS.Location = New System.Drawing.Point(124, 48)
        Me.COMP_STS.Name = "COMP_STS"
        Me.COMP_STS.Size = New System.Drawing.Size(16, 18)
        Me.COMP_STS.TabIndex = 8
        Me.COMP_STS.Text = "0"
        '
        'FECH_COMPRA
        '
        Me.FECH_COMPRA.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.FECH_COMPRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECH_COMPRA.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.FECH_COMPRA.Location = New System.Drawing.Point(7, 18)
        Me.FECH_COMPRA.Name = "FECH_COMPRA"
        Me.FECH_COMPRA.Size = New System.Drawing.Size(264, 27)
        Me.FECH_COMPRA.TabIndex = 2
        Me.FECH_COMPRA.Text = "FECHAR A COMPRA"
        Me.FECH_COMPRA.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Panel8)
        Me.GroupBox11.Controls.Add(Me.Prec_agora2)
        Me.GroupBox11.Controls.Add(Me.BT_VENDER)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.Red
        Me.GroupBox11.Location = New System.Drawing.Point(289, 85)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(276, 90)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "VENDER:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Location = New System.Drawing.Point(94, 30)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(177, 2)
        Me.Panel8.TabIndex = 9
        '
        'Prec_agora2
        '
        Me.Prec_agora2.AutoSize = True
        Me.Prec_agora2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prec_agora2.Location = New System.Drawing.Point(94, 11)
        Me.Prec_agora2.Name = "Prec_agora2"
        Me.Prec_agora2.Size = New System.Drawing.Size(14, 15)
        Me.Prec_agora2.TabIndex = 8
        Me.Prec_agora2.Text = "0"
        '
        'BT_VENDER
        '
        Me.BT_VENDER.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BT_VENDER.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_VENDER.Location = New System.Drawing.Point(7, 37)
        Me.BT_VENDER.Name = "BT_VENDER"
        Me.BT_VENDER.Size = New System.Drawing.Size(264, 48)
        Me.BT_VENDER.TabIndex = 2
        Me.BT_VENDER.Text = "V E N D E R"
        Me.BT_VENDER.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Panel6)
        Me.GroupBox10.Controls.Add(Me.Prec_agora1)
        Me.GroupBox10.Controls.Add(Me.BT_COMPRAR)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.GroupBox10.Location = New System.Drawing.Point(2, 85)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(276, 90)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "COMPRAR:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Location = New System.Drawing.Point(94, 30)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(177, 2)
        Me.Panel6.TabIndex = 7
        '
        'Prec_agora1
        '
        Me.Prec_agora1.AutoSize = True
        Me.Prec_agora1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prec_agora1.Location = New System.Drawing.Point(92, 11)
        Me.Prec_agora1.Name = "Prec_agora1"
        Me.Prec_agora1.Size = New System.Drawing.Size(14, 15)
        Me.Prec_agora1.TabIndex = 6
        Me.Prec_agora1.Text = "0"
        '
        'BT_COMPRAR
        '
        Me.BT_COMPRAR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BT_COMPRAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_COMPRAR.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.BT_COMPRAR.Location = New System.Drawing.Point(7, 37)
        Me.BT_COMPRAR.Name = "BT_COMPRAR"
        Me.BT_COMPRAR.Size = New System.Drawing.Size(264, 48)
        Me.BT_COMPRAR.TabIndex = 2
        Me.BT_COMPRAR.Text = "C O M P R A R"
        Me.BT_COMPRAR.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(2, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 82)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cálculo de risco por recompensa:  (1 para 3)"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.tot_lucro)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox9.Location = New System.Drawing.Point(445, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(114, 32)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Total á Lucrar:"
        '
        'tot_lucro
        '
        Me.tot_lucro.AutoSize = True
        Me.tot_lucro.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_lucro.ForeColor = System.Drawing.Color.Lime
        Me.tot_lucro.Location = New System.Drawing.Point(6, 12)
        Me.tot_lucro.Name = "tot_lucro"
        Me.tot_lucro.Size = New System.Drawing.Size(60, 18)
        Me.tot_lucro.TabIndex = 1
        Me.tot_lucro.Text = "$000.00"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.tot_risc)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox8.Location = New System.Drawing.Point(445, 44)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(114, 34)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Total á Arriscar:"
        '
        'tot_risc
        '
        Me.tot_risc.AutoSize = True
        Me.tot_risc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_risc.ForeColor = System.Drawing.Color.Red
        Me.tot_risc.Location = New System.Drawing.Point(6, 12)
        Me.tot_risc.Name = "tot_risc"
        Me.tot_risc.Size = New System.Drawing.Size(60, 18)
        Me.tot_risc.TabIndex = 1
        Me.tot_risc.Text = "$000.00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Lime
        Me.Label6.Location = New System.Drawing.Point(424, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Lime
        Me.Label5.Location = New System.Drawing.Point(322, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 25)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "+"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.spredyx)
        Me.GroupBox7.Controls.Add(Me.Painel_spredy)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox7.Location = New System.Drawing.Point(347, 21)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(75, 44)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Spread:"
        '
        'spredyx
        '
        Me.spredyx.AutoSize = True
        Me.spredyx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spredyx.ForeColor = System.Drawing.Color.Red
        Me.spredyx.Location = New System.Drawing.Point(2, 17)
        Me.spredyx.Name = "spredyx"
        Me.spredyx.Size = New System.Drawing.Size(53, 16)
        Me.spredyx.TabIndex = 1
        Me.spredyx.Text = "$000.00"
        '
        'Painel_spredy
        '
        Me.Painel_spredy.BackColor = System.Drawing.Color.Transparent
        Me.Painel_spredy.Location = New System.Drawing.Point(3, 34)
        Me.Painel_spredy.Name = "Painel_spredy"
        Me.Painel_spredy.Size = New System.Drawing.Size(69, 7)
        Me.Painel_spredy.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.vl_risk)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox6.Location = New System.Drawing.Point(247, 21)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(75, 44)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Risco:"
        '
        'vl_risk
        '
        Me.vl_risk.AutoSize = True
        Me.vl_risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vl_risk.ForeColor = System.Drawing.Color.Red
        Me.vl_risk.Location = New System.Drawing.Point(4, 18)
        Me.vl_risk.Name = "vl_risk"
        Me.vl_risk.Size = New System.Drawing.Size(53, 16)
        Me.vl_risk.TabIndex = 1
        Me.vl_risk.Text = "$000.00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(222, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Lime
        Me.Label2.Location = New System.Drawing.Point(118, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "X"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lotss)
        Me.GroupBox5.Location = New System.Drawing.Point(141, 21)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(78, 44)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Lots:"
        '
        'lotss
        '
        Me.lotss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lotss.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lotss.FormattingEnabled = True
        Me.lotss.Location = New System.Drawing.Point(6, 15)
        Me.lotss.Name = "lotss"
        Me.lotss.Size = New System.Drawing.Size(67, 24)
        Me.lotss.TabIndex = 4
        Me.lotss.Text = "0.01"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.STOPLOSS)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 21)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(112, 44)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Parar Prejuízo:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(64, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PIPs"
        '
        'STOPLOSS
        '
        Me.STOPLOSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STOPLOSS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.STOPLOSS.FormattingEnabled = True
        Me.STOPLOSS.Location = New System.Drawing.Point(4, 15)
        Me.STOPLOSS.Name = "STOPLOSS"
        Me.STOPLOSS.Size = New System.Drawing.Size(56, 24)
        Me.STOPLOSS.TabIndex = 1
        Me.STOPLOSS.Text = "20"
        '
        'p2a
        '
        Me.p2a.BackColor = System.Drawing.Color.SlateGray
        Me.p2a.Controls.Add(Me.GroupBox19)
        Me.p2a.Controls.Add(Me.GroupBox16)
        Me.p2a.Controls.Add(Me.SOBRE_SIS)
        Me.p2a.Controls.Add(Me.GroupBox18)
        Me.p2a.Controls.Add(Me.GroupBox17)
        Me.p2a.Controls.Add(Me.GroupBox15)
        Me.p2a.Controls.Add(Me.GroupBox14)
        Me.p2a.Controls.Add(Me.GroupBox2)
        Me.p2a.Controls.Add(Me.GroupBox1)
        Me.p2a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p2a.Location = New System.Drawing.Point(587, 34)
        Me.p2a.Name = "p2a"
        Me.p2a.Size = New System.Drawing.Size(568, 257)
        Me.p2a.TabIndex = 2
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.auto_index_moed)
        Me.GroupBox19.Controls.Add(Me.acompanahr_simb)
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox19.Location = New System.Drawing.Point(3, 98)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(236, 43)
        Me.GroupBox19.TabIndex = 22
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Auto selecionar moeda: "
        '
        'auto_index_moed
        '
        Me.auto_index_moed.FormattingEnabled = True
        Me.auto_index_moed.Location = New System.Drawing.Point(178, 14)
        Me.auto_index_moed.Name = "auto_index_moed"
        Me.auto_index_moed.Size = New System.Drawing.Size(51, 21)
        Me.auto_index_moed.TabIndex = 48
        '
        'acompanahr_simb
        '
        Me.acompanahr_simb.AutoSize = True
        Me.acompanahr_simb.Location = New System.Drawing.Point(6, 16)
        Me.acompanahr_simb.Name = "acompanahr_simb"
        Me.acompanahr_simb.Size = New System.Drawing.Size(172, 17)
        Me.acompanahr_simb.TabIndex = 47
        Me.acompanahr_simb.Text = "Acompanhar gráfico do índice:"
        Me.acompanahr_simb.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.LED_STS_LAN_CLONER)
        Me.GroupBox16.Controls.Add(Me.ativ_cloner)
        Me.GroupBox16.Controls.Add(Me.Label8)
        Me.GroupBox16.Controls.Add(Me.ok_clonne)
        Me.GroupBox16.Controls.Add(Me.clonet_remov)
        Me.GroupBox16.Controls.Add(Me.clonet_add)
        Me.GroupBox16.Controls.Add(Me.Test_clonet)
        Me.GroupBox16.Controls.Add(Me.end_clonn)
        Me.GroupBox16.Controls.Add(Me.Label4)
        Me.GroupBox16.Controls.Add(Me.LISTAR_SERV_CLONER)
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox16.Location = New System.Drawing.Point(241, 98)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(321, 155)
        Me.GroupBox16.TabIndex = 30
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "CLONAR  Operações em outros metatraders escravos: "
        '
        'LED_STS_LAN_CLONER
        '
        Me.LED_STS_LAN_CLONER.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LED_STS_LAN_CLONER.Location = New System.Drawing.Point(186, 17)
        Me.LED_STS_LAN_CLONER.Name = "LED_STS_LAN_CLONER"
        Me.LED_STS_LAN_CLONER.Size = New System.Drawing.Size(11, 12)
        Me.LED_STS_LAN_CLONER.TabIndex = 40
        '
        'ativ_cloner
        '
        Me.ativ_cloner.AutoSize = True
        Me.ativ_cloner.ForeColor = System.Drawing.Color.Yellow
        Me.ativ_cloner.Location = New System.Drawing.Point(200, 15)
        Me.ativ_cloner.Name = "ativ_cloner"
        Me.ativ_cloner.Size = New System.Drawing.Size(118, 17)
        Me.ativ_cloner.TabIndex = 30
        Me.ativ_cloner.Text = "Ativar! - Colonagem"
        Me.ativ_cloner.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Link:"
        '
        'ok_clonne
        '
        Me.ok_clonne.AutoSize = True
        Me.ok_clonne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ok_clonne.ForeColor = System.Drawing.Color.Lime
        Me.ok_clonne.Location = New System.Drawing.Point(289, 108)
        Me.ok_clonne.Name = "ok_clonne"
        Me.ok_clonne.Size = New System.Drawing.Size(28, 13)
        Me.ok_clonne.TabIndex = 13
        Me.ok_clonne.Text = "OK!"
        '
        'clonet_remov
        '
        Me.clonet_remov.BackColor = System.Drawing.Color.Gray
        Me.clonet_remov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clonet_remov.ForeColor = System.Drawing.Color.Lime
        Me.clonet_remov.Location = New System.Drawing.Point(231, 126)
        Me.clonet_remov.Name = "clonet_remov"
        Me.clonet_remov.Size = New System.Drawing.Size(84, 25)
        Me.clonet_remov.TabIndex = 35
        Me.clonet_remov.Text = "Remover"
        Me.clonet_remov.UseVisualStyleBackColor = False
        '
        'clonet_add
        '
        Me.clonet_add.BackColor = System.Drawing.Color.Gray
        Me.clonet_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clonet_add.ForeColor = System.Drawing.Color.Lime
        Me.clonet_add.Location = New System.Drawing.Point(149, 126)
        Me.clonet_add.Name = "clonet_add"
        Me.clonet_add.Size = New System.Drawing.Size(82, 25)
        Me.clonet_add.TabIndex = 34
        Me.clonet_add.Text = "Adicionar"
        Me.clonet_add.UseVisualStyleBackColor = False
        '
        'Test_clonet
        '
        Me.Test_clonet.BackColor = System.Drawing.Color.Gray
        Me.Test_clonet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Test_clonet.ForeColor = System.Drawing.Color.SpringGreen
        Me.Test_clonet.Location = New System.Drawing.Point(6, 126)
        Me.Test_clonet.Name = "Test_clonet"
        Me.Test_clonet.Size = New System.Drawing.Size(143, 25)
        Me.Test_clonet.TabIndex = 33
        Me.Test_clonet.Text = "Testar endereço?"
        Me.Test_clonet.UseVisualStyleBackColor = False
        '
        'end_clonn
        '
        Me.end_clonn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.end_clonn.Location = New System.Drawing.Point(38, 105)
        Me.end_clonn.Name = "end_clonn"
        Me.end_clonn.Size = New System.Drawing.Size(250, 18)
        Me.end_clonn.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Endereços dos escravos:"
        '
        'LISTAR_SERV_CLONER
        '
        Me.LISTAR_SERV_CLONER.FormattingEnabled = True
        Me.LISTAR_SERV_CLONER.Location = New System.Drawing.Point(6, 33)
        Me.LISTAR_SERV_CLONER.Name = "LISTAR_SERV_CLONER"
        Me.LISTAR_SERV_CLONER.Size = New System.Drawing.Size(309, 69)
        Me.LISTAR_SERV_CLONER.TabIndex = 30
        '
        'SOBRE_SIS
        '
        Me.SOBRE_SIS.BackColor = System.Drawing.Color.Gray
        Me.SOBRE_SIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOBRE_SIS.ForeColor = System.Drawing.Color.Lime
        Me.SOBRE_SIS.Location = New System.Drawing.Point(3, 224)
        Me.SOBRE_SIS.Name = "SOBRE_SIS"
        Me.SOBRE_SIS.Size = New System.Drawing.Size(154, 31)
        Me.SOBRE_SIS.TabIndex = 29
        Me.SOBRE_SIS.Text = "SOBRE ?..."
        Me.SOBRE_SIS.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Risco_Recomp)
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox18.Location = New System.Drawing.Point(406, 2)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(156, 48)
        Me.GroupBox18.TabIndex = 29
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Risco por Recompensa:"
        '
        'Risco_Recomp
        '
        Me.Risco_Recomp.FormattingEnabled = True
        Me.Risco_Recomp.Location = New System.Drawing.Point(4, 22)
        Me.Risco_Recomp.Name = "Risco_Recomp"
        Me.Risco_Recomp.Size = New System.Drawing.Size(146, 21)
        Me.Risco_Recomp.TabIndex = 28
        Me.Risco_Recomp.Text = "Arriscar 1 para ganhar 3"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Spready_max)
        Me.GroupBox17.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox17.Location = New System.Drawing.Point(255, 2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(149, 48)
        Me.GroupBox17.TabIndex = 9
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Spread  Maximo por LOT:"
        '
        'Spready_max
        '
        Me.Spready_max.FormattingEnabled = True
        Me.Spready_max.Location = New System.Drawing.Point(4, 22)
        Me.Spready_max.Name = "Spready_max"
        Me.Spready_max.Size = New System.Drawing.Size(139, 21)
        Me.Spready_max.TabIndex = 28
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.velocit)
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox15.Location = New System.Drawing.Point(3, 159)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(116, 62)
        Me.GroupBox15.TabIndex = 21
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Delay:"
        '
        'velocit
        '
        Me.velocit.Location = New System.Drawing.Point(5, 16)
        Me.velocit.Name = "velocit"
        Me.velocit.Size = New System.Drawing.Size(104, 42)
        Me.velocit.TabIndex = 0
        Me.velocit.Value = 1
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.COREZ)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox14.Location = New System.Drawing.Point(137, 2)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(116, 48)
        Me.GroupBox14.TabIndex = 8
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Linguagem:"
        '
        'COREZ
        '
        Me.COREZ.BackColor = System.Drawing.SystemColors.Control
        Me.COREZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COREZ.ForeColor = System.Drawing.Color.RoyalBlue
        Me.COREZ.Location = New System.Drawing.Point(6, 18)
        Me.COREZ.Name = "COREZ"
        Me.COREZ.Size = New System.Drawing.Size(105, 24)
        Me.COREZ.TabIndex = 7
        Me.COREZ.Text = "Cor da Tela"
        Me.COREZ.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.linguagem)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(132, 48)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Linguagem:"
        '
        'linguagem
        '
        Me.linguagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linguagem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.linguagem.FormattingEnabled = True
        Me.linguagem.Location = New System.Drawing.Point(6, 19)
        Me.linguagem.Name = "linguagem"
        Me.linguagem.Size = New System.Drawing.Size(120, 24)
        Me.linguagem.TabIndex = 3
        Me.linguagem.Text = "PORTUGUÊS"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.MD_teste)
        Me.GroupBox1.Controls.Add(Me.OK_SERV)
        Me.GroupBox1.Controls.Add(Me.MT4_ENDE)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(3, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(559, 44)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Endereço do MT4/FILES:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(441, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(3, 33)
        Me.Panel1.TabIndex = 11
        '
        'MD_teste
        '
        Me.MD_teste.AutoSize = True
        Me.MD_teste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MD_teste.ForeColor = System.Drawing.Color.Lime
        Me.MD_teste.Location = New System.Drawing.Point(448, 19)
        Me.MD_teste.Name = "MD_teste"
        Me.MD_teste.Size = New System.Drawing.Size(105, 19)
        Me.MD_teste.TabIndex = 12
        Me.MD_teste.Text = "Modo Teste!"
        Me.MD_teste.UseVisualStyleBackColor = True
        '
        'OK_SERV
        '
        Me.OK_SERV.AutoSize = True
        Me.OK_SERV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_SERV.ForeColor = System.Drawing.Color.Lime
        Me.OK_SERV.Location = New System.Drawing.Point(391, 22)
        Me.OK_SERV.Name = "OK_SERV"
        Me.OK_SERV.Size = New System.Drawing.Size(32, 16)
        Me.OK_SERV.TabIndex = 11
        Me.OK_SERV.Text = "OK!"
        '
        'MT4_ENDE
        '
        Me.MT4_ENDE.Location = New System.Drawing.Point(6, 19)
        Me.MT4_ENDE.Name = "MT4_ENDE"
        Me.MT4_ENDE.Size = New System.Drawing.Size(376, 20)
        Me.MT4_ENDE.TabIndex = 0
        '
        'TRUKSTAR
        '
        Me.TRUKSTAR.Enabled = False
        Me.TRUKSTAR.Location = New System.Drawing.Point(97, 719)
        Me.TRUKSTAR.Name = "TRUKSTAR"
        Me.TRUKSTAR.Size = New System.Drawing.Size(100, 20)
        Me.TRUKSTAR.TabIndex = 64
        Me.TRUKSTAR.Visible = False
        '
        'MOEDA_CORRENT
        '
        Me.MOEDA_CORRENT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOEDA_CORRENT.FormattingEnabled = True
        Me.MOEDA_CORRENT.Location = New System.Drawing.Point(256, 4)
        Me.MOEDA_CORRENT.Name = "MOEDA_CORRENT"
        Me.MOEDA_CORRENT.Size = New System.Drawing.Size(107, 23)
        Me.MOEDA_CORRENT.TabIndex = 30
        Me.MOEDA_CORRENT.Text = "EURUSD"
        '
        'MSG_SERV
        '
        Me.MSG_SERV.Enabled = False
        Me.MSG_SERV.Location = New System.Drawing.Point(599, 366)
        Me.MSG_SERV.Name = "MSG_SERV"
        Me.MSG_SERV.Size = New System.Drawing.Size(100, 20)
        Me.MSG_SERV.TabIndex = 42
        Me.MSG_SERV.Visible = False
        '
        '_NON_
        '
        Me._NON_.Enabled = False
        Me._NON_.Location = New System.Drawing.Point(599, 392)
        Me._NON_.Name = "_NON_"
        Me._NON_.Size = New System.Drawing.Size(100, 20)
        Me._NON_.TabIndex = 41
        Me._NON_.Visible = False
        '
        'cont_tmp_env
        '
        Me.cont_tmp_env.Enabled = False
        Me.cont_tmp_env.Location = New System.Drawing.Point(927, 547)
        Me.cont_tmp_env.Name = "cont_tmp_env"
        Me.cont_tmp_env.Size = New System.Drawing.Size(100, 20)
        Me.cont_tmp_env.TabIndex = 24
        Me.cont_tmp_env.Visible = False
        '
        'velocidade_loads
        '
        Me.velocidade_loads.Enabled = False
        Me.velocidade_loads.Location = New System.Drawing.Point(821, 547)
        Me.velocidade_loads.Name = "velocidade_loads"
        Me.velocidade_loads.Size = New System.Drawing.Size(100, 20)
        Me.velocidade_loads.TabIndex = 20
        Me.velocidade_loads.Text = "0"
        Me.velocidade_loads.Visible = False
        '
        'spread_ag
        '
        Me.spread_ag.Enabled = False
        Me.spread_ag.Location = New System.Drawing.Point(927, 365)
        Me.spread_ag.Name = "spread_ag"
        Me.spread_ag.Size = New System.Drawing.Size(100, 20)
        Me.spread_ag.TabIndex = 6
        Me.spread_ag.Text = "0"
        Me.spread_ag.Visible = False
        '
        'acc_SERV_OK
        '
        Me.acc_SERV_OK.Enabled = False
        Me.acc_SERV_OK.Location = New System.Drawing.Point(821, 365)
        Me.acc_SERV_OK.Name = "acc_SERV_OK"
        Me.acc_SERV_OK.Size = New System.Drawing.Size(100, 20)
        Me.acc_SERV_OK.TabIndex = 10
        Me.acc_SERV_OK.Text = "0"
        Me.acc_SERV_OK.Visible = False
        '
        'LOCAL_SERV
        '
        Me.LOCAL_SERV.Enabled = False
        Me.LOCAL_SERV.Location = New System.Drawing.Point(715, 340)
        Me.LOCAL_SERV.Name = "LOCAL_SERV"
        Me.LOCAL_SERV.Size = New System.Drawing.Size(418, 20)
        Me.LOCAL_SERV.TabIndex = 5
        Me.LOCAL_SERV.Visible = False
        '
        'cor_tela_TRR
        '
        Me.cor_tela_TRR.Enabled = False
        Me.cor_tela_TRR.Location = New System.Drawing.Point(821, 391)
        Me.cor_tela_TRR.Name = "cor_tela_TRR"
        Me.cor_tela_TRR.Size = New System.Drawing.Size(100, 20)
        Me.cor_tela_TRR.TabIndex = 7
        Me.cor_tela_TRR.Visible = False
        '
        'linguagem_TRR
        '
        Me.linguagem_TRR.Enabled = False
        Me.linguagem_TRR.Location = New System.Drawing.Point(927, 391)
        Me.linguagem_TRR.Name = "linguagem_TRR"
        Me.linguagem_TRR.Size = New System.Drawing.Size(100, 20)
        Me.linguagem_TRR.TabIndex = 6
        Me.linguagem_TRR.Visible = False
        '
        'MT4_ENDE_TR
        '
        Me.MT4_ENDE_TR.Enabled = False
        Me.MT4_ENDE_TR.Location = New System.Drawing.Point(927, 417)
        Me.MT4_ENDE_TR.Name = "MT4_ENDE_TR"
        Me.MT4_ENDE_TR.Size = New System.Drawing.Size(100, 20)
        Me.MT4_ENDE_TR.TabIndex = 1
        Me.MT4_ENDE_TR.Visible = False
        '
        'lotss_TR
        '
        Me.lotss_TR.Enabled = False
        Me.lotss_TR.Location = New System.Drawing.Point(1033, 417)
        Me.lotss_TR.Name = "lotss_TR"
        Me.lotss_TR.Size = New System.Drawing.Size(100, 20)
        Me.lotss_TR.TabIndex = 5
        Me.lotss_TR.Visible = False
        '
        'STOPLOSS_TR
        '
        Me.STOPLOSS_TR.Enabled = False
        Me.STOPLOSS_TR.Location = New System.Drawing.Point(821, 417)
        Me.STOPLOSS_TR.Name = "STOPLOSS_TR"
        Me.STOPLOSS_TR.Size = New System.Drawing.Size(100, 20)
        Me.STOPLOSS_TR.TabIndex = 2
        Me.STOPLOSS_TR.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.DarkBlue
        Me.Panel7.Controls.Add(Me.MOEDA_CORRENT)
        Me.Panel7.Controls.Add(Me.sts_centr_sis)
        Me.Panel7.Controls.Add(Me.sts_sisty)
        Me.Panel7.Controls.Add(Me.Button5)
        Me.Panel7.Controls.Add(Me.Button3)
        Me.Panel7.Controls.Add(Me.Button2)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Location = New System.Drawing.Point(1, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(568, 31)
        Me.Panel7.TabIndex = 2
        '
        'sts_centr_sis
        '
        Me.sts_centr_sis.BackColor = System.Drawing.Color.ForestGreen
        Me.sts_centr_sis.Location = New System.Drawing.Point(559, 4)
        Me.sts_centr_sis.Name = "sts_centr_sis"
        Me.sts_centr_sis.Size = New System.Drawing.Size(4, 23)
        Me.sts_centr_sis.TabIndex = 42
        '
        'sts_sisty
        '
        Me.sts_sisty.BackColor = System.Drawing.Color.Red
        Me.sts_sisty.Controls.Add(Me.sts_spresd2)
        Me.sts_sisty.Controls.Add(Me.sts_spresd1)
        Me.sts_sisty.Controls.Add(Me.Panel2)
        Me.sts_sisty.Location = New System.Drawing.Point(557, 4)
        Me.sts_sisty.Name = "sts_sisty"
        Me.sts_sisty.Size = New System.Drawing.Size(8, 23)
        Me.sts_sisty.TabIndex = 41
        '
        'sts_spresd2
        '
        Me.sts_spresd2.BackColor = System.Drawing.Color.Blue
        Me.sts_spresd2.Location = New System.Drawing.Point(0, 16)
        Me.sts_spresd2.Name = "sts_spresd2"
        Me.sts_spresd2.Size = New System.Drawing.Size(8, 4)
        Me.sts_spresd2.TabIndex = 45
        '
        'sts_spresd1
        '
        Me.sts_spresd1.BackColor = System.Drawing.Color.Blue
        Me.sts_spresd1.Location = New System.Drawing.Point(0, 3)
        Me.sts_spresd1.Name = "sts_spresd1"
        Me.sts_spresd1.Size = New System.Drawing.Size(8, 4)
        Me.sts_spresd1.TabIndex = 44
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Blue
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(8, 4)
        Me.Panel2.TabIndex = 43
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button5.Location = New System.Drawing.Point(129, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(126, 24)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "Expert Advisor"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button3.Location = New System.Drawing.Point(365, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Configurar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button2.Location = New System.Drawing.Point(3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(126, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Negociação"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'trava1
        '
        Me.trava1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.trava1.Enabled = False
        Me.trava1.Location = New System.Drawing.Point(715, 469)
        Me.trava1.MaxLength = 2
        Me.trava1.Name = "trava1"
        Me.trava1.Size = New System.Drawing.Size(100, 20)
        Me.trava1.TabIndex = 4
        Me.trava1.Visible = False
        '
        'calks1
        '
        Me.calks1.Enabled = False
        Me.calks1.Location = New System.Drawing.Point(821, 469)
        Me.calks1.Name = "calks1"
        Me.calks1.Size = New System.Drawing.Size(100, 20)
        Me.calks1.TabIndex = 5
        Me.calks1.Visible = False
        '
        'linguagem_tr
        '
        Me.linguagem_tr.Enabled = False
        Me.linguagem_tr.Location = New System.Drawing.Point(927, 469)
        Me.linguagem_tr.Name = "linguagem_tr"
        Me.linguagem_tr.Size = New System.Drawing.Size(100, 20)
        Me.linguagem_tr.TabIndex = 6
        Me.linguagem_tr.Visible = False
        '
        'calkz1
        '
        Me.calkz1.Enabled = False
        Me.calkz1.Location = New System.Drawing.Point(821, 443)
        Me.calkz1.Name = "calkz1"
        Me.calkz1.Size = New System.Drawing.Size(100, 20)
        Me.calkz1.TabIndex = 7
        Me.calkz1.Visible = False
        '
        'tot_lucro_tr
        '
        Me.tot_lucro_tr.Enabled = False
        Me.tot_lucro_tr.Location = New System.Drawing.Point(1033, 443)
        Me.tot_lucro_tr.Name = "tot_lucro_tr"
        Me.tot_lucro_tr.Size = New System.Drawing.Size(100, 20)
        Me.tot_lucro_tr.TabIndex = 7
        Me.tot_lucro_tr.Visible = False
        '
        'cor_tela
        '
        Me.cor_tela.Enabled = False
        Me.cor_tela.Location = New System.Drawing.Point(1033, 469)
        Me.cor_tela.Name = "cor_tela"
        Me.cor_tela.Size = New System.Drawing.Size(100, 20)
        Me.cor_tela.TabIndex = 9
        Me.cor_tela.Text = "3"
        Me.cor_tela.Visible = False
        '
        'MD_teste_TR
        '
        Me.MD_teste_TR.Enabled = False
        Me.MD_teste_TR.Location = New System.Drawing.Point(1033, 391)
        Me.MD_teste_TR.Name = "MD_teste_TR"
        Me.MD_teste_TR.Size = New System.Drawing.Size(100, 20)
        Me.MD_teste_TR.TabIndex = 10
        Me.MD_teste_TR.Text = "False"
        Me.MD_teste_TR.Visible = False
        '
        'cc_cont
        '
        Me.cc_cont.Enabled = False
        Me.cc_cont.Location = New System.Drawing.Point(715, 495)
        Me.cc_cont.Name = "cc_cont"
        Me.cc_cont.Size = New System.Drawing.Size(100, 20)
        Me.cc_cont.TabIndex = 12
        Me.cc_cont.Visible = False
        '
        'cc_valoab
        '
        Me.cc_valoab.Enabled = False
        Me.cc_valoab.Location = New System.Drawing.Point(821, 495)
        Me.cc_valoab.Name = "cc_valoab"
        Me.cc_valoab.Size = New System.Drawing.Size(100, 20)
        Me.cc_valoab.TabIndex = 13
        Me.cc_valoab.Visible = False
        '
        'vv_cont
        '
        Me.vv_cont.Enabled = False
        Me.vv_cont.Location = New System.Drawing.Point(927, 495)
        Me.vv_cont.Name = "vv_cont"
        Me.vv_cont.Size = New System.Drawing.Size(100, 20)
        Me.vv_cont.TabIndex = 14
        Me.vv_cont.Visible = False
        '
        'vv_valoab
        '
        Me.vv_valoab.Enabled = False
        Me.vv_valoab.Location = New System.Drawing.Point(1033, 495)
        Me.vv_valoab.Name = "vv_valoab"
        Me.vv_valoab.Size = New System.Drawing.Size(100, 20)
        Me.vv_valoab.TabIndex = 15
        Me.vv_valoab.Visible = False
        '
        'vv_valoab_TR
        '
        Me.vv_valoab_TR.Enabled = False
        Me.vv_valoab_TR.Location = New System.Drawing.Point(1033, 521)
        Me.vv_valoab_TR.Name = "vv_valoab_TR"
        Me.vv_valoab_TR.Size = New System.Drawing.Size(100, 20)
        Me.vv_valoab_TR.TabIndex = 19
        Me.vv_valoab_TR.Visible = False
        '
        'vv_cont_TR
        '
        Me.vv_cont_TR.Enabled = False
        Me.vv_cont_TR.Location = New System.Drawing.Point(927, 521)
        Me.vv_cont_TR.Name = "vv_cont_TR"
        Me.vv_cont_TR.Size = New System.Drawing.Size(100, 20)
        Me.vv_cont_TR.TabIndex = 18
        Me.vv_cont_TR.Visible = False
        '
        'cc_valoab_TR
        '
        Me.cc_valoab_TR.Enabled = False
        Me.cc_valoab_TR.Location = New System.Drawing.Point(821, 521)
        Me.cc_valoab_TR.Name = "cc_valoab_TR"
        Me.cc_valoab_TR.Size = New System.Drawing.Size(100, 20)
        Me.cc_valoab_TR.TabIndex = 17
        Me.cc_valoab_TR.Visible = False
        '
        'cc_cont_TR
        '
        Me.cc_cont_TR.Enabled = False
        Me.cc_cont_TR.Location = New System.Drawing.Point(715, 521)
        Me.cc_cont_TR.Name = "cc_cont_TR"
        Me.cc_cont_TR.Size = New System.Drawing.Size(100, 20)
        Me.cc_cont_TR.TabIndex = 16
        Me.cc_cont_TR.Visible = False
        '
        'TEXT_EMABE
        '
        Me.TEXT_EMABE.Enabled = False
        Me.TEXT_EMABE.Location = New System.Drawing.Point(715, 417)
        Me.TEXT_EMABE.Name = "TEXT_EMABE"
        Me.TEXT_EMABE.Size = New System.Drawing.Size(100, 20)
        Me.TEXT_EMABE.TabIndex = 12
        Me.TEXT_EMABE.Text = "Aberto "
        Me.TEXT_EMABE.Visible = False
        '
        'prec_agr_comp
        '
        Me.prec_agr_comp.Enabled = False
        Me.prec_agr_comp.Location = New System.Drawing.Point(715, 392)
        Me.prec_agr_comp.Name = "prec_agr_comp"
        Me.prec_agr_comp.Size = New System.Drawing.Size(100, 20)
        Me.prec_agr_comp.TabIndex = 12
        Me.prec_agr_comp.Text = "0"
        Me.prec_agr_comp.Visible = False
        '
        'TEXT_mda
        '
        Me.TEXT_mda.Enabled = False
        Me.TEXT_mda.Location = New System.Drawing.Point(715, 366)
        Me.TEXT_mda.Name = "TEXT_mda"
        Me.TEXT_mda.Size = New System.Drawing.Size(100, 20)
        Me.TEXT_mda.TabIndex = 13
        Me.TEXT_mda.Visible = False
        '
        'prec_agr_vend
        '
        Me.prec_agr_vend.Enabled = False
        Me.prec_agr_vend.Location = New System.Drawing.Point(715, 441)
        Me.prec_agr_vend.Name = "prec_agr_vend"
        Me.prec_agr_vend.Size = New System.Drawing.Size(100, 20)
        Me.prec_agr_vend.TabIndex = 10
        Me.prec_agr_vend.Text = "0"
        Me.prec_agr_vend.Visible = False
        '
        'focusado
        '
        Me.focusado.Location = New System.Drawing.Point(3, 297)
        Me.focusado.Name = "focusado"
        Me.focusado.Size = New System.Drawing.Size(75, 23)
        Me.focusado.TabIndex = 20
        Me.focusado.Text = "Button4"
        Me.focusado.UseVisualStyleBackColor = True
        '
        'Buscar_lucro_comp_tr
        '
        Me.Buscar_lucro_comp_tr.Enabled = False
        Me.Buscar_lucro_comp_tr.Location = New System.Drawing.Point(1033, 547)
        Me.Buscar_lucro_comp_tr.Name = "Buscar_lucro_comp_tr"
        Me.Buscar_lucro_comp_tr.Size = New System.Drawing.Size(100, 20)
        Me.Buscar_lucro_comp_tr.TabIndex = 25
        Me.Buscar_lucro_comp_tr.Visible = False
        '
        'Buscar_lucro_vend_tr
        '
        Me.Buscar_lucro_vend_tr.Enabled = False
        Me.Buscar_lucro_vend_tr.Location = New System.Drawing.Point(1033, 573)
        Me.Buscar_lucro_vend_tr.Name = "Buscar_lucro_vend_tr"
        Me.Buscar_lucro_vend_tr.Size = New System.Drawing.Size(100, 20)
        Me.Buscar_lucro_vend_tr.TabIndex = 26
        Me.Buscar_lucro_vend_tr.Visible = False
        '
        'Spready_max_TR
        '
        Me.Spready_max_TR.Enabled = False
        Me.Spready_max_TR.Location = New System.Drawing.Point(715, 547)
        Me.Spready_max_TR.Name = "Spready_max_TR"
        Me.Spready_max_TR.Size = New System.Drawing.Size(100, 20)
        Me.Spready_max_TR.TabIndex = 27
        Me.Spready_max_TR.Visible = False
        '
        'RSK_REC
        '
        Me.RSK_REC.Enabled = False
        Me.RSK_REC.Location = New System.Drawing.Point(715, 573)
        Me.RSK_REC.Name = "RSK_REC"
        Me.RSK_REC.Size = New System.Drawing.Size(100, 20)
        Me.RSK_REC.TabIndex = 28
        Me.RSK_REC.Text = "3"
        Me.RSK_REC.Visible = False
        '
        'Risco_Recomp_tr
        '
        Me.Risco_Recomp_tr.Enabled = False
        Me.Risco_Recomp_tr.Location = New System.Drawing.Point(821, 573)
        Me.Risco_Recomp_tr.Name = "Risco_Recomp_tr"
        Me.Risco_Recomp_tr.Size = New System.Drawing.Size(206, 20)
        Me.Risco_Recomp_tr.TabIndex = 28
        Me.Risco_Recomp_tr.Visible = False
        '
        'MOEDA_CORRENT_TR
        '
        Me.MOEDA_CORRENT_TR.Enabled = False
        Me.MOEDA_CORRENT_TR.Location = New System.Drawing.Point(1033, 366)
        Me.MOEDA_CORRENT_TR.Name = "MOEDA_CORRENT_TR"
        Me.MOEDA_CORRENT_TR.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_CORRENT_TR.TabIndex = 29
        Me.MOEDA_CORRENT_TR.Visible = False
        '
        'LOCAL_SERVERS_CLONE
        '
        Me.LOCAL_SERVERS_CLONE.Enabled = False
        Me.LOCAL_SERVERS_CLONE.Location = New System.Drawing.Point(480, 573)
        Me.LOCAL_SERVERS_CLONE.Name = "LOCAL_SERVERS_CLONE"
        Me.LOCAL_SERVERS_CLONE.Size = New System.Drawing.Size(226, 20)
        Me.LOCAL_SERVERS_CLONE.TabIndex = 37
        Me.LOCAL_SERVERS_CLONE.Visible = False
        '
        'CLONER_REAJUSTS1
        '
        Me.CLONER_REAJUSTS1.Enabled = False
        Me.CLONER_REAJUSTS1.Location = New System.Drawing.Point(480, 547)
        Me.CLONER_REAJUSTS1.Name = "CLONER_REAJUSTS1"
        Me.CLONER_REAJUSTS1.Size = New System.Drawing.Size(226, 20)
        Me.CLONER_REAJUSTS1.TabIndex = 37
        Me.CLONER_REAJUSTS1.Visible = False
        '
        'LER_REDE_SCRAVA
        '
        Me.LER_REDE_SCRAVA.Enabled = True
        Me.LER_REDE_SCRAVA.Interval = 1000
        '
        'VALOR_COMP_LAN
        '
        Me.VALOR_COMP_LAN.Enabled = False
        Me.VALOR_COMP_LAN.Location = New System.Drawing.Point(623, 521)
        Me.VALOR_COMP_LAN.Name = "VALOR_COMP_LAN"
        Me.VALOR_COMP_LAN.Size = New System.Drawing.Size(83, 20)
        Me.VALOR_COMP_LAN.TabIndex = 38
        Me.VALOR_COMP_LAN.Text = "0"
        Me.VALOR_COMP_LAN.Visible = False
        '
        'VALOR_VEND_LAN
        '
        Me.VALOR_VEND_LAN.Enabled = False
        Me.VALOR_VEND_LAN.Location = New System.Drawing.Point(623, 495)
        Me.VALOR_VEND_LAN.Name = "VALOR_VEND_LAN"
        Me.VALOR_VEND_LAN.Size = New System.Drawing.Size(83, 20)
        Me.VALOR_VEND_LAN.TabIndex = 39
        Me.VALOR_VEND_LAN.Text = "0"
        Me.VALOR_VEND_LAN.Visible = False
        '
        'linguagem_trtr
        '
        Me.linguagem_trtr.Enabled = False
        Me.linguagem_trtr.Location = New System.Drawing.Point(480, 521)
        Me.linguagem_trtr.Name = "linguagem_trtr"
        Me.linguagem_trtr.Size = New System.Drawing.Size(100, 20)
        Me.linguagem_trtr.TabIndex = 40
        Me.linguagem_trtr.Visible = False
        '
        'TIP_ACT
        '
        Me.TIP_ACT.Enabled = False
        Me.TIP_ACT.Location = New System.Drawing.Point(599, 340)
        Me.TIP_ACT.Name = "TIP_ACT"
        Me.TIP_ACT.Size = New System.Drawing.Size(100, 20)
        Me.TIP_ACT.TabIndex = 41
        Me.TIP_ACT.Visible = False
        '
        'MOEDA_CORRENT_GH
        '
        Me.MOEDA_CORRENT_GH.Enabled = False
        Me.MOEDA_CORRENT_GH.Location = New System.Drawing.Point(623, 469)
        Me.MOEDA_CORRENT_GH.Name = "MOEDA_CORRENT_GH"
        Me.MOEDA_CORRENT_GH.Size = New System.Drawing.Size(83, 20)
        Me.MOEDA_CORRENT_GH.TabIndex = 42
        Me.MOEDA_CORRENT_GH.Visible = False
        '
        'spredyx_sty
        '
        Me.spredyx_sty.Enabled = False
        Me.spredyx_sty.Location = New System.Drawing.Point(599, 417)
        Me.spredyx_sty.Name = "spredyx_sty"
        Me.spredyx_sty.Size = New System.Drawing.Size(100, 20)
        Me.spredyx_sty.TabIndex = 0
        Me.spredyx_sty.Visible = False
        '
        'keipreid1
        '
        Me.keipreid1.Enabled = False
        Me.keipreid1.Location = New System.Drawing.Point(12, 589)
        Me.keipreid1.Name = "keipreid1"
        Me.keipreid1.Size = New System.Drawing.Size(31, 20)
        Me.keipreid1.TabIndex = 41
        '
        'keipreid2
        '
        Me.keipreid2.Enabled = False
        Me.keipreid2.Location = New System.Drawing.Point(12, 563)
        Me.keipreid2.Name = "keipreid2"
        Me.keipreid2.Size = New System.Drawing.Size(31, 20)
        Me.keipreid2.TabIndex = 42
        '
        'key_chv
        '
        Me.key_chv.Enabled = True
        Me.key_chv.Interval = 5000
        '
        'biiliy
        '
        Me.biiliy.Enabled = False
        Me.biiliy.Location = New System.Drawing.Point(480, 495)
        Me.biiliy.Name = "biiliy"
        Me.biiliy.Size = New System.Drawing.Size(100, 20)
        Me.biiliy.TabIndex = 2
        Me.biiliy.Visible = False
        '
        'mostrar_labt
        '
        Me.mostrar_labt.Enabled = False
        Me.mostrar_labt.Location = New System.Drawing.Point(480, 369)
        Me.mostrar_labt.Name = "mostrar_labt"
        Me.mostrar_labt.Size = New System.Drawing.Size(100, 20)
        Me.mostrar_labt.TabIndex = 43
        Me.mostrar_labt.Visible = False
        '
        'accont_balanc
        '
        Me.accont_balanc.Enabled = False
        Me.accont_balanc.Location = New System.Drawing.Point(480, 390)
        Me.accont_balanc.Name = "accont_balanc"
        Me.accont_balanc.Size = New System.Drawing.Size(100, 20)
        Me.accont_balanc.TabIndex = 43
        Me.accont_balanc.Visible = False
        '
        'calk_porcent1
        '
        Me.calk_porcent1.Enabled = False
        Me.calk_porcent1.Location = New System.Drawing.Point(480, 411)
        Me.calk_porcent1.Name = "calk_porcent1"
        Me.calk_porcent1.Size = New System.Drawing.Size(100, 20)
        Me.calk_porcent1.TabIndex = 44
        Me.calk_porcent1.Visible = False
        '
        'tot_risc_zx
        '
        Me.tot_risc_zx.Enabled = False
        Me.tot_risc_zx.Location = New System.Drawing.Point(480, 432)
        Me.tot_risc_zx.Name = "tot_risc_zx"
        Me.tot_risc_zx.Size = New System.Drawing.Size(100, 20)
        Me.tot_risc_zx.TabIndex = 2
        Me.tot_risc_zx.Visible = False
        '
        'porcent_kal1
        '
        Me.porcent_kal1.Enabled = False
        Me.porcent_kal1.Location = New System.Drawing.Point(480, 453)
        Me.porcent_kal1.Name = "porcent_kal1"
        Me.porcent_kal1.Size = New System.Drawing.Size(100, 20)
        Me.porcent_kal1.TabIndex = 45
        Me.porcent_kal1.Visible = False
        '
        'porcent_kal2
        '
        Me.porcent_kal2.Enabled = False
        Me.porcent_kal2.Location = New System.Drawing.Point(480, 474)
        Me.porcent_kal2.Name = "porcent_kal2"
        Me.porcent_kal2.Size = New System.Drawing.Size(100, 20)
        Me.porcent_kal2.TabIndex = 46
        Me.porcent_kal2.Visible = False
        '
        'MOEDA_CORRENT_index
        '
        Me.MOEDA_CORRENT_index.Enabled = False
        Me.MOEDA_CORRENT_index.Location = New System.Drawing.Point(480, 340)
        Me.MOEDA_CORRENT_index.Name = "MOEDA_CORRENT_index"
        Me.MOEDA_CORRENT_index.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_CORRENT_index.TabIndex = 43
        Me.MOEDA_CORRENT_index.Visible = False
        '
        'acompanahr_simb_tr
        '
        Me.acompanahr_simb_tr.Enabled = False
        Me.acompanahr_simb_tr.Location = New System.Drawing.Point(374, 547)
        Me.acompanahr_simb_tr.Name = "acompanahr_simb_tr"
        Me.acompanahr_simb_tr.Size = New System.Drawing.Size(100, 20)
        Me.acompanahr_simb_tr.TabIndex = 49
        Me.acompanahr_simb_tr.Visible = False
        '
        'auto_index_moed_tr
        '
        Me.auto_index_moed_tr.Enabled = False
        Me.auto_index_moed_tr.Location = New System.Drawing.Point(374, 572)
        Me.auto_index_moed_tr.Name = "auto_index_moed_tr"
        Me.auto_index_moed_tr.Size = New System.Drawing.Size(100, 20)
        Me.auto_index_moed_tr.TabIndex = 50
        Me.auto_index_moed_tr.Visible = False
        '
        'keipreid3
        '
        Me.keipreid3.Enabled = False
        Me.keipreid3.Location = New System.Drawing.Point(12, 615)
        Me.keipreid3.Name = "keipreid3"
        Me.keipreid3.Size = New System.Drawing.Size(31, 20)
        Me.keipreid3.TabIndex = 51
        '
        'keipreid4
        '
        Me.keipreid4.Enabled = False
        Me.keipreid4.Location = New System.Drawing.Point(12, 641)
        Me.keipreid4.Name = "keipreid4"
        Me.keipreid4.Size = New System.Drawing.Size(31, 20)
        Me.keipreid4.TabIndex = 53
        '
        'keipreid5
        '
        Me.keipreid5.Enabled = False
        Me.keipreid5.Location = New System.Drawing.Point(12, 667)
        Me.keipreid5.Name = "keipreid5"
        Me.keipreid5.Size = New System.Drawing.Size(31, 20)
        Me.keipreid5.TabIndex = 52
        '
        'keipreid7
        '
        Me.keipreid7.Enabled = False
        Me.keipreid7.Location = New System.Drawing.Point(12, 719)
        Me.keipreid7.Name = "keipreid7"
        Me.keipreid7.Size = New System.Drawing.Size(31, 20)
        Me.keipreid7.TabIndex = 54
        '
        'keipreid6
        '
        Me.keipreid6.Enabled = False
        Me.keipreid6.Location = New System.Drawing.Point(12, 693)
        Me.keipreid6.Name = "keipreid6"
        Me.keipreid6.Size = New System.Drawing.Size(31, 20)
        Me.keipreid6.TabIndex = 55
        '
        'keipreid9
        '
        Me.keipreid9.Enabled = False
        Me.keipreid9.Location = New System.Drawing.Point(52, 693)
        Me.keipreid9.Name = "keipreid9"
        Me.keipreid9.Size = New System.Drawing.Size(14, 20)
        Me.keipreid9.TabIndex = 56
        '
        'keipreid8
        '
        Me.keipreid8.Enabled = False
        Me.keipreid8.Location = New System.Drawing.Point(52, 719)
        Me.keipreid8.Name = "keipreid8"
        Me.keipreid8.Size = New System.Drawing.Size(14, 20)
        Me.keipreid8.TabIndex = 57
        '
        'SALVA_SPRED
        '
        Me.SALVA_SPRED.Enabled = False
        Me.SALVA_SPRED.Location = New System.Drawing.Point(374, 521)
        Me.SALVA_SPRED.Name = "SALVA_SPRED"
        Me.SALVA_SPRED.Size = New System.Drawing.Size(100, 20)
        Me.SALVA_SPRED.TabIndex = 2
        Me.SALVA_SPRED.Visible = False
        '
        'sub_som_stplc
        '
        Me.sub_som_stplc.Enabled = False
        Me.sub_som_stplc.Location = New System.Drawing.Point(374, 469)
        Me.sub_som_stplc.Name = "sub_som_stplc"
        Me.sub_som_stplc.Size = New System.Drawing.Size(79, 20)
        Me.sub_som_stplc.TabIndex = 59
        Me.sub_som_stplc.Visible = False
        '
        'sub_som_stplv
        '
        Me.sub_som_stplv.Enabled = False
        Me.sub_som_stplv.Location = New System.Drawing.Point(374, 495)
        Me.sub_som_stplv.Name = "sub_som_stplv"
        Me.sub_som_stplv.Size = New System.Drawing.Size(79, 20)
        Me.sub_som_stplv.TabIndex = 60
        Me.sub_som_stplv.Visible = False
        '
        'ATIVA_EM_TS
        '
        Me.ATIVA_EM_TS.Enabled = False
        Me.ATIVA_EM_TS.Location = New System.Drawing.Point(590, 469)
        Me.ATIVA_EM_TS.Name = "ATIVA_EM_TS"
        Me.ATIVA_EM_TS.Size = New System.Drawing.Size(25, 20)
        Me.ATIVA_EM_TS.TabIndex = 11
        Me.ATIVA_EM_TS.Text = "0"
        Me.ATIVA_EM_TS.Visible = False
        '
        'RESERV1
        '
        Me.RESERV1.Enabled = False
        Me.RESERV1.FormattingEnabled = True
        Me.RESERV1.Location = New System.Drawing.Point(374, 369)
        Me.RESERV1.Name = "RESERV1"
        Me.RESERV1.Size = New System.Drawing.Size(96, 95)
        Me.RESERV1.TabIndex = 41
        Me.RESERV1.Visible = False
        '
        'MOEDA_SALV
        '
        Me.MOEDA_SALV.Enabled = False
        Me.MOEDA_SALV.Location = New System.Drawing.Point(374, 340)
        Me.MOEDA_SALV.Name = "MOEDA_SALV"
        Me.MOEDA_SALV.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_SALV.TabIndex = 43
        Me.MOEDA_SALV.Visible = False
        '
        'MOEDA_ATUAR
        '
        Me.MOEDA_ATUAR.Enabled = False
        Me.MOEDA_ATUAR.Location = New System.Drawing.Point(264, 340)
        Me.MOEDA_ATUAR.Name = "MOEDA_ATUAR"
        Me.MOEDA_ATUAR.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_ATUAR.TabIndex = 49
        Me.MOEDA_ATUAR.Visible = False
        Me.MOEDA_ATUAR.WordWrap = False
        '
        'keipreid10
        '
        Me.keipreid10.Enabled = False
        Me.keipreid10.Location = New System.Drawing.Point(57, 671)
        Me.keipreid10.Multiline = True
        Me.keipreid10.Name = "keipreid10"
        Me.keipreid10.Size = New System.Drawing.Size(10, 16)
        Me.keipreid10.TabIndex = 61
        '
        'keipreid11
        '
        Me.keipreid11.Enabled = False
        Me.keipreid11.Location = New System.Drawing.Point(57, 651)
        Me.keipreid11.Multiline = True
        Me.keipreid11.Name = "keipreid11"
        Me.keipreid11.Size = New System.Drawing.Size(10, 10)
        Me.keipreid11.TabIndex = 62
        '
        'NEME_OKL
        '
        Me.NEME_OKL.Enabled = False
        Me.NEME_OKL.Location = New System.Drawing.Point(12, 537)
        Me.NEME_OKL.Name = "NEME_OKL"
        Me.NEME_OKL.Size = New System.Drawing.Size(31, 20)
        Me.NEME_OKL.TabIndex = 65
        Me.NEME_OKL.Visible = False
        '
        'TRUKSTARFul
        '
        Me.TRUKSTARFul.Enabled = False
        Me.TRUKSTARFul.Location = New System.Drawing.Point(14, 411)
        Me.TRUKSTARFul.Name = "TRUKSTARFul"
        Me.TRUKSTARFul.Size = New System.Drawing.Size(97, 20)
        Me.TRUKSTARFul.TabIndex = 65
        Me.TRUKSTARFul.Visible = False
        '
        'MDM1
        '
        Me.MDM1.Enabled = False
        Me.MDM1.Location = New System.Drawing.Point(14, 443)
        Me.MDM1.Name = "MDM1"
        Me.MDM1.Size = New System.Drawing.Size(29, 20)
        Me.MDM1.TabIndex = 66
        Me.MDM1.Visible = False
        '
        'MDM2
        '
        Me.MDM2.Enabled = False
        Me.MDM2.Location = New System.Drawing.Point(14, 469)
        Me.MDM2.Name = "MDM2"
        Me.MDM2.Size = New System.Drawing.Size(29, 20)
        Me.MDM2.TabIndex = 66
        Me.MDM2.Visible = False
        '
        'MDM3
        '
        Me.MDM3.Enabled = False
        Me.MDM3.Location = New System.Drawing.Point(14, 495)
        Me.MDM3.Name = "MDM3"
        Me.MDM3.Size = New System.Drawing.Size(29, 20)
        Me.MDM3.TabIndex = 67
        Me.MDM3.Visible = False
        '
        'MDM6
        '
        Me.MDM6.Enabled = False
        Me.MDM6.Location = New System.Drawing.Point(49, 495)
        Me.MDM6.Name = "MDM6"
        Me.MDM6.Size = New System.Drawing.Size(29, 20)
        Me.MDM6.TabIndex = 70
        Me.MDM6.Visible = False
        '
        'MDM5
        '
        Me.MDM5.Enabled = False
        Me.MDM5.Location = New System.Drawing.Point(49, 469)
        Me.MDM5.Name = "MDM5"
        Me.MDM5.Size = New System.Drawing.Size(29, 20)
        Me.MDM5.TabIndex = 69
        Me.MDM5.Visible = False
        '
        'MDM4
        '
        Me.MDM4.Enabled = False
        Me.MDM4.Location = New System.Drawing.Point(49, 443)
        Me.MDM4.Name = "MDM4"
        Me.MDM4.Size = New System.Drawing.Size(29, 20)
        Me.MDM4.TabIndex = 68
        Me.MDM4.Visible = False
        '
        'MDM9
        '
        Me.MDM9.Enabled = False
        Me.MDM9.Location = New System.Drawing.Point(84, 495)
        Me.MDM9.Name = "MDM9"
        Me.MDM9.Size = New System.Drawing.Size(29, 20)
        Me.MDM9.TabIndex = 73
        Me.MDM9.Visible = False
        '
        'MDM8
        '
        Me.MDM8.Enabled = False
        Me.MDM8.Location = New System.Drawing.Point(84, 470)
        Me.MDM8.Name = "MDM8"
        Me.MDM8.Size = New System.Drawing.Size(29, 20)
        Me.MDM8.TabIndex = 72
        Me.MDM8.Visible = False
        '
        'MDM7
        '
        Me.MDM7.Enabled = False
        Me.MDM7.Location = New System.Drawing.Point(84, 444)
        Me.MDM7.Name = "MDM7"
        Me.MDM7.Size = New System.Drawing.Size(29, 20)
        Me.MDM7.TabIndex = 71
        Me.MDM7.Visible = False
        '
        'MDM10
        '
        Me.MDM10.Enabled = False
        Me.MDM10.Location = New System.Drawing.Point(119, 444)
        Me.MDM10.Name = "MDM10"
        Me.MDM10.Size = New System.Drawing.Size(29, 20)
        Me.MDM10.TabIndex = 74
        Me.MDM10.Visible = False
        '
        'Spready_max_TRENV
        '
        Me.Spready_max_TRENV.Enabled = False
        Me.Spready_max_TRENV.Location = New System.Drawing.Point(268, 547)
        Me.Spready_max_TRENV.Name = "Spready_max_TRENV"
        Me.Spready_max_TRENV.Size = New System.Drawing.Size(100, 20)
        Me.Spready_max_TRENV.TabIndex = 29
        Me.Spready_max_TRENV.Visible = False
        '
        'MOEDA_CORRENT_TRENY
        '
        Me.MOEDA_CORRENT_TRENY.Enabled = False
        Me.MOEDA_CORRENT_TRENY.Location = New System.Drawing.Point(268, 573)
        Me.MOEDA_CORRENT_TRENY.Name = "MOEDA_CORRENT_TRENY"
        Me.MOEDA_CORRENT_TRENY.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_CORRENT_TRENY.TabIndex = 75
        Me.MOEDA_CORRENT_TRENY.Visible = False
        '
        'keipreid12
        '
        Me.keipreid12.Enabled = False
        Me.keipreid12.Location = New System.Drawing.Point(57, 633)
        Me.keipreid12.Multiline = True
        Me.keipreid12.Name = "keipreid12"
        Me.keipreid12.Size = New System.Drawing.Size(10, 12)
        Me.keipreid12.TabIndex = 76
        '
        'REG1_COMP
        '
        Me.REG1_COMP.Enabled = False
        Me.REG1_COMP.Location = New System.Drawing.Point(264, 432)
        Me.REG1_COMP.Name = "REG1_COMP"
        Me.REG1_COMP.Size = New System.Drawing.Size(100, 20)
        Me.REG1_COMP.TabIndex = 66
        Me.REG1_COMP.Visible = False
        '
        'REG1_VEND
        '
        Me.REG1_VEND.Enabled = False
        Me.REG1_VEND.Location = New System.Drawing.Point(264, 453)
        Me.REG1_VEND.Name = "REG1_VEND"
        Me.REG1_VEND.Size = New System.Drawing.Size(100, 20)
        Me.REG1_VEND.TabIndex = 77
        Me.REG1_VEND.Visible = False
        '
        'RSK_REC_TYU
        '
        Me.RSK_REC_TYU.Enabled = False
        Me.RSK_REC_TYU.Location = New System.Drawing.Point(264, 392)
        Me.RSK_REC_TYU.Name = "RSK_REC_TYU"
        Me.RSK_REC_TYU.Size = New System.Drawing.Size(100, 20)
        Me.RSK_REC_TYU.TabIndex = 78
        Me.RSK_REC_TYU.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(135, 0)
        Me.ControlBox = False
        Me.Controls.Add(Me.RSK_REC_TYU)
        Me.Controls.Add(Me.TRUKSTARFul)
        Me.Controls.Add(Me.REG1_VEND)
        Me.Controls.Add(Me.REG1_COMP)
        Me.Controls.Add(Me.keipreid12)
        Me.Controls.Add(Me.Spready_max_TRENV)
        Me.Controls.Add(Me.MOEDA_CORRENT_TRENY)
        Me.Controls.Add(Me.TRUKSTAR)
        Me.Controls.Add(Me.MDM10)
        Me.Controls.Add(Me.MDM9)
        Me.Controls.Add(Me.MDM8)
        Me.Controls.Add(Me.NEME_OKL)
        Me.Controls.Add(Me.MDM7)
        Me.Controls.Add(Me.keipreid11)
        Me.Controls.Add(Me.keipreid10)
        Me.Controls.Add(Me.MOEDA_ATUAR)
        Me.Controls.Add(Me.MDM6)
        Me.Controls.Add(Me.MDM5)
        Me.Controls.Add(Me.MOEDA_SALV)
        Me.Controls.Add(Me.MDM4)
        Me.Controls.Add(Me.ATIVA_EM_TS)
        Me.Controls.Add(Me.MDM3)
        Me.Controls.Add(Me.RESERV1)
        Me.Controls.Add(Me.MDM2)
        Me.Controls.Add(Me.sub_som_stplv)
        Me.Controls.Add(Me.MDM1)
        Me.Controls.Add(Me.SALVA_SPRED)
        Me.Controls.Add(Me.sub_som_stplc)
        Me.Controls.Add(Me.keipreid9)
        Me.Controls.Add(Me.keipreid7)
        Me.Controls.Add(Me.keipreid5)
        Me.Controls.Add(Me.keipreid8)
        Me.Controls.Add(Me.keipreid4)
        Me.Controls.Add(Me.keipreid6)
        Me.Controls.Add(Me.keipreid3)
        Me.Controls.Add(Me.auto_index_moed_tr)
        Me.Controls.Add(Me.MOEDA_CORRENT_index)
        Me.Controls.Add(Me.acompanahr_simb_tr)
        Me.Controls.Add(Me.mostrar_labt)
        Me.Controls.Add(Me.porcent_kal2)
        Me.Controls.Add(Me.porcent_kal1)
        Me.Controls.Add(Me.biiliy)
        Me.Controls.Add(Me.tot_risc_zx)
        Me.Controls.Add(Me.keipreid2)
        Me.Controls.Add(Me.calk_porcent1)
        Me.Controls.Add(Me.spredyx_sty)
        Me.Controls.Add(Me.accont_balanc)
        Me.Controls.Add(Me.keipreid1)
        Me.Controls.Add(Me._NON_)
        Me.Controls.Add(Me.MSG_SERV)
        Me.Controls.Add(Me.MOEDA_CORRENT_GH)
        Me.Controls.Add(Me.TIP_ACT)
        Me.Controls.Add(Me.linguagem_trtr)
        Me.Controls.Add(Me.CLONER_REAJUSTS1)
        Me.Controls.Add(Me.MOEDA_CORRENT_TR)
        Me.Controls.Add(Me.LOCAL_SERVERS_CLONE)
        Me.Controls.Add(Me.VALOR_COMP_LAN)
        Me.Controls.Add(Me.Risco_Recomp_tr)
        Me.Controls.Add(Me.Spready_max_TR)
        Me.Controls.Add(Me.VALOR_VEND_LAN)
        Me.Controls.Add(Me.RSK_REC)
        Me.Controls.Add(Me.Buscar_lucro_vend_tr)
        Me.Controls.Add(Me.cont_tmp_env)
        Me.Controls.Add(Me.Buscar_lucro_comp_tr)
        Me.Controls.Add(Me.focusado)
        Me.Controls.Add(Me.vv_valoab_TR)
        Me.Controls.Add(Me.velocidade_loads)
        Me.Controls.Add(Me.LOCAL_SERV)
        Me.Controls.Add(Me.vv_cont_TR)
        Me.Controls.Add(Me.acc_SERV_OK)
        Me.Controls.Add(Me.prec_agr_vend)
        Me.Controls.Add(Me.cc_valoab_TR)
        Me.Controls.Add(Me.TEXT_EMABE)
        Me.Controls.Add(Me.cc_cont_TR)
        Me.Controls.Add(Me.TEXT_mda)
        Me.Controls.Add(Me.vv_valoab)
        Me.Controls.Add(Me.prec_agr_comp)
        Me.Controls.Add(Me.vv_cont)
        Me.Controls.Add(Me.cc_valoab)
        Me.Controls.Add(Me.spread_ag)
        Me.Controls.Add(Me.cc_cont)
        Me.Controls.Add(Me.MD_teste_TR)
        Me.Controls.Add(Me.linguagem_TRR)
        Me.Controls.Add(Me.cor_tela_TRR)
        Me.Controls.Add(Me.cor_tela)
        Me.Controls.Add(Me.tot_lucro_tr)
        Me.Controls.Add(Me.lotss_TR)
        Me.Controls.Add(Me.MT4_ENDE_TR)
        Me.Controls.Add(Me.linguagem_tr)
        Me.Controls.Add(Me.STOPLOSS_TR)
        Me.Controls.Add(Me.calks1)
        Me.Controls.Add(Me.calkz1)
        Me.Controls.Add(Me.trava1)
        Me.Controls.Add(Me.p2a)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.p1a)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = " Supervisor  Expert  V4"
        Me.p1a.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.p2a.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.velocit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.sts_sisty.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
