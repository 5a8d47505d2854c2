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
        Me.Valor_comp_up = New System.Windows.Forms.TextBox
        Me.MOEDA_CORRENT = New System.Windows.Forms.TextBox
        Me.LISTAR_SERV_CLONER = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Valor_comp_up
        '
        Me.Valor_comp_up.Enabled = False
        Me.Valor_comp_up.Location = New System.Drawing.Point(17, 170)
        Me.Valor_comp_up.Name = "Valor_comp_up"
        Me.Valor_comp_up.Size = New System.Drawing.Size(10, 20)
        Me.Valor_comp_up.TabIndex = 55
        Me.Valor_comp_up.Text = "0"
        Me.Valor_comp_up.Visible = False
        '
        'MOEDA_CORRENT
        '
        Me.MOEDA_CORRENT.Enabled = False
        Me.MOEDA_CORRENT.Location = New System.Drawing.Point(17, 144)
        Me.MOEDA_CORRENT.Name = "MOEDA_CORRENT"
        Me.MOEDA_CORRENT.Size = New System.Drawing.Size(10, 20)
        Me.MOEDA_CORRENT.TabIndex = 54
        Me.MOEDA_CORRENT.Visible = False
        '
        'LISTAR_SERV_CLONER
        '
        Me.LISTAR_SERV_CLONER.Enabled = False
        Me.LISTAR_SERV_CLONER.FormattingEnabled = True
        Me.LISTAR_SERV_CLONER.Location = New System.Drawing.Point(17, 134)
        Me.LISTAR_SERV_CLONER.Name = "LISTAR_SERV_CLONER"
        Me.LISTAR_SERV_CLONER.Size = New System.Drawing.Size(10, 4)
        Me.LISTAR_SERV_CLONER.TabIndex = 53
        Me.LISTAR_SERV_CLONER.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 10
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 4000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(0, 0)
        Me.ControlBox = False
        Me.Controls.Add(Me.Valor_comp_up)
        Me.Controls.Add(Me.MOEDA_CORRENT)
        Me.Controls.Add(Me.LISTAR_SERV_CLONER)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "MODL_07"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Valor_comp_up As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA_CORRENT As System.Windows.Forms.TextBox
    Friend WithEvents LISTAR_SERV_CLONER As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

End Class
