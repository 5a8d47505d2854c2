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
        Me.components = New System.ComponentModel.Container
        Me.LISTAR_SERV_CLONER = New System.Windows.Forms.ListBox
        Me.SOMADOR_ORDS_COMP_ESCRAVY = New System.Windows.Forms.ListBox
        Me.SOMADOR_ORDS_VEND_ESCRAVY = New System.Windows.Forms.ListBox
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X = New System.Windows.Forms.ListBox
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X = New System.Windows.Forms.ListBox
        Me.VALOR_COMP_LAN = New System.Windows.Forms.TextBox
        Me.VALOR_VEND_LAN = New System.Windows.Forms.TextBox
        Me.MOEDA_CORRENT = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LISTAR_SERV_CLONER
        '
        Me.LISTAR_SERV_CLONER.Enabled = False
        Me.LISTAR_SERV_CLONER.FormattingEnabled = True
        Me.LISTAR_SERV_CLONER.Location = New System.Drawing.Point(12, 12)
        Me.LISTAR_SERV_CLONER.Name = "LISTAR_SERV_CLONER"
        Me.LISTAR_SERV_CLONER.Size = New System.Drawing.Size(259, 56)
        Me.LISTAR_SERV_CLONER.TabIndex = 31
        Me.LISTAR_SERV_CLONER.Visible = False
        '
        'SOMADOR_ORDS_COMP_ESCRAVY
        '
        Me.SOMADOR_ORDS_COMP_ESCRAVY.Enabled = False
        Me.SOMADOR_ORDS_COMP_ESCRAVY.FormattingEnabled = True
        Me.SOMADOR_ORDS_COMP_ESCRAVY.Location = New System.Drawing.Point(88, 140)
        Me.SOMADOR_ORDS_COMP_ESCRAVY.Name = "SOMADOR_ORDS_COMP_ESCRAVY"
        Me.SOMADOR_ORDS_COMP_ESCRAVY.Size = New System.Drawing.Size(30, 69)
        Me.SOMADOR_ORDS_COMP_ESCRAVY.TabIndex = 46
        Me.SOMADOR_ORDS_COMP_ESCRAVY.Visible = False
        '
        'SOMADOR_ORDS_VEND_ESCRAVY
        '
        Me.SOMADOR_ORDS_VEND_ESCRAVY.Enabled = False
        Me.SOMADOR_ORDS_VEND_ESCRAVY.FormattingEnabled = True
        Me.SOMADOR_ORDS_VEND_ESCRAVY.Location = New System.Drawing.Point(52, 140)
        Me.SOMADOR_ORDS_VEND_ESCRAVY.Name = "SOMADOR_ORDS_VEND_ESCRAVY"
        Me.SOMADOR_ORDS_VEND_ESCRAVY.Size = New System.Drawing.Size(30, 69)
        Me.SOMADOR_ORDS_VEND_ESCRAVY.TabIndex = 47
        Me.SOMADOR_ORDS_VEND_ESCRAVY.Visible = False
        '
        'SOMADOR_ORDS_COMP_ESCRAVY_X
        '
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.Enabled = False
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.FormattingEnabled = True
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.Location = New System.Drawing.Point(119, 140)
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.Name = "SOMADOR_ORDS_COMP_ESCRAVY_X"
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.Size = New System.Drawing.Size(30, 69)
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.TabIndex = 48
        Me.SOMADOR_ORDS_COMP_ESCRAVY_X.Visible = False
        '
        'SOMADOR_ORDS_VEND_ESCRAVY_X
        '
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.Enabled = False
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.FormattingEnabled = True
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.Location = New System.Drawing.Point(16, 140)
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.Name = "SOMADOR_ORDS_VEND_ESCRAVY_X"
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.Size = New System.Drawing.Size(30, 69)
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.TabIndex = 49
        Me.SOMADOR_ORDS_VEND_ESCRAVY_X.Visible = False
        '
        'VALOR_COMP_LAN
        '
        Me.VALOR_COMP_LAN.Enabled = False
        Me.VALOR_COMP_LAN.Location = New System.Drawing.Point(12, 241)
        Me.VALOR_COMP_LAN.Name = "VALOR_COMP_LAN"
        Me.VALOR_COMP_LAN.Size = New System.Drawing.Size(83, 20)
        Me.VALOR_COMP_LAN.TabIndex = 44
        Me.VALOR_COMP_LAN.Text = "0"
        Me.VALOR_COMP_LAN.Visible = False
        '
        'VALOR_VEND_LAN
        '
        Me.VALOR_VEND_LAN.Enabled = False
        Me.VALOR_VEND_LAN.Location = New System.Drawing.Point(12, 215)
        Me.VALOR_VEND_LAN.Name = "VALOR_VEND_LAN"
        Me.VALOR_VEND_LAN.Size = New System.Drawing.Size(83, 20)
        Me.VALOR_VEND_LAN.TabIndex = 45
        Me.VALOR_VEND_LAN.Text = "0"
        Me.VALOR_VEND_LAN.Visible = False
        '
        'MOEDA_CORRENT
        '
        Me.MOEDA_CORRENT.Enabled = False
        Me.MOEDA_CORRENT.Location = New System.Drawing.Point(12, 74)
        Me.MOEDA_CORRENT.Name = "MOEDA_CORRENT"
        Me.MOEDA_CORRENT.Size = New System.Drawing.Size(100, 20)
        Me.MOEDA_CORRENT.TabIndex = 50
        Me.MOEDA_CORRENT.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(10, 10)
        Me.ControlBox = False
        Me.Controls.Add(Me.MOEDA_CORRENT)
        Me.Controls.Add(Me.SOMADOR_ORDS_COMP_ESCRAVY)
        Me.Controls.Add(Me.SOMADOR_ORDS_VEND_ESCRAVY)
        Me.Controls.Add(Me.SOMADOR_ORDS_COMP_ESCRAVY_X)
        Me.Controls.Add(Me.SOMADOR_ORDS_VEND_ESCRAVY_X)
        Me.Controls.Add(Me.VALOR_COMP_LAN)
        Me.Controls.Add(Me.VALOR_VEND_LAN)
        Me.Controls.Add(Me.LISTAR_SERV_CLONER)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LISTAR_SERV_CLONER As System.Windows.Forms.ListBox
    Friend WithEvents SOMADOR_ORDS_COMP_ESCRAVY As System.Windows.Forms.ListBox
    Friend WithEvents SOMADOR_ORDS_VEND_ESCRAVY As System.Windows.Forms.ListBox
    Friend WithEvents SOMADOR_ORDS_COMP_ESCRAVY_X As System.Windows.Forms.ListBox
    Friend WithEvents SOMADOR_ORDS_VEND_ESCRAVY_X As System.Windows.Forms.ListBox
    Friend WithEvents VALOR_COMP_LAN As System.Windows.Forms.TextBox
    Friend WithEvents VALOR_VEND_LAN As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA_CORRENT As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
