<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LISTA_SERVERS = New System.Windows.Forms.ListBox()
        Me.MOEDA1 = New System.Windows.Forms.TextBox()
        Me.STOPLOSS1 = New System.Windows.Forms.TextBox()
        Me.LOTS1 = New System.Windows.Forms.TextBox()
        Me.TAKPROFIT1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TAKPROFIT2 = New System.Windows.Forms.TextBox()
        Me.MOEDA2 = New System.Windows.Forms.TextBox()
        Me.LOTS2 = New System.Windows.Forms.TextBox()
        Me.STOPLOSS2 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FECHE_VEND = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FECHE_COMP = New System.Windows.Forms.TextBox()
        Me.REMOV_COOMP = New System.Windows.Forms.Timer(Me.components)
        Me.REMOV_VEEND = New System.Windows.Forms.Timer(Me.components)
        Me.REMOVE_CLOOS_COMP = New System.Windows.Forms.Timer(Me.components)
        Me.REMOVE_CLOOS_VEND = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SAIDA = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'LISTA_SERVERS
        '
        Me.LISTA_SERVERS.Enabled = False
        Me.LISTA_SERVERS.FormattingEnabled = True
        Me.LISTA_SERVERS.Location = New System.Drawing.Point(12, 12)
        Me.LISTA_SERVERS.Name = "LISTA_SERVERS"
        Me.LISTA_SERVERS.Size = New System.Drawing.Size(268, 69)
        Me.LISTA_SERVERS.TabIndex = 0
        Me.LISTA_SERVERS.Visible = False
        '
        'MOEDA1
        '
        Me.MOEDA1.Location = New System.Drawing.Point(16, 10)
        Me.MOEDA1.Name = "MOEDA1"
        Me.MOEDA1.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA1.TabIndex = 1
        '
        'STOPLOSS1
        '
        Me.STOPLOSS1.Location = New System.Drawing.Point(16, 38)
        Me.STOPLOSS1.Name = "STOPLOSS1"
        Me.STOPLOSS1.Size = New System.Drawing.Size(100, 20)
        Me.STOPLOSS1.TabIndex = 2
        '
        'LOTS1
        '
        Me.LOTS1.Location = New System.Drawing.Point(16, 64)
        Me.LOTS1.Name = "LOTS1"
        Me.LOTS1.Size = New System.Drawing.Size(100, 20)
        Me.LOTS1.TabIndex = 3
        '
        'TAKPROFIT1
        '
        Me.TAKPROFIT1.Location = New System.Drawing.Point(16, 90)
        Me.TAKPROFIT1.Name = "TAKPROFIT1"
        Me.TAKPROFIT1.Size = New System.Drawing.Size(100, 20)
        Me.TAKPROFIT1.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TAKPROFIT1)
        Me.Panel1.Controls.Add(Me.MOEDA1)
        Me.Panel1.Controls.Add(Me.LOTS1)
        Me.Panel1.Controls.Add(Me.STOPLOSS1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(494, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(124, 134)
        Me.Panel1.TabIndex = 5
        Me.Panel1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "COMPRA NORMAL"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TAKPROFIT2)
        Me.Panel2.Controls.Add(Me.MOEDA2)
        Me.Panel2.Controls.Add(Me.LOTS2)
        Me.Panel2.Controls.Add(Me.STOPLOSS2)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(630, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(124, 134)
        Me.Panel2.TabIndex = 6
        Me.Panel2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "VENDA NORMAL"
        '
        'TAKPROFIT2
        '
        Me.TAKPROFIT2.Location = New System.Drawing.Point(16, 90)
        Me.TAKPROFIT2.Name = "TAKPROFIT2"
        Me.TAKPROFIT2.Size = New System.Drawing.Size(100, 20)
        Me.TAKPROFIT2.TabIndex = 4
        '
        'MOEDA2
        '
        Me.MOEDA2.Location = New System.Drawing.Point(16, 10)
        Me.MOEDA2.Name = "MOEDA2"
        Me.MOEDA2.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA2.TabIndex = 1
        '
        'LOTS2
        '
        Me.LOTS2.Location = New System.Drawing.Point(16, 64)
        Me.LOTS2.Name = "LOTS2"
        Me.LOTS2.Size = New System.Drawing.Size(100, 20)
        Me.LOTS2.TabIndex = 3
        '
        'STOPLOSS2
        '
        Me.STOPLOSS2.Location = New System.Drawing.Point(16, 38)
        Me.STOPLOSS2.Name = "STOPLOSS2"
        Me.STOPLOSS2.Size = New System.Drawing.Size(100, 20)
        Me.STOPLOSS2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.FECHE_VEND)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(630, 214)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(124, 59)
        Me.Panel3.TabIndex = 8
        Me.Panel3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "VENDA FECHAR"
        '
        'FECHE_VEND
        '
        Me.FECHE_VEND.Location = New System.Drawing.Point(16, 10)
        Me.FECHE_VEND.Name = "FECHE_VEND"
        Me.FECHE_VEND.Size = New System.Drawing.Size(100, 20)
        Me.FECHE_VEND.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.FECHE_COMP)
        Me.Panel4.Enabled = False
        Me.Panel4.Location = New System.Drawing.Point(494, 214)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(124, 59)
        Me.Panel4.TabIndex = 7
        Me.Panel4.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "COMPRA FECHAR"
        '
        'FECHE_COMP
        '
        Me.FECHE_COMP.Location = New System.Drawing.Point(16, 10)
        Me.FECHE_COMP.Name = "FECHE_COMP"
        Me.FECHE_COMP.Size = New System.Drawing.Size(100, 20)
        Me.FECHE_COMP.TabIndex = 1
        '
        'REMOV_COOMP
        '
        Me.REMOV_COOMP.Interval = 1000
        '
        'REMOV_VEEND
        '
        Me.REMOV_VEEND.Interval = 1000
        '
        'REMOVE_CLOOS_COMP
        '
        Me.REMOVE_CLOOS_COMP.Interval = 1000
        '
        'REMOVE_CLOOS_VEND
        '
        Me.REMOVE_CLOOS_VEND.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'SAIDA
        '
        Me.SAIDA.Enabled = True
        Me.SAIDA.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(32, 20)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LISTA_SERVERS)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LISTA_SERVERS As System.Windows.Forms.ListBox
    Friend WithEvents MOEDA1 As System.Windows.Forms.TextBox
    Friend WithEvents STOPLOSS1 As System.Windows.Forms.TextBox
    Friend WithEvents LOTS1 As System.Windows.Forms.TextBox
    Friend WithEvents TAKPROFIT1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TAKPROFIT2 As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA2 As System.Windows.Forms.TextBox
    Friend WithEvents LOTS2 As System.Windows.Forms.TextBox
    Friend WithEvents STOPLOSS2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FECHE_VEND As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FECHE_COMP As System.Windows.Forms.TextBox
    Friend WithEvents REMOV_COOMP As System.Windows.Forms.Timer
    Friend WithEvents REMOV_VEEND As System.Windows.Forms.Timer
    Friend WithEvents REMOVE_CLOOS_COMP As System.Windows.Forms.Timer
    Friend WithEvents REMOVE_CLOOS_VEND As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SAIDA As System.Windows.Forms.Timer

End Class
