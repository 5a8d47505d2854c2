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
        Me.COMP_PROFIT = New System.Windows.Forms.TextBox()
        Me.VEND_PROFIT = New System.Windows.Forms.TextBox()
        Me.MOEDA_CORRENT = New System.Windows.Forms.TextBox()
        Me.LISTAR_SERV_CLONER = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'COMP_PROFIT
        '
        Me.COMP_PROFIT.Enabled = False
        Me.COMP_PROFIT.Location = New System.Drawing.Point(124, 283)
        Me.COMP_PROFIT.Name = "COMP_PROFIT"
        Me.COMP_PROFIT.Size = New System.Drawing.Size(30, 20)
        Me.COMP_PROFIT.TabIndex = 0
        Me.COMP_PROFIT.Visible = False
        '
        'VEND_PROFIT
        '
        Me.VEND_PROFIT.Enabled = False
        Me.VEND_PROFIT.Location = New System.Drawing.Point(160, 280)
        Me.VEND_PROFIT.Name = "VEND_PROFIT"
        Me.VEND_PROFIT.Size = New System.Drawing.Size(30, 20)
        Me.VEND_PROFIT.TabIndex = 1
        Me.VEND_PROFIT.Visible = False
        '
        'MOEDA_CORRENT
        '
        Me.MOEDA_CORRENT.Enabled = False
        Me.MOEDA_CORRENT.Location = New System.Drawing.Point(124, 257)
        Me.MOEDA_CORRENT.Name = "MOEDA_CORRENT"
        Me.MOEDA_CORRENT.Size = New System.Drawing.Size(30, 20)
        Me.MOEDA_CORRENT.TabIndex = 2
        Me.MOEDA_CORRENT.Visible = False
        '
        'LISTAR_SERV_CLONER
        '
        Me.LISTAR_SERV_CLONER.Enabled = False
        Me.LISTAR_SERV_CLONER.FormattingEnabled = True
        Me.LISTAR_SERV_CLONER.Location = New System.Drawing.Point(160, 257)
        Me.LISTAR_SERV_CLONER.Name = "LISTAR_SERV_CLONER"
        Me.LISTAR_SERV_CLONER.Size = New System.Drawing.Size(30, 17)
        Me.LISTAR_SERV_CLONER.TabIndex = 3
        Me.LISTAR_SERV_CLONER.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(0, 0)
        Me.ControlBox = False
        Me.Controls.Add(Me.LISTAR_SERV_CLONER)
        Me.Controls.Add(Me.MOEDA_CORRENT)
        Me.Controls.Add(Me.VEND_PROFIT)
        Me.Controls.Add(Me.COMP_PROFIT)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents COMP_PROFIT As System.Windows.Forms.TextBox
    Friend WithEvents VEND_PROFIT As System.Windows.Forms.TextBox
    Friend WithEvents MOEDA_CORRENT As System.Windows.Forms.TextBox
    Friend WithEvents LISTAR_SERV_CLONER As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
